' Stand-in for Oracle Data Provider for .NET (Oracle.DataAccess.Client) on MariaDB, written for this project, not the maker's code.
Namespace Oracle.DataAccess.Client
Public Class OracleConnection
    Private mstrConnect As String
    Friend mcnnMy As New MySqlConnection()

    '************************************************************
    'comment Oracle 形式の接続文字列 (Data Source=host[:port][/db])
    '************************************************************
    Public Property ConnectionString As String
        Get
            Return mstrConnect
        End Get
        Set(ByVal value As String)
            mstrConnect = value
            Dim bld As New MySqlConnectionStringBuilder()
            ' Only the User Id, Password and Data Source keys are read, and every other ODP.NET
            ' connection-string key is dropped. Data Source is split as host, optional port and
            ' optional database for MySqlConnector, where ODP.NET would resolve an Oracle net
            ' service name or descriptor.
            For Each strPart As String In value.Split(";"c)
                Dim intEq As Integer = strPart.IndexOf("="c)
                If intEq < 0 Then Continue For
                Dim strVal As String = strPart.Substring(intEq + 1).Trim()
                Select Case strPart.Substring(0, intEq).Trim().ToUpper()
                    Case "USER ID" : bld.UserID = strVal
                    Case "PASSWORD" : bld.Password = strVal
                    Case "DATA SOURCE"
                        Dim mat As Match = Regex.Match(strVal, "^([^:/]+)(?::(\d+))?(?:/(.+))?$")
                        bld.Server = mat.Groups(1).Value
                        If mat.Groups(2).Success Then bld.Port = CUInt(mat.Groups(2).Value)
                        If mat.Groups(3).Success Then bld.Database = mat.Groups(3).Value
                End Select
            Next
            mcnnMy.ConnectionString = bld.ConnectionString
        End Set
    End Property

    '************************************************************
    'comment 接続状態
    '************************************************************
    Public ReadOnly Property State As ConnectionState
        Get
            Return mcnnMy.State
        End Get
    End Property

    '************************************************************
    'comment 接続を開き Oracle 互換モードにする
    '************************************************************
    Public Sub Open()
        mcnnMy.Open()
        ' ODP.NET opens a session on an Oracle server. This stub instead switches each newly
        ' opened MariaDB session to Oracle SQL mode.
        Call New MySqlCommand("SET SESSION sql_mode='ORACLE'", mcnnMy).ExecuteNonQuery()
    End Sub

    '************************************************************
    'comment 接続を閉じる
    '************************************************************
    Public Sub Close()
        mcnnMy.Close()
    End Sub
End Class

Public Class OracleCommand
    Public Property CommandText As String
    Public Property Connection As OracleConnection

    Public Sub New()
    End Sub

    Public Sub New(ByVal strSQL As String, ByVal cnn As OracleConnection)
        CommandText = strSQL
        Connection = cnn
    End Sub

    '************************************************************
    'comment SELECT を実行してリーダーを返す
    '************************************************************
    Public Function ExecuteReader() As OracleDataReader
        Return New OracleDataReader With {.mrdrMy = fncMyCommand().ExecuteReader()}
    End Function

    '************************************************************
    'comment SELECT を実行して先頭行先頭列の値を返す
    '************************************************************
    Public Function ExecuteScalar() As Object
        Return fncMyCommand().ExecuteScalar()
    End Function

    '************************************************************
    'comment (+) 外部結合を LEFT JOIN に直した MySqlCommand を作る
    '************************************************************
    Private Function fncMyCommand() As MySqlCommand
        ' An Oracle server accepts the (+) outer-join marker itself. This stub rewrites it into
        ' LEFT JOIN text before the command is sent.
        Return New MySqlCommand(fncOuterJoin変換(CommandText), Connection.mcnnMy)
    End Function

    '************************************************************
    'comment WHERE の X = 別名.列(+) を FROM の LEFT JOIN ... ON へ移す
    '************************************************************
    Private Shared Function fncOuterJoin変換(ByVal strSQL As String) As String
        If strSQL.IndexOf("(+)") < 0 Then Return strSQL
        Dim dicOn As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Const strX As String = "(?:[\w.]+|'[^']*')"
        Dim strWork As String = Regex.Replace(strSQL,
            "'[^']*'|\b(?<k>WHERE|AND)\s+(?<p>" & strX & "\s*=\s*(?<a>\w+)\.\w+\s*\(\+\)|(?<a>\w+)\.\w+\s*\(\+\)\s*=\s*" & strX & ")",
            Function(m As Match)
                If Not m.Groups("p").Success Then Return m.Value
                Dim strA As String = m.Groups("a").Value
                Dim strP As String = m.Groups("p").Value.Replace("(+)", "")
                dicOn(strA) = If(dicOn.ContainsKey(strA), dicOn(strA) & " AND ", "") & strP
                Return If(m.Groups("k").Value.ToUpper() = "WHERE", "WHERE", "")
            End Function, RegexOptions.IgnoreCase)
        strWork = Regex.Replace(strWork, "\bWHERE\s+AND\b", "WHERE", RegexOptions.IgnoreCase)
        Dim grpFrom As Group = Regex.Match(strWork, "\bFROM\s+(.+?)\s+WHERE\b", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1)
        Dim strFrom As String = "", strJoin As String = ""
        For Each strItem As String In grpFrom.Value.Split(","c)
            strItem = strItem.Trim()
            Dim strA As String = Regex.Match(strItem, "\S+$").Value
            If dicOn.ContainsKey(strA) Then
                strJoin &= " LEFT JOIN " & strItem & " ON " & dicOn(strA)
            Else
                strFrom &= If(strFrom = "", "", " CROSS JOIN ") & strItem
            End If
        Next
        Return strWork.Substring(0, grpFrom.Index) & strFrom & strJoin & strWork.Substring(grpFrom.Index + grpFrom.Length)
    End Function
End Class

Public Class OracleDataReader
    Friend mrdrMy As MySqlDataReader

    '************************************************************
    'comment 次の行へ進む
    '************************************************************
    Public Function Read() As Boolean
        Return mrdrMy.Read()
    End Function

    '************************************************************
    'comment 列名で値を返す
    '************************************************************
    Default Public ReadOnly Property Item(ByVal strName As String) As Object
        Get
            Return mrdrMy(strName)
        End Get
    End Property

    '************************************************************
    'comment リーダーを閉じる
    '************************************************************
    Public Sub Close()
        mrdrMy.Close()
    End Sub
End Class
End Namespace
