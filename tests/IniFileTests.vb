' clsCreateIniFile: each pair of AMEDASView.ini written and read back, in a temporary user folder.
Public Class IniFileTests

    <Fact>
    Public Sub EachPair_WrittenAndReadBack()
        ' Pointing XDG_CONFIG_HOME at a new folder gives an empty settings location, so the first
        ' reads find no keys.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", NewTempDir())
        Dim ini As New clsCreateIniFile
        ' passwd starts as "x" so the test can see the read replace it with "".
        Dim passwd As String = "x"
        Dim sys(3) As String
        Dim dat(16) As String

        ' Keys never written read as "".
        Assert.Empty(Run(Sub()
                             ini.ReadIniPasswd_Key(passwd)
                             ini.ReadIniData_Key(dat(0), dat(1), dat(2), dat(3), dat(4), dat(5), dat(6), dat(7), dat(8), dat(9), dat(10), dat(11), dat(12), dat(13), dat(14), dat(15), dat(16))
                         End Sub))
        Assert.Equal("", passwd)
        Assert.All(dat, Sub(v) Assert.Equal("", v))

        Dim sysIn = {"C:\map.bmp", "1", "2.5", "C:\data\a.csv"}
        ' Each value holds a comma, which checks that a value is read back whole and not cut at
        ' commas.
        Dim datIn = Enumerable.Range(1, 17).Select(Function(i) "v" & i & ",x").ToArray()
        Assert.Empty(Run(Sub()
                             ' Each write is expected to return 0.
                             Assert.Equal(0, ini.WriteIniPasswd_Key("20260101,3"))
                             Assert.Equal(0, ini.WriteIniSystem_Key(sysIn(0), sysIn(1), sysIn(2), sysIn(3)))
                             Assert.Equal(0, ini.WriteIniData_Key(datIn(0), datIn(1), datIn(2), datIn(3), datIn(4), datIn(5), datIn(6), datIn(7), datIn(8), datIn(9), datIn(10), datIn(11), datIn(12), datIn(13), datIn(14), datIn(15), datIn(16)))
                             ini.ReadIniPasswd_Key(passwd)
                             ini.ReadIniSystem_Key(sys(0), sys(1), sys(2), sys(3))
                             ini.ReadIniData_Key(dat(0), dat(1), dat(2), dat(3), dat(4), dat(5), dat(6), dat(7), dat(8), dat(9), dat(10), dat(11), dat(12), dat(13), dat(14), dat(15), dat(16))
                         End Sub))
        ' The password comes back exactly as written, in the "yyyyMMdd,runs" shape that TrialMaker
        ' parses.
        Assert.Equal("20260101,3", passwd)
        Assert.Equal(sysIn, sys)
        Assert.Equal(datIn, dat)
    End Sub
End Class
