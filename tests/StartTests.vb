' The start: Sub Main with the trial check, the two dialogs and the settings file.
Public Class StartTests

    <Fact>
    Public Sub Main_ChecksTrial_ShowsBothDialogs_KeepsCsvFile()
        ' Isolates the settings file and stores a.csv as the last CSV, so Main opens the file
        ' dialog with it.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", NewTempDir())
        Dim dir = NewTempDir()
        Dim csv = WriteCsv(dir, "a.csv", "2020/01/02,03:04:05,1")
        Dim ini As New clsCreateIniFile
        Assert.Empty(Run(Sub() ini.WriteIniSystem_Key("", "", "", csv)))
        gFILE_SELECT_FLAG = 0
        gFILE_SELECT_IMAGESAVEDIR = dir
        gOk_CancelFlag = False
        Dim shown As New List(Of String)

        ' Main runs with an answer that records what each dialog shows and confirms it, so both
        ' modal dialogs close without waiting.
        Assert.Empty(Run(AddressOf mocMain.Main,
                         Sub(f)
                             ' chkImageSave is made visible at the end of frm_FileSelect's Load.
                             If TypeOf f Is frm_FileSelect AndAlso CType(f, frm_FileSelect).chkImageSave.Visible Then
                                 shown.Add(CType(f, frm_FileSelect).txtCSVFile.Text)
                                 CType(f, frm_FileSelect).Button14.PerformClick()
                             ElseIf TypeOf f Is frm_SetupIdoKeido Then
                                 shown.Add(f.Name)
                                 CType(f, frm_SetupIdoKeido).Button1.PerformClick()
                             End If
                         End Sub))

        ' The file dialog showed the stored CSV, and the coordinate dialog came after it, which
        ' Main shows only when the first was confirmed.
        Assert.Equal({csv, "frm_SetupIdoKeido"}, shown)
        Dim passwd As String = ""
        Dim sys(3) As String
        Assert.Empty(Run(Sub()
                             ini.ReadIniPasswd_Key(passwd)
                             ini.ReadIniSystem_Key(sys(0), sys(1), sys(2), sys(3))
                         End Sub))
        ' Main wrote back a non-empty trial state and the same CSV name.
        Assert.NotEqual("", passwd)
        Assert.Equal(csv, sys(3))
    End Sub

    <Fact>
    Public Sub TrialCheck_EmptyPasswordStartsTrial()
        Dim passwd As String = ""
        ' With an empty password the trial starts: the call returns 1 and fills passwd with a new
        ' state.
        Assert.Equal(1, New clsSirialNumbers().Sirial_Munbers("", "", 30, 30, "AMEDASView", "AMEDASView", passwd))
        Assert.NotEqual("", passwd)
    End Sub
End Class
