'============================================================
' GXml初期設定 : 初期設定.xml の内容 (要素名 = メンバー名)
'============================================================
Public Class GXml初期設定
    ''' <summary>
    ''' Every value is kept as text. XmlSerializer maps each public field to an element with the
    ''' same name, so renaming a field changes which element it reads and writes.
    ''' </summary>
    Public Xml会社 As String
    Public Xml店舗 As String
    Public Xml名称 As String
    Public Xml端末 As String
    Public Xml端末名称 As String
    Public Xml担当者 As String
    Public Xml複数起動 As String
    ''' <summary>
    ''' Gcomdb.pfcDBOpen uses this as the Oracle connection string.
    ''' </summary>
    Public Xmlオラクル As String
    Public XmlCSV_READ_PATH As String
    Public XmlCSV_READ_PATHLast As String
    Public XmlCSV_READ_Last As String
    Public XmlCSV_WRITE_PATH As String
    Public XmlCSV_WRITE_PATHLast As String
    Public XmlCSV_WRITE_Last As String
    Public XmlEXCEL_PATH As String
    Public XmlPDF_PATH As String
    Public XmlLOG_PATH As String
    ''' <summary>
    ''' Gcomdb.psbログ出力 writes only when this is exactly "1", and it writes into the folder given by
    ''' XmlLOG_PATH.
    ''' </summary>
    Public XmlLOG As String
    Public Xml端末Level As String
    Public Xml担当Level As String
    Public XmlメンテMode As String
    Public Xml実行チェック As String
    Public XmlSuperPassWord As String
    Public XmlPrintNo As String
    Public Xml検索 As String
    Public Xml処理店舗 As String
    Public Xmlプリンター As String
    Public Xml合計検証 As String
    Public XmlTotalPage As String
    Public Xml画面解像度 As String
End Class
