' Stand-in for InsLocker.TrialMaker, the outside licence and trial component, which cannot be
' had here. Only the members that clsSirialNumbers calls. The password carries the trial's state
' as plain text, "yyyyMMdd,runs": the day of the first run and the runs so far. It shows no
' dialog and never accepts a product key.
Option Explicit On
Public Class TrialMaker

    Public Enum RunTypes
        TrialOver
        TrialRunning
    End Enum

    Public TripleDESKey As Byte()
    Public Password As String

    Private mTrialDays As Integer
    Private mTrialRuns As Integer

    Public Sub New(ByVal serialNumber As String, ByVal password As String, ByVal product As String, ByVal message As String _
        , ByVal trialDays As Integer, ByVal trialRuns As Integer, ByVal serialGroup As String)
        Me.Password = password
        mTrialDays = trialDays
        mTrialRuns = trialRuns
    End Sub

    '   一回の起動を数え、試用中か試用終了かを返します
    Public Function ShowDialog() As RunTypes
        Dim firstDay As Date = Date.Today
        Dim runs As Integer = 0

        If Password <> "" Then
            Dim parts() As String = Password.Split(","c)
            If parts.Length <> 2 _
                OrElse Not Date.TryParseExact(parts(0), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, firstDay) _
                OrElse Not Integer.TryParse(parts(1), runs) Then
                Return RunTypes.TrialOver
            End If
        End If

        runs += 1
        If runs > mTrialRuns OrElse (Date.Today - firstDay).TotalDays >= mTrialDays Then
            Return RunTypes.TrialOver
        End If

        Password = firstDay.ToString("yyyyMMdd") & "," & runs.ToString
        Return RunTypes.TrialRunning
    End Function
End Class
