' frm_SetupIdoKeido, the latitude/longitude dialog, as the program shows it.
Public Class SetupIdoKeidoTests

    ''' <summary>
    ''' Sets the mode before the form is made and shown, then pumps messages so its Load has run
    ''' before any assert.
    ''' </summary>
    Private Function ShowSetup(ByVal aMode As Integer) As frm_SetupIdoKeido
        gSETUP_IdoKeido = aMode
        ShowSetup = New frm_SetupIdoKeido
        ShowSetup.Show()
        Application.DoEvents()
    End Function

    <Fact>
    Public Sub Modes_LockTheOtherPoint_ShowCurrentValues()
        gSETUP_Xp1 = 11 : gSETUP_Yp1 = 12 : gSETUP_Xp2 = 21 : gSETUP_Yp2 = 22
        gSETUP_Ido1 = 35.5 : gSETUP_Keido1 = 139.25 : gSETUP_Ido2 = 36 : gSETUP_Keido2 = 140
        ' Mode 1 fixes point 2, so GroupBox2 is disabled; mode 2 fixes point 1, so GroupBox1 is
        ' disabled; 0 leaves both groups enabled.
        For Each mode In {0, 1, 2}
            Using frm = ShowSetup(mode)
                Assert.Equal({"11", "12", "21", "22"}, {frm.lblXP1.Text, frm.lblYP1.Text, frm.lblXP2.Text, frm.lblYP2.Text})
                ' The values are compared as numbers, so the text format of the doubles does not
                ' matter.
                Assert.Equal({35.5, 139.25, 36, 140}, {CDbl(frm.txtIdo1.Text), CDbl(frm.txtKeido1.Text), CDbl(frm.txtIdo2.Text), CDbl(frm.txtKeido2.Text)})
                Assert.Equal(mode <> 2, frm.GroupBox1.Enabled)
                Assert.Equal(mode <> 1, frm.GroupBox2.Enabled)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Close_StoresFourNumbers_FirstNonNumberKeepsDialogOpen()
        gSETUP_Ido1 = 0 : gSETUP_Keido1 = 0 : gSETUP_Ido2 = 0 : gSETUP_Keido2 = 0
        Using frm = ShowSetup(0)
            frm.txtIdo1.Text = "35.5"
            frm.txtKeido1.Text = "abc"
            frm.txtIdo2.Text = ""
            frm.txtKeido2.Text = "140.75"
            ' Button1 parses the four boxes in order: 35.5 is stored, "abc" stops it with focus on
            ' txtKeido1, and the empty box and 140.75 after it are not stored yet.
            frm.Button1.PerformClick()
            Application.DoEvents()
            Assert.True(frm.Visible)
            Assert.Same(frm.txtKeido1, frm.ActiveControl)
            Assert.Equal({35.5, 0, 0, 0}, {gSETUP_Ido1, gSETUP_Keido1, gSETUP_Ido2, gSETUP_Keido2})

            frm.txtKeido1.Text = "139.25"
            frm.txtIdo2.Text = "36"
            ' With all four boxes numeric, the form hides and all four values are stored.
            frm.Button1.PerformClick()
            Assert.False(frm.Visible)
        End Using
        Assert.Equal({35.5, 139.25, 36, 140.75}, {gSETUP_Ido1, gSETUP_Keido1, gSETUP_Ido2, gSETUP_Keido2})
    End Sub
End Class
