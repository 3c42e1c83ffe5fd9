Imports System.IO
Imports System.Text
Imports System.Xml.Serialization
Imports Oracle.DataAccess.Client

'============================================================
' Gcomdb : 共通処理 (初期設定・DB接続・日付・連番・ログ・ファイル書出し)
'============================================================
Public Class Gcomdb

    ''' <summary>
    ''' This is the folder that holds 初期設定.xml. It must be set before pfc共通開始 or psb共通終了 runs.
    ''' </summary>
    Public mstrPATH As String
    ''' <summary>
    ''' pfcDBOpen replaces this with a new connection object, so any other field still holding the
    ''' earlier reference keeps the old, unopened one.
    ''' </summary>
    Public mcnnMate As New OracleConnection
    ''' <summary>
    ''' This is Nothing until pfc共通開始 succeeds. pfcDBOpen and psbログ出力 both read it, so that call
    ''' must come first.
    ''' </summary>
    Public Xml初期設定 As GXml初期設定

    ''' <summary>
    ''' Holds eight digits, year then month then day, as one Integer. Only pfcGetSysdate sets it, so
    ''' it stays 0 before that call.
    ''' </summary>
    Public mintSYSDATE As Integer
    ''' <summary>
    ''' Stored as an Integer, so a leading zero is lost; for example, 090501 is held as 90501.
    ''' </summary>
    Public mintSYSDATE_Time As Integer
    ''' <summary>
    ''' Set only by pfcGetPrintSEQ_999, one new number per call.
    ''' </summary>
    Public mintPrintSEQ_999 As Integer

    ' ファイル書出し (ＣＳＶ・ＰＤＦ)
    Public mstrCSV_Write_Title As String
    ''' <summary>
    ''' After a successful save choice, pfcCSV_Write_Main sets this to the chosen file's folder, so
    ''' the next dialog opens there.
    ''' </summary>
    Public mstrCSV_Write_Path As String
    Public mstrCSV_Write_Name As String
    Public mstrCSV_Write_Filter As String
    ''' <summary>
    ''' The chosen name must end with this text, compared without regard to case; for example,
    ''' ".csv" also accepts "A.CSV".
    ''' </summary>
    Public mstrCSV_Write_Filter_Chk As String
    ''' <summary>
    ''' Cleared at the start of every pfcCSV_Write_Main call and filled only when the status is 0.
    ''' pfcCSV_Write_Item writes to this path.
    ''' </summary>
    Public mstrCSV_Write_File_Name As String
    ' 0:OK 1:キャンセル 2:拡張子違い 9:エラー
    Public mintCSV_Write_Status As Integer

    Private Const mstrXML_FILE As String = "初期設定.xml"

    '************************************************************
    'comment 共通開始 : mstrPATH の 初期設定.xml を読む (読めなければ False)
    '************************************************************
    Public Function pfc共通開始(ByVal objCaller As Object) As Boolean

        Dim xmsSerializer As New XmlSerializer(GetType(GXml初期設定))

        Try
            ' Any failure, such as a missing file or XML that doesn't parse, returns False with no
            ' log line. Xml初期設定 then keeps its earlier value, which is Nothing on the first call.
            Using strmXml As New FileStream(Path.Combine(mstrPATH, mstrXML_FILE), FileMode.Open, FileAccess.Read)
                Xml初期設定 = CType(xmsSerializer.Deserialize(strmXml), GXml初期設定)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    '************************************************************
    'comment 共通終了 : 初期設定を 初期設定.xml に書き戻す
    '************************************************************
    Public Sub psb共通終了()

        Dim xmsSerializer As New XmlSerializer(GetType(GXml初期設定))

        ' FileMode.Create replaces the whole file. There is no Try here, so any write error
        ' reaches the caller.
        Using strmXml As New FileStream(Path.Combine(mstrPATH, mstrXML_FILE), FileMode.Create, FileAccess.Write)
            xmsSerializer.Serialize(strmXml, Xml初期設定)
        End Using

    End Sub

    '************************************************************
    'comment DB接続 : オラクルの接続文字列で mcnnMate を開く
    '************************************************************
    Public Function pfcDBOpen() As Boolean

        Try
            ' Each call builds a fresh connection object rather than reopening the existing one.
            mcnnMate = New OracleConnection
            mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
            mcnnMate.Open()
            Return True
        Catch ex As Exception
            psbログ出力("Gcomdb,DB接続エラー," & ex.Message)
            Return False
        End Try

    End Function

    '************************************************************
    'comment DB の SYSDATE を mintSYSDATE(yyyymmdd) と mintSYSDATE_Time(hhmmss) に
    '************************************************************
    Public Function pfcGetSysdate() As Boolean

        Dim drdData As OracleDataReader = Nothing

        Try
            ' Both values come from the database server's clock in one query, so the date and the
            ' time belong to the same instant.
            drdData = New OracleCommand("SELECT TO_CHAR(SYSDATE,'YYYYMMDD') AS YMD, TO_CHAR(SYSDATE,'HH24MISS') AS HMS FROM DUAL", mcnnMate).ExecuteReader()
            ' If no row comes back, both fields keep their old values and the function still
            ' returns True.
            If drdData.Read() Then
                mintSYSDATE = CInt(drdData("YMD"))
                mintSYSDATE_Time = CInt(drdData("HMS"))
            End If
            Return True
        Catch ex As Exception
            psbログ出力("Gcomdb,SYSDATE取得エラー," & ex.Message)
            Return False
        Finally
            If drdData IsNot Nothing Then drdData.Close()
        End Try

    End Function

    '************************************************************
    'comment 文書管理連番 : 順序 PRINT_SEQ_999 の次の番号を mintPrintSEQ_999 に
    '************************************************************
    Public Function pfcGetPrintSEQ_999() As Boolean

        Try
            ' Each call advances the sequence, so every call takes a new number even if that
            ' number goes unused. A value outside the Integer range makes CInt throw, and the
            ' function returns False.
            mintPrintSEQ_999 = CInt(New OracleCommand("SELECT PRINT_SEQ_999.NEXTVAL FROM DUAL", mcnnMate).ExecuteScalar())
            Return True
        Catch ex As Exception
            psbログ出力("Gcomdb,文書管理連番取得エラー," & ex.Message)
            Return False
        End Try

    End Function

    '************************************************************
    'comment ログ出力 : LOG が 1 の時 LOG_PATH のその日のログに１行追記
    '************************************************************
    Public Sub psbログ出力(ByVal strMsg As String)

        ' Only the exact text "1" turns logging on. A missing element (Nothing) compares as empty
        ' text, so it also turns logging off.
        If Xml初期設定.XmlLOG <> "1" Then Exit Sub

        ' Writes one file per local day, named LOG plus yyyyMMdd plus .log, in code page 932.
        ' AppendAllText creates the file when it is missing. A missing folder throws, and that
        ' exception reaches the caller, even when this is called from inside another method's
        ' Catch block.
        File.AppendAllText(Path.Combine(Xml初期設定.XmlLOG_PATH, "LOG" & Format(Now, "yyyyMMdd") & ".log"),
                           Format(Now, "yyyy/MM/dd HH:mm:ss") & "," & strMsg & vbCrLf, Encoding.GetEncoding(932))

    End Sub

    '************************************************************
    'comment 書出しファイル名の指定 (保存ダイアログ) 結果は mintCSV_Write_Status
    '************************************************************
    Public Function pfcCSV_Write_Main() As Integer

        mstrCSV_Write_File_Name = ""

        Try
            Using dlgSave As New SaveFileDialog
                dlgSave.Title = mstrCSV_Write_Title
                dlgSave.InitialDirectory = mstrCSV_Write_Path
                dlgSave.FileName = mstrCSV_Write_Name
                dlgSave.Filter = mstrCSV_Write_Filter

                ' On cancel, the status is 1 and mstrCSV_Write_File_Name stays empty.
                If dlgSave.ShowDialog() <> DialogResult.OK Then
                    mintCSV_Write_Status = 1
                ElseIf Not dlgSave.FileName.EndsWith(mstrCSV_Write_Filter_Chk, StringComparison.OrdinalIgnoreCase) Then
                    mintCSV_Write_Status = 2
                Else
                    mstrCSV_Write_File_Name = dlgSave.FileName
                    mstrCSV_Write_Path = Path.GetDirectoryName(dlgSave.FileName)
                    mintCSV_Write_Status = 0
                End If
            End Using
        Catch ex As Exception
            ' Any exception, including one from the dialog itself, gives status 9.
            mintCSV_Write_Status = 9
        End Try

        Return mintCSV_Write_Status

    End Function

    '************************************************************
    'comment 書出しファイルに１行 (Shift_JIS, CRLF) 上書き/追記
    '************************************************************
    Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strText As String) As Boolean

        Try
            ' Pass blnAppend False for the first line to replace the file, then True for each
            ' later line. The file is opened and closed again on every line. An unset file name
            ' throws, which is logged and returns False.
            Using swrFile As New StreamWriter(mstrCSV_Write_File_Name, blnAppend, Encoding.GetEncoding(932))
                swrFile.Write(strText & vbCrLf)
            End Using
            Return True
        Catch ex As Exception
            psbログ出力(strPGMID & ",ファイル書込みエラー," & ex.Message)
            Return False
        End Try

    End Function

End Class
