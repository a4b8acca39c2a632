Option Explicit On
Module mocMain
    Public Sub Main()
        Dim iniFile As New clsCreateIniFile
        Dim sirial As New clsSirialNumbers
        Dim passwd As String = ""
        Dim imageFile As String = ""
        Dim screenFit As String = ""
        Dim panMode As String = ""
        Dim csvFile As String = ""

        '   試用チェック（試用期間が終わっていればここで終了します）
        iniFile.ReadIniPasswd_Key(passwd)
        ' passwd carries the trial state: it is read from the settings file, filled in by this
        ' call and written back, so each start counts against the trial.
        sirial.Sirial_Munbers("", "", 30, 30, gVersion_String, "AMEDASView", passwd)
        iniFile.WriteIniPasswd_Key(passwd)

        '   前回のCSVファイル名
        iniFile.ReadIniSystem_Key(imageFile, screenFit, panMode, csvFile)
        gNow_CSV_File = csvFile
        gFILE_SELECT_FILENAME = csvFile

        Dim frmFileSelect As New frm_FileSelect
        frmFileSelect.ShowDialog()
        ' On cancel neither the coordinate dialog nor the settings write happens, so the stored
        ' CSV name stays as it was; the other three system values are written back unchanged.
        If gOk_CancelFlag = True Then
            Dim frmSetupIdoKeido As New frm_SetupIdoKeido
            frmSetupIdoKeido.ShowDialog()
            iniFile.WriteIniSystem_Key(imageFile, screenFit, panMode, gNow_CSV_File)
        End If
    End Sub
End Module
