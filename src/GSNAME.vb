Imports Oracle.DataAccess.Client

'============================================================
' GSNAME : 名称マスタ(SNAME) のサイズパターン読込み
'============================================================
Public Class GSNAME

    ''' <summary>
    ''' Must already be an open connection when either read is called, because the query runs on it
    ''' directly.
    ''' </summary>
    Public mcnnMate As OracleConnection
    ''' <summary>
    ''' Used only to log a read error, so it must be set before any read can fail.
    ''' </summary>
    Public mobjcommDB As Gcomdb

    '************************************************************
    'comment サイズパターン (設定１-１０) を表に読み込む
    '************************************************************
    Public Function fncSQL_DataTable_EXEC_SizePattern(ByRef dtbData As DataTable, ByVal strSQL As String) As Boolean
        ' Both public entry points do the same work. Whether settings 1-10 or 1-15 get filled
        ' depends only on the NM columns dtbData has and the SUB values the query returns.
        Return fncSizePattern_Fill(dtbData, strSQL)
    End Function

    '************************************************************
    'comment サイズパターン (設定１-１５) を表に読み込む
    '************************************************************
    Public Function fncSQL_DataTable_EXEC_SizePattern15(ByRef dtbData As DataTable, ByVal strSQL As String) As Boolean
        Return fncSizePattern_Fill(dtbData, strSQL)
    End Function

    '************************************************************
    'comment MAIN・SUB 順の行を パターン１行 (CD, NM, NM1-) にまとめる
    '        SUB 0 の NM がパターン名称, SUB n の NM が 設定n
    '************************************************************
    Private Function fncSizePattern_Fill(ByVal dtbData As DataTable, ByVal strSQL As String) As Boolean

        Dim drdData As OracleDataReader = Nothing
        Dim drwData As DataRow
        Dim intCD As Integer
        Dim intSUB As Integer

        Try
            ' The table is cleared first, so after a failure it holds only the rows read before
            ' the error.
            dtbData.Clear()
            drdData = New OracleCommand(strSQL, mcnnMate).ExecuteReader()
            Do While drdData.Read()
                ' For example, CD 703 becomes pattern row 3.
                intCD = CInt(drdData("CD")) - 700
                intSUB = CInt(drdData("SUB"))
                ' Rows.Find needs dtbData to have a primary key that takes the CD value. It
                ' gathers every row of one CD into one table row, whatever order the query returns
                ' them in.
                drwData = dtbData.Rows.Find(intCD)
                If drwData Is Nothing Then
                    drwData = dtbData.NewRow()
                    drwData("CD") = intCD
                    dtbData.Rows.Add(drwData)
                End If
                ' SUB 0 fills NM and SUB 4 fills NM4. A SUB with no matching column throws, and
                ' the call returns False. A repeated CD and SUB pair overwrites the earlier name.
                drwData(If(intSUB = 0, "NM", "NM" & intSUB)) = drdData("NM")
            Loop
            Return True

        Catch ex As Exception
            mobjcommDB.psbログ出力("GSNAME,サイズパターン読込みエラー," & ex.Message)
            MsgBox("データベースの読込みでエラーが発生しました。" & vbCrLf & ex.Message)
            Return False

        Finally
            ' The reader is closed on success and on failure alike.
            If drdData IsNot Nothing Then drdData.Close()
        End Try

    End Function

End Class
