Option Explicit On
''' <summary>
''' Shows the InsLocker TrialMaker dialog for a product and turns its result into a code: 0 when the
''' trial limit is exceeded, 1 while the trial is running, and 2 otherwise. When the code is 0, the
''' function ends the whole process with Environment.Exit.
''' </summary>
Public Class clsSirialNumbers

    Public Function Sirial_Munbers(ByVal aTyrSirialNumber As String, ByVal aTyrSirialGrup As String _
        , ByVal aTryDayCount As Integer, ByVal aTryExecCount As Integer _
        , ByVal aMsg As String, ByVal aPrductStr As String, ByRef aPasswd As String) As Integer
        '   引数のコロンを除去
        aTyrSirialNumber = aTyrSirialNumber.Replace(":", "")

        Dim currentDir As System.IO.FileInfo
        currentDir = New System.IO.FileInfo(Reflection.Assembly.GetEntryAssembly.Location)

        ' Colons were stripped from the serial number above; the trial day and run limits,
        ' message, product text and group pass straight to the constructor.
        Dim locker As New InsLocker.TrialMaker(aTyrSirialNumber, aPasswd, aPrductStr.Trim, aMsg.Trim, aTryDayCount, aTryExecCount, aTyrSirialGrup)  '試行回数をここで上書き
        '   暗号化キー（24 バイト）を設定してください
        Dim newKey As Byte() = New Byte(23) {}
        locker.TripleDESKey = newKey

        ' InsLocker のダイアログを表示します
        Dim runType As InsLocker.TrialMaker.RunTypes = locker.ShowDialog()

        ' ダイアログの結果によってアプリケーションを動作を分岐します
        If runType = InsLocker.TrialMaker.RunTypes.TrialOver Then
            ' 指定した試用日数または試行回数を超えて使用されようとしました。
            Sirial_Munbers = 0
        ElseIf runType = InsLocker.TrialMaker.RunTypes.TrialRunning Then
            ' 試用中です。試用期間内はソフトウェアを正常に実行してかまいません。
            Sirial_Munbers = 1
            ' Only the trial-running case copies the locker's password back through aPasswd; in
            ' the other cases it keeps the value passed in.
            aPasswd = locker.Password

        Else
            ' 製品キーが記述されているとき、ここにコードが来ます。
            Sirial_Munbers = 2
        End If

        ' Because the exit happens inside this function, a caller never receives 0; it only ever
        ' sees 1 or 2.
        If Sirial_Munbers = 0 Then
            Environment.Exit(0) ' アプリを終了します
        End If

    End Function
End Class
