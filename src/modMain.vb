'============================================================
' modMain : 両フォーム共通の広域変数と起動処理
'============================================================
Public Module modMain

    '共通クラス
    Public gobjCommDB As New Gcomdb
    ''' <summary>
    ''' Holds the screen size and zoom that G画面.sub画面Check picks from Pint画面解像度.
    ''' </summary>
    Public gobj画面 As New G画面
    ''' <summary>
    ''' Its mcnnMate and mobjcommDB start as Nothing, and both must be assigned before a size
    ''' pattern read.
    ''' </summary>
    Public gobjSNAME As New GSNAME
    Public gcntFP As cntFkeyPanel86.cntFkeyPanel86

    'サイズパターン 広域データテーブル
    Public gdtbSizePattern As DataTable

    ' 1:プレビュー 2:即印字 3:ＰＤＦ
    Public gintPrintType As Integer
    ' True : このプログラムが DB を開いた
    Public blnDBOpen As Boolean

    Public gstrVER As String
    Public gstrAPL_PATH As String
    ''' <summary>
    ''' A program ID of the kind Gcomdb.pfcCSV_Write_Item puts at the start of its log lines.
    ''' </summary>
    Public gstrPGMID As String = "frmSIZEPATTERN_Out"
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    '初期設定.xml の値
    Public gintIni会社 As Integer
    ''' <summary>
    ''' This field and the ones after it are typed counterparts of the GXml初期設定 fields with the same
    ''' suffix. The XML holds every one of them as a string, so each needs converting.
    ''' </summary>
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIni合計検証 As Integer
    Public gintIniTotalPage As Integer

    '************************************************************
    'comment 起動処理 : サイズパターン出力処理を主画面として開く
    '************************************************************
    Public Sub Main()
        ' Must run before any control is created, which is why it comes before the main form is
        ' built.
        Application.EnableVisualStyles()
        ' Blocks until the main form closes, and the program ends after that.
        Application.Run(New mFrmSizePattern_Out)
    End Sub

End Module
