' Helpers for the tests: temporary files and folders, and a timer that answers the modal windows
' that a click opens, so that no test waits on a dialog or a message box.
Module TestHelpers

    Public Function NewTempDir() As String
        NewTempDir = IO.Path.Combine(IO.Path.GetTempPath(), "amedasview-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(NewTempDir)
    End Function

    ' Writes a CSV file in code page 932, as the program reads it.
    Public Function WriteCsv(ByVal aDir As String, ByVal aName As String, ByVal ParamArray aLines() As String) As String
        WriteCsv = IO.Path.Combine(aDir, aName)
        IO.File.WriteAllLines(WriteCsv, aLines, Text.Encoding.GetEncoding(932))
    End Function

    Public Function ShowFileSelect() As frm_FileSelect
        ShowFileSelect = New frm_FileSelect
        ShowFileSelect.Show()
        Application.DoEvents()
    End Function

    ' Runs the action while one timer closes each message box, keeping its caption, and another
    ' hands every other visible form to aAnswer. Two timers, because a timer does not tick again
    ' while its own handler waits on a modal window. After ten seconds every open form is closed,
    ' so nothing hangs.
    Public Function Run(ByVal aAction As Action, Optional ByVal aAnswer As Action(Of Form) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim ticks As Integer = 0
        Dim closer As New Timer With {.Interval = 200}
        Dim answerer As New Timer With {.Interval = 200}
        AddHandler closer.Tick,
            Sub()
                ticks += 1
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If ticks > 50 Then
                        f.Close()
                    ElseIf f.GetType().Name = "MessageBoxForm" Then
                        captions.Add(f.Text)
                        f.Close()
                    End If
                Next
            End Sub
        AddHandler answerer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" Then aAnswer(f)
                Next
            End Sub
        closer.Start()
        If aAnswer IsNot Nothing Then answerer.Start()
        Try
            aAction()
        Finally
            closer.Dispose()
            answerer.Dispose()
        End Try
        Assert.True(ticks <= 50, "a window was left open")
        Return captions
    End Function

    ' Answers the open-file dialog with aFile, keeping the file name and folder it opened with.
    Public Function PickFile(ByVal aFile As String, ByVal aOpened As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   If f.GetType().Name <> "DialogForm" OrElse f.Text <> "CSV開くファイルを選択してください。" Then Exit Sub
                   Dim controls = f.Controls.Cast(Of Control)()
                   Dim nameBox = controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
                   aOpened.Add(nameBox.Text)
                   aOpened.Add(controls.First(Function(c) c.GetType().Name = "DirComboBox").Text)
                   nameBox.Text = aFile
                   controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ' Answers the folder dialog with the user's personal folder.
    Public ReadOnly PickPersonalFolder As Action(Of Form) =
        Sub(f)
            If f.GetType().Name <> "DialogForm" OrElse f.Text <> "Browse For Folder" Then Exit Sub
            Dim tree = f.Controls.OfType(Of TreeView).First()
            tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Personal")
            f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
        End Sub
End Module
