' frm_FileSelect, the CSV selection dialog, as the program shows it.
Public Class FileSelectTests

    <Fact>
    Public Sub PickFile_OpensAtLastFile_StoresShowsAndDetectsLayout()
        Dim dir = NewTempDir()
        Dim newFile = WriteCsv(dir, "new.csv", "2020/01/02,03:04:05,1")
        Dim badFile = WriteCsv(dir, "bad.csv", "abc,def")
        gFILE_SELECT_FLAG = 0
        ' old.csv sets where the open-file dialog starts: the test expects the dialog to open with
        ' that file name and its folder.
        gNow_CSV_File = WriteCsv(dir, "old.csv", "x")
        Using frm = ShowFileSelect()
            Dim opened As New List(Of String)
            ' Run answers the open-file dialog with newFile and returns the captions of the
            ' message boxes it closed; an empty list means the pick raised no message.
            Assert.Empty(Run(Sub() frm.btnFile.PerformClick(), PickFile(newFile, opened)))
            ' The dialog's name box showed old.csv, and its folder box showed only the temporary
            ' folder's own name, not its full path.
            Assert.Equal({"old.csv", IO.Path.GetFileName(dir)}, opened)
            Assert.Equal(newFile, gFILE_SELECT_FILENAME)
            Assert.Equal(newFile, gNow_CSV_File)
            Assert.Equal(newFile, frm.txtCSVFile.Text)
            ' One line of "date,time,value" is layout 1, the same as in the layout table below,
            ' and both type globals take that number.
            Assert.Equal(1, gFILE_SELECT_TYPE)
            Assert.Equal(1, gCSV_FileType)

            ' An unknown layout is reported at once; the name is kept.
            Assert.Equal({"CSVファイルの読み込み処理"}, Run(Sub() frm.btnFile.PerformClick(), PickFile(badFile, opened)))
            Assert.Equal(badFile, frm.txtCSVFile.Text)
            ' -1 marks an unknown layout, as the module's own comment on gCSV_FileType states.
            Assert.Equal(-1, gCSV_FileType)
        End Using
    End Sub

    <Fact>
    Public Sub PickFolder_RadioButtonsEnableOwnInputs_FolderStoredAndShown()
        Dim dir = NewTempDir()
        gFILE_SELECT_FLAG = 0
        gFILE_SELECT_FILEDIR = dir
        Using frm = ShowFileSelect()
            ' In file mode only the file box and its button are enabled; checking RBtnDir swaps
            ' both pairs.
            Assert.True(frm.txtCSVFile.Enabled AndAlso frm.btnFile.Enabled)
            Assert.False(frm.txtCSVDir.Enabled OrElse frm.BtnDir.Enabled)

            frm.RBtnDir.Checked = True
            Assert.True(frm.txtCSVDir.Enabled AndAlso frm.BtnDir.Enabled)
            Assert.False(frm.txtCSVFile.Enabled OrElse frm.btnFile.Enabled)

            ' PickPersonalFolder selects the Personal node of the folder browser; the chosen path
            ' reaches the global and the text box at once, before any confirm.
            Assert.Empty(Run(Sub() frm.BtnDir.PerformClick(), PickPersonalFolder))
            Dim personal = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            Assert.Equal(personal, gFILE_SELECT_FILEDIR)
            Assert.Equal(personal, frm.txtCSVDir.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickImageFolderAndTick_StoredOnConfirm()
        Dim dir = NewTempDir()
        ' The file must exist and parse, because Button14 checks it before storing anything;
        ' ",開始緯度" is layout 4 in the table below.
        gFILE_SELECT_FILENAME = WriteCsv(dir, "a.csv", ",開始緯度")
        gFILE_SELECT_FLAG = 0
        gIMAGE_SAVE_FLAG = 0
        gFILE_SELECT_IMAGESAVEDIR = dir
        Dim personal = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Using frm = ShowFileSelect()
            Assert.Empty(Run(Sub() frm.btnImgSaveDir.PerformClick(), PickPersonalFolder))
            ' The image folder shows in the text box at once, but the two image globals are
            ' checked only after Button14 has confirmed and the form is gone.
            Assert.Equal(personal, frm.txtImageSaveDir.Text)
            frm.chkImageSave.Checked = True
            Assert.Empty(Run(Sub() frm.Button14.PerformClick()))
        End Using
        Assert.Equal(personal, gFILE_SELECT_IMAGESAVEDIR)
        Assert.Equal(1, gIMAGE_SAVE_FLAG)
    End Sub

    <Fact>
    Public Sub Confirm_EachCheckKeepsDialogOpen_ThenStoresAll()
        Dim dir = NewTempDir()
        ' All three paths point at things that do not exist, so each check in Button14 can fail in
        ' turn.
        gFILE_SELECT_FILENAME = IO.Path.Combine(dir, "missing.csv")
        gFILE_SELECT_FILEDIR = IO.Path.Combine(dir, "missing")
        gFILE_SELECT_IMAGESAVEDIR = IO.Path.Combine(dir, "missing")
        gFILE_SELECT_FLAG = 0
        ' Image saving is on, so the image folder is checked too.
        gIMAGE_SAVE_FLAG = 1
        gOk_CancelFlag = False
        Using frm = ShowFileSelect()
            frm.RBtnFile.Checked = False
            ' With neither radio button checked, Button14 reports that no mode was chosen.
            Assert.Equal({"[ファイル / フォルダ選択]確認"}, Run(Sub() frm.Button14.PerformClick()))
            frm.RBtnFile.Checked = True
            ' In file mode the missing file is reported; in folder mode the missing folder is
            ' reported.
            Assert.Equal({"[ファイル選択]確認"}, Run(Sub() frm.Button14.PerformClick()))
            frm.RBtnDir.Checked = True
            Assert.Equal({"[フォルダ選択]確認"}, Run(Sub() frm.Button14.PerformClick()))
            gFILE_SELECT_FILEDIR = dir
            ' Both the global and the text box are set, so either one that Button14 reads now
            ' holds the existing folder.
            frm.txtCSVDir.Text = dir
            ' The folder now passes, so the missing image folder is the next check; the dialog
            ' stays visible and the flag stays False.
            Assert.Equal({"画像を保存するフォルダ指定確認"}, Run(Sub() frm.Button14.PerformClick()))
            Assert.True(frm.Visible)
            Assert.False(gOk_CancelFlag)

            gFILE_SELECT_IMAGESAVEDIR = dir
            frm.txtImageSaveDir.Text = dir
            ' Now all checks pass: the dialog hides, and the globals take 1 for folder mode, both
            ' folder paths, and 0 for the unticked box.
            frm.chkImageSave.Checked = False
            Assert.Empty(Run(Sub() frm.Button14.PerformClick()))
            Assert.False(frm.Visible)
        End Using
        Assert.True(gOk_CancelFlag)
        Assert.Equal(1, gFILE_SELECT_FLAG)
        Assert.Equal(dir, gFILE_SELECT_FILEDIR)
        Assert.Equal(dir, gFILE_SELECT_IMAGESAVEDIR)
        Assert.Equal(0, gIMAGE_SAVE_FLAG)
    End Sub

    <Fact>
    Public Sub ConfirmInFileMode_DetectsEachLayout()
        Dim dir = NewTempDir()
        ' Each key is the expected layout number: one date-time column with 初期緯度 later (0), date
        ' and time split (1), the split row after two or three leading lines (2, 3), and a header
        ' with 開始緯度 (4).
        Dim layouts As New Dictionary(Of Integer, String()) From {
            {0, {"2020/01/02 03:04:05,1", "初期緯度,35"}},
            {1, {"2020/01/02,03:04:05,1"}},
            {2, {",a", ",b", "2020/01/02,03:04:05,1"}},
            {3, {",a", ",b", ",c", "2020/01/02,03:04:05,1"}},
            {4, {",開始緯度,経度"}}}
        gFILE_SELECT_IMAGESAVEDIR = dir
        gFILE_SELECT_FLAG = 0
        For Each expected In layouts
            gFILE_SELECT_FILENAME = WriteCsv(dir, "layout" & expected.Key & ".csv", expected.Value)
            gOk_CancelFlag = False
            ' 99 is not a layout number, so the equality check below proves that Button14 wrote
            ' the type.
            gFILE_SELECT_TYPE = 99
            Using frm = ShowFileSelect()
                Assert.Empty(Run(Sub() frm.Button14.PerformClick()))
            End Using
            Assert.True(gOk_CancelFlag)
            ' File mode is stored as 0, and gNow_CSV_File takes the confirmed file.
            Assert.Equal(0, gFILE_SELECT_FLAG)
            Assert.Equal(gFILE_SELECT_FILENAME, gNow_CSV_File)
            Assert.Equal(expected.Key, gFILE_SELECT_TYPE)
            Assert.Equal(expected.Key, gCSV_FileType)
        Next

        ' An unknown layout is reported and keeps the dialog open.
        gFILE_SELECT_FILENAME = WriteCsv(dir, "bad.csv", "abc,def")
        gOk_CancelFlag = False
        Using frm = ShowFileSelect()
            Assert.Equal({"CSVファイルの読み込み処理"}, Run(Sub() frm.Button14.PerformClick()))
            Assert.True(frm.Visible)
        End Using
        Assert.False(gOk_CancelFlag)
        Assert.Equal(-1, gCSV_FileType)
    End Sub

    <Fact>
    Public Sub Cancel_ClearsFlagAndCloses()
        ' The flag starts True so the assert shows that Button2 clears it; no Using is needed,
        ' because the click is expected to dispose the form.
        gOk_CancelFlag = True
        Dim frm = ShowFileSelect()
        frm.Button2.PerformClick()
        Assert.False(gOk_CancelFlag)
        Assert.True(frm.IsDisposed)
    End Sub
End Class
