Option Explicit On
Public Class clsComParameter

    '   ユーザーパス（AMEDASView.ini の置き場所）
    Public Function Get_UserPath() As String
        ' Roaming application-data folder of the current user; on Unix, .NET derives it from
        ' XDG_CONFIG_HOME, and the tests set that variable to a temporary folder.
        Get_UserPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    End Function

    '   パスからファイル名を取り出す（空のときは ""）
    Public Function Get_File_Name(ByVal aPath As String) As String
        Get_File_Name = ""
        ' In VB a Nothing string also equals "", so both empty and Nothing return "" without
        ' reaching Path.
        If aPath = "" Then Exit Function
        Get_File_Name = System.IO.Path.GetFileName(aPath)
    End Function

    '   パスからフォルダ名を取り出す（空のときは ""）
    Public Function Get_Directory_Name(ByVal aPath As String) As String
        Get_Directory_Name = ""
        If aPath = "" Then Exit Function
        Get_Directory_Name = System.IO.Path.GetDirectoryName(aPath)
    End Function
End Class
