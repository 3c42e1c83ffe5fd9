Imports PdfSharp.Pdf.IO

'============================================================
' サイズパターン出力処理 の試験 : 仕事ごとに 画面を呼出し元と同じに開いて操作する
'============================================================
Public Class SizePatternTests

    ''' <summary>
    ''' xUnit builds a new instance for each test. So every test starts from the standard company 2
    ''' rows and a freshly written settings file pointing at a new empty work folder.
    ''' </summary>
    Public Sub New()
        psbStdData()
        fncSettings()
    End Sub

    ''' <summary>
    ''' Reads the first cell of every grid row as the pattern code, in display order. The assertions
    ''' therefore check both the sort order and which rows were filtered out.
    ''' </summary>
    Private Shared Function fncCDs(ByVal frm As Form) As Integer()
        Return fncGrid(frm).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>
    ''' The cell text is trimmed, so a value made only of spaces compares as an empty string.
    ''' </summary>
    Private Shared Function fncCell(ByVal frm As Form, ByVal intRow As Integer, ByVal strCol As String) As String
        Return CStr(fncGrid(frm).Rows(intRow).Cells(strCol).Value).Trim()
    End Function

    ' 開いたプレビュー画面の全頁の文字を受け取り ツールバーのボタンを押す
    Private Shared Function fncViewer(ByVal lstText As List(Of String), ByVal strButton As String) As Func(Of Form, Boolean)
        ' The step declines any form that is not a report preview, or whose document has no pages
        ' yet. psbModal keeps offering forms on later ticks until rendering has produced at least
        ' one page.
        Return Function(frm)
                   Dim frmRpt As mFrmRptPrint = TryCast(frm, mFrmRptPrint)
                   If frmRpt Is Nothing OrElse frmRpt.Report.Document.Pages.Count = 0 Then Return False
                   ' Collects the text of every item on every page, so tests can check content
                   ' without knowing the page layout.
                   lstText.AddRange(frmRpt.Report.Document.Pages.SelectMany(Function(p) p.Items).Select(Function(i) i.Text))
                   Dim vew = fncCtl(Of GrapeCity.ActiveReports.Viewer.Win.Viewer)(frmRpt, "Viewer1")
                   Dim itm As ToolStripItem = vew.Toolbar.ToolStrip.Items.Cast(Of ToolStripItem).First(Function(t) t.Text = strButton)
                   ' Clicked through BeginInvoke so the timer tick that ran this step returns
                   ' first. A click such as F9 印刷 opens a modal print dialog, which the next step
                   ' must be free to answer.
                   frm.BeginInvoke(New Action(AddressOf itm.PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Polls every 200 ms for up to 30 seconds, then asserts the exact count, so both a missing job
    ''' and an extra job fail.
    ''' </summary>
    Private Shared Sub psbWaitPrinted(ByVal intCount As Integer)
        Dim dtmEnd As Date = Now.AddSeconds(30)
        Do While fncPrinted() < intCount AndAlso Now < dtmEnd
            psbWait(200)
        Loop
        Assert.Equal(intCount, fncPrinted())
    End Sub

    <Fact>
    Public Sub Start_ListsPatternsOfCompanyWithSizeNames()
        Dim frm = fncOpen()
        Assert.Equal("サイズパターン出力処理", fncCtl(Of Label)(frm, "lblTITLE").Text)
        Assert.True(fncGrid(frm).Visible)
        ' Codes come from the MAIN values 701, 702, 703 and 712 set by psbStdData. Code 12 is
        ' expected after 3, so the order is numeric, not textual.
        Assert.Equal({1, 2, 3, 12}, fncCDs(frm))
        ' Row 0 is pattern 1, whose settings 1 to 3 refer to sizes 1, 2 and 3 and are shown as
        ' their size names.
        Assert.Equal({"紳士", "S", "M", "L"}, {fncCell(frm, 0, "NM"), fncCell(frm, 0, "NM1"), fncCell(frm, 0, "NM2"), fncCell(frm, 0, "NM3")})
        ' サイズ 9 は無い : 外部結合で行は残り 空白
        Assert.Equal({"婦人", "XL", ""}, {fncCell(frm, 1, "NM"), fncCell(frm, 1, "NM1"), fncCell(frm, 1, "NM2")})
        Dim pnl = fncCtl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP")
        Assert.Equal("F5" & vbCrLf & "表示", pnl.Controls("btnF5").Text)
        Assert.True(pnl.Controls("btnF3").Enabled)
        ' fncOpen uses mode 1 by default, and F12 is expected disabled there. The select test
        ' opens mode 0 and uses F12 to choose a row.
        Assert.False(pnl.Controls("btnF12").Enabled)
        ' F1 closes the screen; the exit test checks that it is disposed.
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub Search_ByCodeOrName_FrontOrPartial_WithinRange()
        Dim frm = fncOpen()
        Dim txtSearch = fncCtl(Of TextBox)(frm, "NnsTxtSearch")
        Dim lstMsg As New List(Of String)
        ' Chooses the search field and match type by radio button name, types the text and presses
        ' F11 to search.
        Dim subSearch = Sub(strMode As String, strMatch As String, strText As String)
                            fncCtl(Of RadioButton)(frm, strMode).Checked = True
                            fncCtl(Of RadioButton)(frm, strMatch).Checked = True
                            txtSearch.Text = strText
                            psbKey(frm, 11)
                        End Sub
        subSearch("rdbCd", "rdbFront", "1")
        ' A front match on code 1 gives 1 and 12, and a partial match on 2 gives 2 and 12. By
        ' name, only キッズ starts with キ and only 婦人 contains 人.
        Assert.Equal({1, 12}, fncCDs(frm))
        subSearch("rdbCd", "rdbPart", "2")
        Assert.Equal({2, 12}, fncCDs(frm))
        subSearch("rdbNm", "rdbFront", "キ")
        Assert.Equal({12}, fncCDs(frm))
        subSearch("rdbNm", "rdbPart", "人")
        Assert.Equal({2}, fncCDs(frm))
        fncCtl(Of TextBox)(frm, "txtCond3_From").Text = "2"
        fncCtl(Of TextBox)(frm, "txtCond3_To").Text = "3"
        ' With the code range 2 to 3 and no search text, only patterns 2 and 3 remain: 1 is below
        ' the range and 12 is above it.
        subSearch("rdbCd", "rdbFront", "")
        Assert.Equal({2, 3}, fncCDs(frm))
        ' rdbFront is still checked from the previous search. Code 1 lies outside 2 to 3, so
        ' nothing is found and a message box opens, which fncMsg reads and dismisses.
        fncCtl(Of RadioButton)(frm, "rdbCd").Checked = True
        txtSearch.Text = "1"
        psbKey(frm, 11, fncSteps(fncMsg(lstMsg)))
        Assert.Equal({"対象データは見つかりませんでした"}, lstMsg)
        ' 空のコード範囲は 0 と読む
        fncCtl(Of TextBox)(frm, "txtCond3_From").Text = ""
        ' From now reads as 0 while To is still 3, so 1, 2 and 3 qualify and 12 does not.
        subSearch("rdbCd", "rdbFront", "")
        Assert.Equal({1, 2, 3}, fncCDs(frm))
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub Cancel_ClearsConditionsAndHidesList()
        Dim frm = fncOpen()
        fncCtl(Of TextBox)(frm, "NnsTxtSearch").Text = "1"
        fncCtl(Of TextBox)(frm, "txtCond3_To").Text = "5"
        ' F3 is expected to clear the search text, reset the upper code bound to 99 and hide the
        ' list.
        psbKey(frm, 3)
        Assert.False(fncGrid(frm).Visible)
        Assert.Equal("", fncCtl(Of TextBox)(frm, "NnsTxtSearch").Text)
        Assert.Equal("99", fncCtl(Of TextBox)(frm, "txtCond3_To").Text)
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub Preview_ShowsReport_PrintsAfterDialog_AndCloses()
        Dim frm = fncOpen()
        Dim lstText As New List(Of String)
        Dim intPrinted As Integer = fncPrinted()
        ' Two steps run in order. First the preview's text is collected and F9 印刷 is clicked, then
        ' the print dialog this opens is confirmed with OK.
        psbKey(frm, 5, fncSteps(fncViewer(lstText, "F9 印刷"), fncPrintDialog("OK")))
        Assert.Contains("紳士", lstText)
        Assert.Contains("キッズ", lstText)
        Assert.Contains("L", lstText)
        ' The integer system date is laid out by the mask 0000/00/00, so 12345678 would appear as
        ' 1234/56/78. The serial is padded to eight digits, so 42 becomes 00000042.
        Assert.Contains(Format(gobjCommDB.mintSYSDATE, "0000/00/00"), lstText)
        Assert.Contains(Format(gobjCommDB.mintPrintSEQ_999, "00000000"), lstText)
        ' The count was taken before F5, so only the job sent by this test is awaited.
        psbWaitPrinted(intPrinted + 1)
        Assert.Contains("サイズパターンプレビュー ,文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000"), fncLog())
        ' The preview opened again and left through F1 終了 must be closed, leaving only the main
        ' screen in Application.OpenForms.
        psbKey(frm, 5, fncSteps(fncViewer(New List(Of String), "F1 終了")))
        Assert.Equal(1, Application.OpenForms.Count)
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub DirectPrint_ToConfiguredPrinter_OrThroughDialog()
        ' With a configured printer, F6 prints without a dialog. fncSettings also moves gstrWork
        ' to a new folder, so the log read below belongs to this test alone.
        fncSettings("PDF")
        Dim frm = fncOpen()
        Dim intPrinted As Integer = fncPrinted()
        psbKey(frm, 6)
        psbWaitPrinted(intPrinted + 1)
        Assert.Contains("サイズパターン即印字 ,文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000"), fncLog())
        psbKey(frm, 1)
        ' With NON, F6 shows the print dialog. Cancelling it must send nothing, which is checked
        ' by the unchanged count after a two-second wait.
        fncSettings("NON")
        frm = fncOpen()
        psbKey(frm, 6, fncSteps(fncPrintDialog("Cancel")))
        psbWait(2000)
        Assert.Equal(intPrinted + 1, fncPrinted())
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub Pdf_WritesReportToChosenFile_CancelWritesNothing()
        Dim frm = fncOpen()
        Dim lstName As New List(Of String)
        Dim lstMsg As New List(Of String)
        ' F7 opens the save dialog, and fncSave records the proposed file name and saves to
        ' out.pdf in the work folder.
        psbKey(frm, 7, fncSteps(fncSave(lstName, "out.pdf")))
        Assert.Equal({"ｻｲｽﾞﾊﾟﾀｰﾝ(SizePattern).PDF"}, lstName)
        Assert.Equal(1, PdfReader.Open(Path.Combine(gstrWork, "out.pdf"), PdfDocumentOpenMode.Import).PageCount)
        Assert.Contains("サイズパターンＰＤＦ ,文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000"), fncLog())
        ' Cancelling the save dialog shows a message box and writes no second PDF, so the folder
        ' still holds only out.pdf.
        psbKey(frm, 7, fncSteps(fncSave(lstName, Nothing), fncMsg(lstMsg)))
        Assert.Equal({"ＰＤＦ書込み　キャンセル　されました。 "}, lstMsg)
        Assert.Single(Directory.GetFiles(gstrWork, "*.pdf"))
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub Csv_WritesList_RemembersFolder_AndRefusesCancelOrOtherType()
        Dim frm = fncOpen()
        Dim lstName As New List(Of String)
        Dim lstMsg As New List(Of String)
        psbKey(frm, 8, fncSteps(fncSave(lstName, "out.csv")))
        Assert.Equal({"ｻｲｽﾞﾊﾟﾀｰﾝ(SizePattern).csv"}, lstName)
        ' Empty entries are kept when splitting on CRLF, so the final empty string in the expected
        ' array means the file ends with a line break.
        Dim strLines = File.ReadAllText(Path.Combine(gstrWork, "out.csv"), Text.Encoding.GetEncoding(932)).Split({vbCrLf}, StringSplitOptions.None)
        ' Pattern 2's second setting refers to size 9, which has no name. The CSV writes it as a
        ' single space, while the grid check trims it to an empty string.
        Assert.Equal({"サイズパターン(SizePattern)", "", " パターンコード,名称,設定１,設定２,設定３,設定４,設定５,設定６,設定７,設定８,設定９,設定１０,",
                      "1,紳士,S,M,L,,,,,,,,", "2,婦人,XL, ,,,,,,,,,", "3,大型,L,,,,,,,,,,", "12,キッズ,S,,,,,,,,,,", ""}, strLines)
        Assert.Equal("ＣＳＶ書出し終了しました。", fncCtl(Of Label)(frm, "lblMsg").Text)
        Assert.Contains("サイズパターン出力 ", fncLog())
        ' Cancel and a non-CSV name each show one message and write no file, so only out.csv
        ' matches out.*.
        psbKey(frm, 8, fncSteps(fncSave(lstName, Nothing), fncMsg(lstMsg)))
        psbKey(frm, 8, fncSteps(fncSave(lstName, "out.txt"), fncMsg(lstMsg)))
        Assert.Equal({"ＣＳＶ書込み　キャンセル　されました。 ", "ＣＳＶ書込み　ＣＳＶではありません。 "}, lstMsg)
        Assert.Single(Directory.GetFiles(gstrWork, "out.*"))
        psbKey(frm, 1)
        ' The last CSV folder is expected in the settings file once F1 has closed the screen.
        Assert.Contains("<XmlCSV_WRITE_PATHLast>" & gstrWork & "</XmlCSV_WRITE_PATHLast>", File.ReadAllText(fncXmlPath()))
    End Sub

    <Fact>
    Public Sub Select_GivesCodeAndNameToCaller_AndCloses()
        Dim cnnCaller As New Oracle.DataAccess.Client.OracleConnection
        cnnCaller.ConnectionString = gobjCommDB.Xml初期設定.Xmlオラクル
        cnnCaller.Open()
        ' F12 : 先頭行 / 呼出し元の接続と条件
        Dim frm As New mFrmSizePattern_Out With {.mintInMode = 0, .mcnnMate = cnnCaller, .mintInMaster = 1361,
            .mblnInCond1_Flag = True, .mstrInCond1_Name = "部門", .mlngInCond1_From = 1, .mlngInCond1_To = 5}
        ' Reset the same way fncOpen does before every open.
        gdtbSizePattern = Nothing
        ' psbModal with no steps is used for its closing wait, which lets Load and Shown finish.
        psbModal(Sub() frm.Show(), Nothing)
        Assert.Equal("サイズパターン検索（ 一覧表示 ）", fncCtl(Of Label)(frm, "lblTITLE").Text)
        Assert.Equal("部門", fncCtl(Of Label)(frm, "lblCond1").Text)
        ' F12 hands the current row, here the first, back as code and name and disposes the form.
        ' The caller's connection must stay open afterwards.
        psbKey(frm, 12)
        Assert.Equal({1L, "紳士"}, {frm.mlngOutCD, CObj(frm.mstrOutNM)})
        Assert.True(frm.IsDisposed)
        Assert.Equal(ConnectionState.Open, cnnCaller.State)
        cnnCaller.Close()
        ' ダブルクリック / Enter / コードのクリック
        For Each objEvent In {Tuple.Create("OnCellDoubleClick", CObj(New DataGridViewCellEventArgs(1, 1))),
                              Tuple.Create("OnKeyDown", CObj(New KeyEventArgs(Keys.Enter))),
                              Tuple.Create("OnCellContentClick", CObj(New DataGridViewCellEventArgs(0, 1)))}
            frm = fncOpen(intMode:=0)
            Dim dgv = fncGrid(frm)
            dgv.CurrentCell = dgv.Rows(1).Cells(0)
            ' These DataGridView handlers are protected, so they are reached by reflection, and
            ' the argument type selects the overload. With the current cell on row 1, each handler
            ' must return pattern 2, 婦人.
            GetType(DataGridView).GetMethod(objEvent.Item1, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
                                            Nothing, {objEvent.Item2.GetType()}, Nothing).Invoke(dgv, {objEvent.Item2})
            ' Pumps messages so the form can finish handling the event and close before its
            ' outputs are read.
            psbWait()
            Assert.Equal({2L, "婦人"}, {frm.mlngOutCD, CObj(frm.mstrOutNM)})
            Assert.True(frm.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub Has15Item_CarriesSettings11To15_InGridCsvAndReport()
        ' With Has15Item the grid gains settings 11 to 15. Row 2 is pattern 3, whose setting 11
        ' refers to size 4, XL.
        Dim frm = fncOpen(blnHas15:=True)
        Assert.True(fncGrid(frm).Columns("NM15").Visible)
        Assert.Equal("XL", fncCell(frm, 2, "NM11"))
        Dim lstName As New List(Of String)
        psbKey(frm, 8, fncSteps(fncSave(lstName, "out15.csv")))
        ' The file holds the title, a blank line, the header and then patterns 1, 2 and 3, so
        ' index 2 is the header and index 5 is pattern 3. In that row XL is the field after code,
        ' name and settings 1 to 10.
        Dim strLines = File.ReadAllLines(Path.Combine(gstrWork, "out15.csv"), Text.Encoding.GetEncoding(932))
        Assert.EndsWith(",設定１０,設定１１,設定１２,設定１３,設定１４,設定１５,", strLines(2))
        Assert.Equal("3,大型,L,,,,,,,,,,XL,,,,,", strLines(5))
        Dim lstText As New List(Of String)
        ' The preview is only read and closed with F1 終了, so nothing is printed.
        psbKey(frm, 5, fncSteps(fncViewer(lstText, "F1 終了")))
        Assert.Contains("設定１５", lstText)
        Assert.Contains("XL", lstText)
        psbKey(frm, 1)
    End Sub

    <Fact>
    Public Sub Exit_SavesStaffAndCsvFolder_AndClosesOwnConnection()
        Dim frm = fncOpen()
        ' These globals are set directly to check that F1 writes them to the settings file. The
        ' staff code is padded to five digits, so 123 becomes 00123.
        glngIni担当者 = 123
        gintIni担当Level = 4
        gstrIniCSV_WRITE_PATHLast = gstrWork
        psbKey(frm, 1)
        Assert.True(frm.IsDisposed)
        Dim strXml As String = File.ReadAllText(fncXmlPath())
        Assert.Contains("<Xml担当者>00123</Xml担当者>", strXml)
        Assert.Contains("<Xml担当Level>4</Xml担当Level>", strXml)
        Assert.Contains("<XmlCSV_WRITE_PATHLast>" & gstrWork & "</XmlCSV_WRITE_PATHLast>", strXml)
        ' No caller connection was given here, so F1 must leave gobjCommDB.mcnnMate closed. The
        ' select test checks the opposite for a connection passed in by the caller.
        Assert.Equal(ConnectionState.Closed, gobjCommDB.mcnnMate.State)
    End Sub

End Class
