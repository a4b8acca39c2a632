Option Explicit On
Module mocComParameter
    '* 画面タイトルの先頭
    Public gVersion_String As String = "AMEDASView"
    '* 汎用関数用クラス
    Public ComParam As New clsComParameter

    '* CSV読み込み指定画面
    Public gFILE_SELECT_FLAG As Integer             '   0:ファイル指定  1:フォルダ指定
    Public gFILE_SELECT_FILENAME As String = ""     '   CSVファイル名
    Public gFILE_SELECT_FILEDIR As String = ""      '   CSVフォルダ
    Public gFILE_SELECT_IMAGESAVEDIR As String = "" '   画像保存フォルダ
    Public gIMAGE_SAVE_FLAG As Integer              '   0:自動保存なし  1:自動保存
    Public gFILE_SELECT_TYPE As Integer             '   CSVファイルの書式 0～4、-1:不明
    Public gCSV_FileType As Integer                 '   CSVファイルの書式 0～4、-1:不明
    Public gNow_CSV_File As String = ""             '   現在のCSVファイル名
    Public gOk_CancelFlag As Boolean                '   True:設定  False:キャンセル

    '* 緯度経度設定画面
    Public gSETUP_Xp1 As Integer                    '   １点目の座標値
    Public gSETUP_Yp1 As Integer
    Public gSETUP_Xp2 As Integer                    '   ２点目の座標値
    Public gSETUP_Yp2 As Integer
    Public gSETUP_Ido1 As Double                    '   １点目の緯度,経度
    Public gSETUP_Keido1 As Double
    Public gSETUP_Ido2 As Double                    '   ２点目の緯度,経度
    Public gSETUP_Keido2 As Double
    Public gSETUP_IdoKeido As Integer               '   1:２点目を固定  2:１点目を固定
End Module
