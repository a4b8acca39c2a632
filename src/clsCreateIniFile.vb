Option Explicit On
''' <summary>
''' Reads and writes an INI settings file through the ANSI Win32 profile-string functions, in the
''' folder that Common.Get_UserPath returns. Values live in two sections: System holds PasswdKey,
''' ImageFile, ScreenFit, PanMode and CSVFile, and Data holds Waku, SetUpLock, Alpha, the start and
''' end latitude and longitude, the TST point keys and R1 to R7. Each Read function copies trimmed
''' strings into its ByRef arguments. Each Write function writes trimmed strings back under the same
''' section and keys, so the pairs round-trip. Every function returns 0 on success, or shows a
''' message box and returns -1 when a runtime error is trapped.
''' </summary>
Public Class clsCreateIniFile
    '* 汎用関数用クラス宣言
    Private Common As clsComParameter

    ''' <summary>
    ''' Creates the helper whose Get_UserPath supplies the folder for every read and write, so each
    ''' method depends on this constructor having run first.
    ''' </summary>
    Public Sub New()
        '* 汎用関数用クラスのインスタンス化 
        Common = New clsComParameter

    End Sub


    '
    '       出図用INIファイルデフォルト情報
    '
    '　　　　【セクション】      【キー】　　　　　　　【項　目　　　　　】
    '            S   Y   S   T   E   M
    Const DESEC_SDF As String = "System"            '   セットアップ 
    ''' <summary>
    ''' Keys under the System section; a Read function and a Write function share each name, so
    ''' changing a name moves both the lookup and the saved value.
    ''' </summary>
    Const DESEC_KEY_PASSWD As String = "PasswdKey"  '   パスワード
    Const DESEC_KEY_IMAGEFILE As String = "ImageFile" '   背景ＢＭＰファイル名
    Const DESEC_KEY_SCREENFIT As String = "ScreenFit" '   スクリーンフィット
    Const DESEC_KEY_PANMODE As String = "PanMode"   '   パンモードスケール
    Const DESEC_KEY_CSVFILE As String = "CSVFile"   '   ＣＳＶファイル名
    '            D   A   T   A
    Const DESEC_DAT As String = "Data"              '   作図データ用
    ''' <summary>
    ''' Keys under the Data section, read by ReadIniData_Key and written by WriteIniData_Key in the
    ''' same order.
    ''' </summary>
    Const DESEC_KEY_WAKU As String = "Waku"         '   枠情報
    Const DESEC_KEY_SETUPLOCK As String = "SetUpLock" '   測点変更有無
    ''' <summary>
    ''' Stored as text; the 0.0 to 1.0 range is not checked in this class, so any string given to
    ''' WriteIniData_Key is saved after trimming.
    ''' </summary>
    Const DESEC_KEY_ALPHA As String = "Alpha"       '   透過率  0.0 ～ 1.0
    Const DESEC_KEY_IDOST As String = "IdoSt"   '   緯度開始：	度、分 ,秒数  
    Const DESEC_KEY_KEIDOST As String = "KeidoSt"   '   経度開始：	度、分 ,秒数  
    Const DESEC_KEY_IDOED As String = "IdoEd"   '   緯度終端：	度、分 ,秒数  
    Const DESEC_KEY_KEIDOED As String = "KeidoEd"   '   経度終端：	度、分 ,秒数  
    Const DESEC_KEY_TSTIDO As String = "TSTIdo"   '   測点：      緯度、分	　.　秒数
    Const DESEC_KEY_TSTKEIDO As String = "TSTKeido" '   測点：      経度、分	　.　秒数
    Const DESEC_KEY_TSTSIZE As String = "TSTSize"   '   縦・横　幅  
    ''' <summary>
    ''' R1 to R7 each hold one level's settings as a single string and map one-to-one onto the aR1
    ''' to aR7 arguments.
    ''' </summary>
    Const DESEC_KEY_R1 As String = "R1"             '   レベル１　色、表示有無、塗り、しま有無
    Const DESEC_KEY_R2 As String = "R2"             '   レベル２　色、表示有無、塗り、しま有無
    Const DESEC_KEY_R3 As String = "R3"             '   レベル３　色、表示有無、塗り、しま有無
    Const DESEC_KEY_R4 As String = "R4"             '   レベル４　色、表示有無、塗り、しま有無
    Const DESEC_KEY_R5 As String = "R5"             '   レベル５　色、表示有無、塗り、しま有無
    Const DESEC_KEY_R6 As String = "R6"             '   レベル６　色、表示有無、塗り、しま有無
    Const DESEC_KEY_R7 As String = "R7"             '   レベル７　色、表示有無、塗り、しま有無
    ''' <summary>
    ''' Only the file name is fixed; the folder comes from Common.Get_UserPath on each call, so if
    ''' that path changes between calls, reads and writes reach different files.
    ''' </summary>
    Const INIFILE_NAME As String = "AMEDASView.ini" 'Ｉｎｉファイル名
    '
    '----------------------------------------------------------------------------------------
    '
    '       出図用INIファイル位置
    '       パス名：      ユーザーパス
    '       ファイル名：  INIFILE_NAME = "AMEDASView.ini"
    '
    'セクション内のキーを取り出す
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedstring As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    'セクション内のキー設定
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

'   readIniPasswd パスワード
    Public Function ReadIniPasswd_Key(ByRef aPasswd As String) As Integer
        ' Reads PasswdKey from System into aPasswd; because the default passed is empty, a missing
        ' key or file gives an empty string rather than an error.
        Dim ret As Integer
        Dim pstr As String
        Dim userPath As String

        'パス＆ファイル名にセット
        '   ヒューマンインタフェースクラスからパスを取得する 
        userPath = Common.Get_UserPath
        'エラートラップ宣言
        On Error GoTo GET_ERR

        ' On Error is armed only after Get_UserPath, so an exception there reaches the caller
        ' instead of GET_ERR; from here the result stays 0 unless GET_ERR runs.
        ReadIniPasswd_Key = 0

        '読み込み用バッファ確保
        pstr = Space(256)

        ' The API copies at most 255 characters plus a terminating null into the 256-space buffer,
        ' and the rest stays spaces; a stored abc gives abc, a null, then 252 spaces.
        ret = GetPrivateProfileString(DESEC_SDF, DESEC_KEY_PASSWD, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        ' Dropping the null and trimming turns that buffer back into abc; longer values arrive cut
        ' to 255 characters.
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aPasswd = Trim(pstr)

        ' Exit Function stops the success path from falling through into GET_ERR.
        Exit Function
GET_ERR:

        ' If the error comes before the assignment, aPasswd keeps the value the caller passed in.
        ReadIniPasswd_Key = -1

        ' -290 marks read failures in all three Read functions, and -291 marks write failures.
        MessageBox.Show("File error '-290':" & vbCrLf & "It failed in reading ini file.", "File read error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Function

    '   readIniSystem 背景ＢＭＰファイル名、スクリーンフィット、パンモードスケール、ＣＳＶファイル名
    Public Function ReadIniSystem_Key(ByRef aImageFile As String, ByRef aScreenFit As String, ByRef aPanMode As String, ByRef aCsvFile As String) As Integer

        ' Reads the four System keys in a fixed order, each into the ByRef argument of the same
        ' position.
        Dim ret As Integer
        Dim pstr As String
        Dim userPath As String

        'パス＆ファイル名にセット
        '   ヒューマンインタフェースクラスからパスを取得する 
        userPath = Common.Get_UserPath
        'エラートラップ宣言
        On Error GoTo GET_ERR

        ' If an error is trapped partway, the outputs already read keep their new values and the
        ' rest keep what the caller passed in.
        ReadIniSystem_Key = 0

        'ＢＭＰファイル名用ボリューム確保
        pstr = Space(256)

        ret = GetPrivateProfileString(DESEC_SDF, DESEC_KEY_IMAGEFILE, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'パス用にトリム
        '   読み込みパス名取得
        aImageFile = Trim(pstr)
        '   スクリーンフィット用バッファ確保
        pstr = Space(256)
        ' The buffer is refilled with spaces before each call because a reused buffer keeps its
        ' old tail after the new null. A prior image.bmp followed by a value of 1 would read back
        ' as 1age.bmp once the nulls are removed.
        ret = GetPrivateProfileString(DESEC_SDF, DESEC_KEY_SCREENFIT, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aScreenFit = Trim(pstr)

        '   パンモードスケール用バッファ確保
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_SDF, DESEC_KEY_PANMODE, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aPanMode = Trim(pstr)

        '   ＣＳＶファイル名用ボリューム確保
        pstr = Space(256)
        ' Read last; the CSV path is only trimmed, and nothing here checks that the file exists.
        ret = GetPrivateProfileString(DESEC_SDF, DESEC_KEY_CSVFILE, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'パス用にトリム
        '   読み込みパス名取得
        aCsvFile = Trim(pstr)
        Exit Function

GET_ERR:
        ' Reached only through On Error, so -1 always comes with the message box below.
        ReadIniSystem_Key = -1
        MessageBox.Show("File error '-290':" & vbCrLf & "It failed in reading ini file.", "File read error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Function

    ''' <summary>
    ''' Reads the seventeen Data keys, Waku through R7, each into the ByRef argument of the same
    ''' position; a key missing from the file comes back as an empty string.
    ''' </summary>
    Public Function ReadIniData_Key(ByRef aWaku As String, ByRef aSetupLock As String, ByRef aAlpha As String, ByRef aIdoSt As String, ByRef aKeidoSt As String, ByRef aIdoEd As String, ByRef aKeidoEd As String, ByRef aTstIdo As String, ByRef aTstKeido As String, ByRef aTstSize As String, ByRef aR1 As String, ByRef aR2 As String, ByRef aR3 As String, ByRef aR4 As String, ByRef aR5 As String, ByRef aR6 As String, ByRef aR7 As String) As Integer
        Dim ret As Integer
        Dim pstr As String
        Dim userPath As String

        'パス＆ファイル名にセット
        '   ヒューマンインタフェースクラスからパスを取得する 
        userPath = Common.Get_UserPath
        'エラートラップ宣言
        On Error GoTo GET_ERR

        ' Same partial-result rule as ReadIniSystem_Key: a trapped error leaves earlier arguments
        ' filled and later ones untouched.
        ReadIniData_Key = 0

        ' 枠情報
        pstr = Space(256)

        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_WAKU, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aWaku = Trim(pstr)

        ' 測点変更有無
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_SETUPLOCK, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aSetupLock = Trim(pstr)
        ' 透過率
        pstr = Space(256)
        ' Alpha is returned as text; turning it into a number and checking its range is left to
        ' the caller.
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_ALPHA, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aAlpha = Trim(pstr)
        ' 緯度開始                
        pstr = Space(256)
        ' The four latitude and longitude range keys are read as whole strings, so any degree,
        ' minute and second parts stay inside one value for the caller to split.
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_IDOST, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aIdoSt = Trim(pstr)
        '   経度開始
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_KEIDOST, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aKeidoSt = Trim(pstr)
        ' 緯度終端
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_IDOED, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aIdoEd = Trim(pstr)
        '経度終端
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_KEIDOED, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aKeidoEd = Trim(pstr)
        '   測点：	緯度
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_TSTIDO, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aTstIdo = Trim(pstr)
        '   測点：	経度
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_TSTKEIDO, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aTstKeido = Trim(pstr)
        '   測点：	縦・横幅
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_TSTSIZE, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aTstSize = Trim(pstr)

        'レベル1　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ' Each level key gets its own fresh buffer, like the keys above, so one level's text
        ' cannot carry over into the next.
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R1, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR1 = Trim(pstr)

        'レベル2　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R2, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR2 = Trim(pstr)

        'レベル3　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R3, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR3 = Trim(pstr)

        'レベル4　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R4, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR4 = Trim(pstr)

        'レベル5　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R5, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR5 = Trim(pstr)

        'レベル6　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R6, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR6 = Trim(pstr)

        'レベル7　設定
        '   読み込み用バッファ確保
        pstr = Space(256)
        ' R7 is the last key read; reaching the next line means all seventeen arguments were
        ' assigned.
        ret = GetPrivateProfileString(DESEC_DAT, DESEC_KEY_R7, "", pstr, 256, userPath & "\" & INIFILE_NAME)
        pstr = pstr.Replace(vbNullChar, "")
        'トリムして取得
        aR7 = Trim(pstr)

        ' Exit Function keeps the success result of 0 from falling into GET_ERR.
        Exit Function

GET_ERR:

        ' -1 tells the caller that some arguments may hold stale values.
        ReadIniData_Key = -1

        MessageBox.Show("File error '-290':" & vbCrLf & "It failed in reading ini file.", "File read error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Function

    ''' <summary>
    ''' Writes aPasswd, trimmed, under PasswdKey in System; the API creates the file, section or key
    ''' if missing and replaces an existing value.
    ''' </summary>
    Public Function WriteIniPasswd_Key(ByVal aPasswd As String) As Integer
        Dim ret As Integer
        Dim pstr As String = aPasswd
        Dim userPath As String

        'パス＆ファイル名にセット
        '   ヒューマンインタフェースクラスからパスを取得する 
        userPath = Common.Get_UserPath

        'エラートラップ宣言
        On Error GoTo PUT_ERR

        WriteIniPasswd_Key = 0

        ' A password given as "  abc " is stored as abc, which is what ReadIniPasswd_Key later
        ' returns.
        ret = WritePrivateProfileString(DESEC_SDF, DESEC_KEY_PASSWD, Trim(pstr), userPath & "\" & INIFILE_NAME)

        Exit Function

PUT_ERR:

        ' Reached only through a trapped runtime error, after which the stored password may be the
        ' old one.
        WriteIniPasswd_Key = -1
        MessageBox.Show("File error '-291':" & vbCrLf & "It failed in writing ini file.", "File write error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Function

    '   メニュー設定 ＳＡＶＥのｉｎｉファイルへの書き込み
    '
    '   writeIniSystem 背景ＢＭＰファイル名、スクリーンフィット、パンモードスケール、ＣＳＶファイル名
    Public Function WriteIniSystem_Key(ByRef aImageFile As String, ByRef aScreenFit As String, ByRef aPanMode As String, ByRef aCsvFile As String) As Integer
        ' Despite the ByRef arguments, only trimmed copies are written and the caller's strings
        ' stay unchanged; the four keys are written one call at a time.
        Dim ret As Integer
        Dim userPath As String


        'パス＆ファイル名にセット
        '   ヒューマンインタフェースクラスからパスを取得する 
        userPath = Common.Get_UserPath

        'エラートラップ宣言
        On Error GoTo PUT_ERR

        ' A trapped error after the first write leaves the file partly updated, with earlier keys
        ' new and later keys old.
        WriteIniSystem_Key = 0

        '   セットアップ ＢＭＰファイル名、スクリーンフィット、パンモードスケール、ＣＳＶファイル名
        ret = WritePrivateProfileString(DESEC_SDF, DESEC_KEY_IMAGEFILE, Trim(aImageFile), userPath & "\" & INIFILE_NAME)
        ' ScreenFit and PanMode are saved as the given text with no format check, and read back
        ' the same way by ReadIniSystem_Key.
        ret = WritePrivateProfileString(DESEC_SDF, DESEC_KEY_SCREENFIT, Trim(aScreenFit), userPath & "\" & INIFILE_NAME)
        ret = WritePrivateProfileString(DESEC_SDF, DESEC_KEY_PANMODE, Trim(aPanMode), userPath & "\" & INIFILE_NAME)
        ret = WritePrivateProfileString(DESEC_SDF, DESEC_KEY_CSVFILE, Trim(aCsvFile), userPath & "\" & INIFILE_NAME)

        Exit Function
PUT_ERR:
        WriteIniSystem_Key = -1

        MessageBox.Show("File error '-291':" & vbCrLf & "It failed in writing ini file.", "File write error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Function
    ''' <summary>
    ''' Writes the seventeen Data values in the order ReadIniData_Key reads them; each argument is
    ''' trimmed before writing and never modified.
    ''' </summary>
    Public Function WriteIniData_Key(ByRef aWaku As String, ByRef aSetupLock As String, ByRef aAlpha As String, ByRef aIdoSt As String, ByRef aKeidoSt As String, ByRef aIdoEd As String, ByRef aKeidoEd As String, ByRef aTstIdo As String, ByRef aTstKeido As String, ByRef aTstSize As String, ByRef aR1 As String, ByRef aR2 As String, ByRef aR3 As String, ByRef aR4 As String, ByRef aR5 As String, ByRef aR6 As String, ByRef aR7 As String) As Integer
        Dim ret As Integer
        Dim userPath As String

        '   ヒューマンインタフェースクラスからパスを取得する 
        userPath = Common.Get_UserPath
        'エラートラップ宣言
        On Error GoTo PUT_ERR

        ' Each key is a separate file write, so a trapped error partway leaves a mix of new and
        ' old values in the Data section.
        WriteIniData_Key = 0

        '   セットアップ 枠情報
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_WAKU, Trim(aWaku), userPath & "\" & INIFILE_NAME)
        '   セットアップ 測点変更有無
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_SETUPLOCK, Trim(aSetupLock), userPath & "\" & INIFILE_NAME)
        '   セットアップ 透過率  0.0 ～ 1.0
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_ALPHA, Trim(aAlpha), userPath & "\" & INIFILE_NAME)

        '   緯度開始：	度、分 ,秒数 
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_IDOST, Trim(aIdoSt), userPath & "\" & INIFILE_NAME)
        '   経度開始：	度、分 ,秒数
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_KEIDOST, Trim(aKeidoSt), userPath & "\" & INIFILE_NAME)
        '   緯度終端：	度、分 ,秒数 
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_IDOED, Trim(aIdoEd), userPath & "\" & INIFILE_NAME)
        '   経度終端：	度、分 ,秒数
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_KEIDOED, Trim(aKeidoEd), userPath & "\" & INIFILE_NAME)

        '   測点：	緯度、分	　.　秒数
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_TSTIDO, Trim(aTstIdo), userPath & "\" & INIFILE_NAME)
        '   測点：	経度、分	　.　秒数
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_TSTKEIDO, Trim(aTstKeido), userPath & "\" & INIFILE_NAME)
        '   測点：	縦・横幅 
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_TSTSIZE, Trim(aTstSize), userPath & "\" & INIFILE_NAME)

        'レベル1　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R1, Trim(aR1), userPath & "\" & INIFILE_NAME)
        'レベル2　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R2, Trim(aR2), userPath & "\" & INIFILE_NAME)
        'レベル3　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R3, Trim(aR3), userPath & "\" & INIFILE_NAME)
        'レベル4　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R4, Trim(aR4), userPath & "\" & INIFILE_NAME)
        'レベル5　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R5, Trim(aR5), userPath & "\" & INIFILE_NAME)
        'レベル6　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R6, Trim(aR6), userPath & "\" & INIFILE_NAME)
        'レベル7　設定
        ret = WritePrivateProfileString(DESEC_DAT, DESEC_KEY_R7, Trim(aR7), userPath & "\" & INIFILE_NAME)

        ' Exit Function keeps the success result from falling into PUT_ERR.
        Exit Function
PUT_ERR:
        ' Same -1 and message box as the other Write functions, with code -291.
        WriteIniData_Key = -1

        MessageBox.Show("File error '-291':" & vbCrLf & "It failed in writing ini file.", "File write error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Function
End Class
