' Shows two stored reference points and their latitude and longitude values, and writes the edited
' latitudes and longitudes back to the shared mocComParameter settings. On load, gSETUP_IdoKeido
' picks which point's group stays editable. The button parses all four boxes in order and closes
' only when every value converts.
Imports VB = Microsoft.VisualBasic

Public Class frm_SetupIdoKeido

    Private Sub frm_SetupIdoKeido_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mocComParameter.gVersion_String & " [緯度経度設定画面]"
        ' All fields load in one Try, so one failed conversion skips every assignment after it.
        Try
            lblYP1.Text = mocComParameter.gSETUP_Yp1.ToString
            lblXP1.Text = mocComParameter.gSETUP_Xp1.ToString
            lblYP2.Text = mocComParameter.gSETUP_Yp2.ToString
            lblXP2.Text = mocComParameter.gSETUP_Xp2.ToString
            txtIdo1.Text = mocComParameter.gSETUP_Ido1.ToString
            txtKeido1.Text = mocComParameter.gSETUP_Keido1.ToString
            txtIdo2.Text = mocComParameter.gSETUP_Ido2.ToString
            txtKeido2.Text = mocComParameter.gSETUP_Keido2.ToString
        Catch ex As Exception

        End Try
        ' Values other than 1 or 2 leave both groups enabled and no message.
        If (mocComParameter.gSETUP_IdoKeido = 1) Then
            GroupBox2.Enabled = False
            lblMsg.Text = "１点目の座標値に対する緯度,経度を設定してください。"
            txtIdo1.Focus()
            txtIdo1.SelectAll()
        ElseIf (mocComParameter.gSETUP_IdoKeido = 2) Then
            GroupBox1.Enabled = False
            lblMsg.Text = "２点目の座標値に対する緯度,経度を設定してください。"
            txtIdo2.Focus()
            txtIdo2.SelectAll()
        End If
        ' Toggling TopMost brings the form to the front without keeping it above other windows.
        Me.TopMost = True
        Me.TopMost = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Values parsed before a failing box stay stored. For example, if Keido1 fails, Ido1 is
        ' already saved.
        Try
            mocComParameter.gSETUP_Ido1 = CDbl(txtIdo1.Text)
        Catch ex As Exception
            txtIdo1.Focus()
            Exit Sub
        End Try

        Try
            mocComParameter.gSETUP_Keido1 = CDbl(txtKeido1.Text)
        Catch ex As Exception
            txtKeido1.Focus()
            Exit Sub
        End Try

        Try
            mocComParameter.gSETUP_Ido2 = CDbl(txtIdo2.Text)
        Catch ex As Exception
            txtIdo2.Focus()
            Exit Sub
        End Try

        Try
            mocComParameter.gSETUP_Keido2 = CDbl(txtKeido2.Text)
        Catch ex As Exception
            txtKeido2.Focus()
            Exit Sub
        End Try

        Me.Close()
    End Sub

End Class
