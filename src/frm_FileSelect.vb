' Lets the user pick either one CSV file or a folder of CSV files, plus a folder for saved images,
' and passes every choice through global variables. Load copies the globals into the controls. The
' browse buttons write the globals at once. The OK button (Button14) checks that the paths exist,
' classifies a single file with Check_CSV_FileType, and sets gOk_CancelFlag True before closing,
' while Button2 sets it False. The classifier reopens the file in code page 932 for each layout it
' tests.
Option Explicit On
Imports System


Public Class frm_FileSelect

    '******************************************************************************
    '関数名  : frm_FileSelect_Load
    '機能    : イベントプロシージャ(フォームロード処理)
    '******************************************************************************
    Private Sub frm_FileSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = gVersion_String & " [抽出変換CSV読み込み指定]"
        Me.WindowState = FormWindowState.Normal

        '一番上に表示する
        Me.TopMost = True
        ' DoEvents lets the form paint while it is topmost, so it comes to the front before
        ' TopMost is cleared again.
        System.Windows.Forms.Application.DoEvents()
        Me.TopMost = False

        ' Checking RBtnDir and then RBtnFile raises both CheckedChanged handlers, which set the
        ' enabled state of each input; file mode is the default unless the stored flag is 1.
        RBtnDir.Checked = True
        RBtnFile.Checked = True

        ' Flag value 1 means folder mode, the value Button14 stores when RBtnDir is checked.
        If gFILE_SELECT_FLAG = 1 Then
            RBtnDir.Checked = True
        End If

        txtCSVFile.Text = gFILE_SELECT_FILENAME
        txtCSVDir.Text = gFILE_SELECT_FILEDIR

        chkImageSave.Checked = False
        ' gIMAGE_SAVE_FLAG is 1 only when Button14 last saw the box checked.
        If gIMAGE_SAVE_FLAG = 1 Then chkImageSave.Checked = True

        txtImageSaveDir.Text = gFILE_SELECT_IMAGESAVEDIR

        chkImageSave.Visible = True

    End Sub

    '******************************************************************************
    '機能    : イベントプロシージャ(ファイル指定処理)
    '*************************************************************************************************************
    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile.Click

        Try

            Dim fo As New OpenFileDialog()

            ' The dialog opens on the name and folder of the last CSV used, taken from
            ' gNow_CSV_File.
            fo.FileName = ComParam.Get_File_Name(gNow_CSV_File)
            fo.InitialDirectory = ComParam.Get_Directory_Name(gNow_CSV_File)
            fo.Filter = "CSVファイル(*.CSV;*.csv)|*.CSV;*.csv|すべてのファイル(*.*)|*.*"
            fo.FilterIndex = 1
            fo.Title = "CSV開くファイルを選択してください。"
            fo.RestoreDirectory = True
            fo.CheckFileExists = True
            fo.CheckPathExists = True

            ' On OK the globals change at once, so they keep the new file even if the form is
            ' later cancelled.
            If fo.ShowDialog() = DialogResult.OK Then
                gFILE_SELECT_FILENAME = fo.FileName
                gNow_CSV_File = gFILE_SELECT_FILENAME
                txtCSVFile.Text = gFILE_SELECT_FILENAME

                ' The file is classified as soon as it is picked, so a file of unknown layout is
                ' reported now; its name stays stored even when the type is -1.
                gFILE_SELECT_TYPE = Check_CSV_FileType(gFILE_SELECT_FILENAME)
                gCSV_FileType = gFILE_SELECT_TYPE
                If gCSV_FileType < 0 Then
                    Me.TopMost = False
                    MessageBox.Show("CSVファイルの書式が違います。", "CSVファイルの読み込み処理", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' This also reports exceptions raised by Check_CSV_FileType, such as an unreadable
            ' file, because that function opens its reader outside any Try.
            MessageBox.Show(ex.Message, "CSVファイルの読み込み処理", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    '******************************************************************************
    '機能    : イベントプロシージャ(フォルダ指定処理)
    '*************************************************************************************************************
    Private Sub BtnDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDir.Click

        Dim fo As FolderBrowserDialog

        Try
            fo = New FolderBrowserDialog()

            fo.Description = "CSV開くフォルダを指定してください。"
            fo.RootFolder = Environment.SpecialFolder.Desktop
            ' Preselects the previously chosen CSV folder; any exception from the dialog is
            ' ignored.
            fo.SelectedPath = gFILE_SELECT_FILEDIR
            fo.ShowNewFolderButton = True

            If fo.ShowDialog(Me) = DialogResult.OK Then
                gFILE_SELECT_FILEDIR = fo.SelectedPath
                txtCSVDir.Text = gFILE_SELECT_FILEDIR
            Else
                Exit Sub
            End If

        Catch ex As Exception
        End Try

    End Sub
    '******************************************************************************
    '機能    : イベントプロシージャ(フォルダ指定処理)
    '*************************************************************************************************************
    Private Sub btnImgSaveDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImgSaveDir.Click

        Dim fo As FolderBrowserDialog

        Try
            fo = New FolderBrowserDialog()

            fo.Description = "画像を保存するフォルダを指定してください。"
            fo.RootFolder = Environment.SpecialFolder.Desktop
            ' Same pattern as BtnDir_Click, but for the image save folder.
            fo.SelectedPath = gFILE_SELECT_IMAGESAVEDIR
            fo.ShowNewFolderButton = True

            If fo.ShowDialog(Me) = DialogResult.OK Then
                gFILE_SELECT_IMAGESAVEDIR = fo.SelectedPath
                txtImageSaveDir.Text = gFILE_SELECT_IMAGESAVEDIR
            Else
                Exit Sub
            End If

        Catch ex As Exception
        End Try

    End Sub

    '*************************************************************************************************************
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' False tells the caller the dialog was cancelled; paths chosen with the browse buttons
        ' stay in the globals.
        gOk_CancelFlag = False
        Me.Close()
        Me.Dispose()

    End Sub

    '*************************************************************************************************************
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        Try

            ' Checks run in this order and the first failure shows a message and leaves the form
            ' open.
            If (RBtnFile.Checked = False) And (RBtnDir.Checked = False) Then
                MessageBox.Show("[ファイル / フォルダ選択]が設定されておりません。", "[ファイル / フォルダ選択]確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If RBtnFile.Checked = True Then
                ' Checks the global rather than the text box, so the file must have come from load
                ' or from btnFile.
                If System.IO.File.Exists(gFILE_SELECT_FILENAME) = False Then
                    MessageBox.Show("[ファイル選択]のファイルが正しく指定されておりません。", "[ファイル選択]確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            If RBtnDir.Checked = True Then
                If System.IO.Directory.Exists(gFILE_SELECT_FILEDIR) = False Then
                    MessageBox.Show("[フォルダ選択]のフォルダ正しく指定されておりません。", "[フォルダ選択]確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' The image folder must exist whether or not chkImageSave is checked.
            If System.IO.Directory.Exists(gFILE_SELECT_IMAGESAVEDIR) = False Then
                MessageBox.Show("画像を保存するフォルダ正しく指定されておりません。", "画像を保存するフォルダ指定確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            gFILE_SELECT_FLAG = 0
            If RBtnDir.Checked = True Then gFILE_SELECT_FLAG = 1

            ' In file mode the trimmed text box value is stored and the file is classified again;
            ' a negative type aborts before gOk_CancelFlag is set.
            If gFILE_SELECT_FLAG = 0 Then
                gFILE_SELECT_FILENAME = txtCSVFile.Text.Trim
                gNow_CSV_File = gFILE_SELECT_FILENAME
                gFILE_SELECT_TYPE = Check_CSV_FileType(gFILE_SELECT_FILENAME)
                gCSV_FileType = gFILE_SELECT_TYPE
                If gCSV_FileType < 0 Then
                    MessageBox.Show("CSVファイルの書式が違います。", "CSVファイルの読み込み処理", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            If gFILE_SELECT_FLAG = 1 Then
                gFILE_SELECT_FILEDIR = txtCSVDir.Text.Trim
            End If

            gFILE_SELECT_IMAGESAVEDIR = txtImageSaveDir.Text.Trim

            gIMAGE_SAVE_FLAG = 0
            If chkImageSave.Checked = True Then gIMAGE_SAVE_FLAG = 1

        Catch ex As Exception
            ' Any exception here also keeps the form open, with gOk_CancelFlag unchanged.
            MessageBox.Show(ex.Message, "[ファイル / フォルダ選択]指定確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Reached only when every check passed; the caller reads True as confirmation.
        gOk_CancelFlag = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck, so the file inputs are enabled only while file mode is
    ''' selected.
    ''' </summary>
    Private Sub RBtnFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnFile.CheckedChanged

        Try
            txtCSVFile.Enabled = True
            btnFile.Enabled = True

            If RBtnFile.Checked = False Then
                txtCSVFile.Enabled = False
                btnFile.Enabled = False
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of RBtnFile_CheckedChanged for the folder inputs.
    ''' </summary>
    Private Sub RBtnDir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnDir.CheckedChanged

        Try
            txtCSVDir.Enabled = True
            BtnDir.Enabled = True

            If RBtnDir.Checked = False Then
                txtCSVDir.Enabled = False
                BtnDir.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the first layout that matches, tested in a fixed order: 0 when the first line's
    ''' column 0 parses as a date and the second line's column 0 is 初期緯度; 1 when the first line's
    ''' columns 0 and 1 parse together as a date and time; 2 or 3 when two or three lines with a
    ''' blank column 0 come before such a line; 4 when the first line has a blank column 0 and 開始緯度
    ''' in column 1; otherwise -1. Any exception in a test just moves on to the next one.
    ''' </summary>
    Private Function Check_CSV_FileType(ByVal aFileName As String) As Integer

        ' This 0 is overwritten by -1 at the end unless a test exits early, so 0 comes only from
        ' the 初期緯度 test.
        Check_CSV_FileType = 0

        Dim st As String
        Dim tmp As String
        Dim linedata() As String

        ' Created outside the Try, so a missing or locked file throws to the caller.
        Dim sr As New System.IO.StreamReader(aFileName, System.Text.Encoding.GetEncoding(932))
        System.Windows.Forms.Application.DoEvents()

        Try
            '==================================================
            st = sr.ReadLine
            linedata = st.Split(","c)
            ' The result is unused; CDate (current culture) serves only as a parse check that
            ' throws on a non-date.
            tmp = (String.Format("{0:yyyy/MM/dd HH:mm:ss}", CDate(linedata(0).Trim))).Trim

            st = sr.ReadLine
            linedata = st.Split(","c)
            tmp = linedata(0).Trim
            If tmp.Trim = "初期緯度" Then
                Check_CSV_FileType = 0
                ' Each test reopens the reader so it can read from the first line again.
                sr.Close()
                Exit Function
            End If

        Catch ex As Exception

        End Try

        sr.Close()

        '==================================================
        sr = New System.IO.StreamReader(aFileName, System.Text.Encoding.GetEncoding(932))
        Try
            st = sr.ReadLine
            linedata = st.Split(","c)
            ' Column 0 joined to column 1 with a space, for example a date field and a time field,
            ' must parse as one date and time.
            tmp = (String.Format("{0:yyyy/MM/dd HH:mm:ss}", CDate(linedata(0).Trim & " " & linedata(1).Trim))).Trim
            Check_CSV_FileType = 1
            sr.Close()
            Exit Function

        Catch ex As Exception
        End Try
        sr.Close()
        '==================================================
        sr = New System.IO.StreamReader(aFileName, System.Text.Encoding.GetEncoding(932))
        System.Windows.Forms.Application.DoEvents()
        Try

            st = sr.ReadLine
            linedata = st.Split(","c)
            ' A first line with a non-blank column 0 ends this test without an exception and falls
            ' through to the next.
            If linedata(0).Trim = "" Then
                st = sr.ReadLine
                linedata = st.Split(","c)
                If linedata(0).Trim = "" Then
                    st = sr.ReadLine
                    linedata = st.Split(","c)
                    ' For three blank lines, this third line is blank too, so CDate on " " throws
                    ' and type 3 gets its chance.
                    tmp = (String.Format("{0:yyyy/MM/dd HH:mm:ss}", CDate(linedata(0).Trim & " " & linedata(1).Trim))).Trim
                    Check_CSV_FileType = 2
                    sr.Close()
                    Exit Function
                End If
            End If

        Catch ex As Exception

        End Try

        sr.Close()

        '=========================================================================
        sr = New System.IO.StreamReader(aFileName, System.Text.Encoding.GetEncoding(932))
        ' ReadLine returns Nothing past the end of the file, so Split throws on short files and
        ' the test fails.
        System.Windows.Forms.Application.DoEvents()
        Try

            st = sr.ReadLine
            linedata = st.Split(","c)
            If linedata(0).Trim = "" Then
                st = sr.ReadLine
                linedata = st.Split(","c)
                If linedata(0).Trim = "" Then
                    st = sr.ReadLine
                    linedata = st.Split(","c)
                    If linedata(0).Trim = "" Then
                        st = sr.ReadLine
                        linedata = st.Split(","c)
                        tmp = (String.Format("{0:yyyy/MM/dd HH:mm:ss}", CDate(linedata(0).Trim & " " & linedata(1).Trim))).Trim
                        Check_CSV_FileType = 3
                        sr.Close()
                        Exit Function
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

        sr.Close()

        '=========================================================================
        sr = New System.IO.StreamReader(aFileName, System.Text.Encoding.GetEncoding(932))
        System.Windows.Forms.Application.DoEvents()
        Try

            st = sr.ReadLine
            linedata = st.Split(","c)
            tmp = linedata(0).Trim
            ' Type 4 needs no date line; it checks only that 開始緯度 is in column 1 of the first
            ' line.
            If tmp.Trim = "" Then
                tmp = linedata(1).Trim
                If tmp.Trim = "開始緯度" Then
                    Check_CSV_FileType = 4
                    sr.Close()
                    Exit Function
                End If
            End If

        Catch ex As Exception

        End Try

        ' Reached only when no test exited early.
        Check_CSV_FileType = -1
        sr.Close()

    End Function

End Class
