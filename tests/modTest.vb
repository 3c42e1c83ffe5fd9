Imports System.Xml.Serialization
Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'============================================================
' 試験の共通処理 : 初期設定・試験データ・画面の操作・モーダル画面への応答
'============================================================
Public Module modTest

    ''' <summary>
    ''' Test rows are written and deleted only under this company code. fncSettings writes the same
    ''' code into the settings file.
    ''' </summary>
    Public Const gintTEST会社 As Integer = 2
    ''' <summary>
    ''' Work folder of the current test. Every fncSettings call replaces it with a new empty temp
    ''' folder that receives the log, CSV and PDF output.
    ''' </summary>
    Public gstrWork As String

    '************************************************************
    'comment 初期設定.xml (会社 2, 出力先は試験フォルダ) と 試験データを用意する
    '************************************************************
    Public Function fncSettings(Optional ByVal strPrinter As String = "NON") As GXml初期設定
        Dim xmsXml As New XmlSerializer(GetType(GXml初期設定))
        Dim objXml As GXml初期設定
        ' The template settings file is found in src, four folders above the test binaries, so the
        ' tests depend on the usual build output layout.
        Using strm As New FileStream(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "初期設定.xml"), FileMode.Open)
            objXml = CType(xmsXml.Deserialize(strm), GXml初期設定)
        End Using
        gstrWork = Path.Combine(Path.GetTempPath(), "sizepattern-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(gstrWork)
        ' Only company, output folders and printer are overridden; all other settings are kept
        ' from the template.
        objXml.Xml会社 = CStr(gintTEST会社)
        objXml.XmlLOG_PATH = gstrWork
        objXml.XmlCSV_WRITE_PATH = gstrWork
        objXml.XmlPDF_PATH = gstrWork
        objXml.Xmlプリンター = strPrinter
        ' Written to fncXmlPath, the file the exit and CSV tests read back. FileMode.Create
        ' replaces any copy left by an earlier test.
        Using strm As New FileStream(fncXmlPath(), FileMode.Create)
            xmsXml.Serialize(strm, objXml)
        End Using
        Return objXml
    End Function

    Public Function fncXmlPath() As String
        Return Path.Combine(Application.StartupPath, "初期設定.xml")
    End Function

    '************************************************************
    'comment 会社 2 の SNAME を 行(MAIN, SUB, VALUE1, NM) で置き換える
    '************************************************************
    Public Sub psbData(ByVal ParamArray objRows()() As Object)
        ' Connects with MySqlConnector directly rather than through the Oracle stub.
        Using cnn As New MySqlConnection("Server=127.0.0.1;Port=3306;User ID=sizepattern;Password=sizepattern;Database=SIZEPATTERN")
            cnn.Open()
            ' Deleting first makes each call replace company 2's rows entirely, while rows of
            ' other companies are untouched.
            Dim cmd As New MySqlCommand("DELETE FROM SNAME WHERE KAISYA = @K", cnn)
            cmd.Parameters.AddWithValue("@K", gintTEST会社)
            cmd.ExecuteNonQuery()
            ' Each row gives MAIN, SUB, VALUE1 and NM in that order; a row with fewer than four
            ' elements throws.
            For Each objRow In objRows
                cmd = New MySqlCommand("INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1, NM) VALUES (@K, @M, @S, @V, @N)", cnn)
                cmd.Parameters.AddWithValue("@K", gintTEST会社)
                cmd.Parameters.AddWithValue("@M", objRow(0))
                cmd.Parameters.AddWithValue("@S", objRow(1))
                cmd.Parameters.AddWithValue("@V", objRow(2))
                cmd.Parameters.AddWithValue("@N", objRow(3))
                cmd.ExecuteNonQuery()
            Next
        End Using
    End Sub

    '************************************************************
    'comment 標準の試験データ : サイズ S M L XL, パターン 1 紳士 / 2 婦人 (9 はサイズなし) / 12 キッズ / 3 大型 (設定１１)
    '************************************************************
    Public Sub psbStdData()
        ' MAIN 6 rows name the sizes by SUB. A pattern uses MAIN 700 plus its code, with SUB 0
        ' holding its name and SUB n holding size number VALUE1 for setting n. So {702, 2, 9}
        ' gives pattern 2 a second setting of size 9, which has no size row.
        psbData({6, 1, Nothing, "S"}, {6, 2, Nothing, "M"}, {6, 3, Nothing, "L"}, {6, 4, Nothing, "XL"},
                {701, 0, Nothing, "紳士"}, {701, 1, 1, Nothing}, {701, 2, 2, Nothing}, {701, 3, 3, Nothing},
                {702, 0, Nothing, "婦人"}, {702, 1, 4, Nothing}, {702, 2, 9, Nothing},
                {703, 0, Nothing, "大型"}, {703, 1, 3, Nothing}, {703, 11, 4, Nothing},
                {712, 0, Nothing, "キッズ"}, {712, 1, 1, Nothing})
    End Sub

    '************************************************************
    'comment 呼出し元と同じに画面を開く (Load と Shown まで)
    '************************************************************
    Public Function fncOpen(Optional ByVal blnHas15 As Boolean = False, Optional ByVal intMode As Integer = 1,
                            Optional ByVal steps As List(Of Func(Of Form, Boolean)) = Nothing) As mFrmSizePattern_Out
        gdtbSizePattern = Nothing
        Dim frm As New mFrmSizePattern_Out
        frm.Has15Item = blnHas15
        frm.mintInMode = intMode
        ' Show returns at once. Running it inside psbModal lets the closing wait pump messages
        ' until Load and Shown have run, and lets steps answer any modal form opened meanwhile.
        psbModal(Sub() frm.Show(), steps)
        Return frm
    End Function

    Public Sub psbWait(Optional ByVal intMs As Integer = 300)
        ' Pumps the message loop instead of sleeping outright, so timers, BeginInvoke calls and
        ' form events keep running on the test thread.
        Dim dtmEnd As Date = Now.AddMilliseconds(intMs)
        Do While Now < dtmEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function fncCtl(Of T As Control)(ByVal frm As Control, ByVal strName As String) As T
        ' Searches all nested controls and takes the first match. A name matching nothing throws
        ' IndexOutOfRangeException, and a control of another type fails the cast.
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function

    Public Function fncGrid(ByVal frm As Form) As DataGridView
        Return fncCtl(Of DataGridView)(frm, "dgvBody")
    End Function

    '************************************************************
    'comment F キー (パネルのボタンと同じ経路) を押す
    '************************************************************
    Public Sub psbKey(ByVal frm As Form, ByVal intKey As Integer, Optional ByVal steps As List(Of Func(Of Form, Boolean)) = Nothing)
        ' Going through cntFkey_Down_Chk means a key whose function flag is off raises nothing,
        ' just as for a panel button click.
        psbModal(Sub() fncCtl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP").cntFkey_Down_Chk(intKey), steps)
    End Sub

    '************************************************************
    'comment 操作中に開くモーダル画面に順に応える (タイマーはモーダルの中でも動く)
    '************************************************************
    Public Sub psbModal(ByVal subAction As Action, ByVal steps As List(Of Func(Of Form, Boolean)))
        ' A Windows Forms timer ticks on the UI thread and keeps ticking inside modal loops such
        ' as ShowDialog and MessageBox. This lets steps answer dialogs while subAction is blocked.
        Dim tmr As New Timer With {.Interval = 100}
        ' One 30-second deadline covers both waiting for the steps and forcing modal forms closed.
        Dim dtmEnd As Date = Now.AddSeconds(30)
        If steps Is Nothing Then steps = New List(Of Func(Of Form, Boolean))
        AddHandler tmr.Tick, Sub()
                                 For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     ' Steps are tried in order against a snapshot of the open
                                     ' forms. A step returning True is removed and the tick ends,
                                     ' so at most one step advances per 100 ms tick.
                                     If steps.Count > 0 AndAlso steps(0)(frmOpen) Then steps.RemoveAt(0) : Exit For
                                     ' After the deadline any modal form is closed, so a dialog
                                     ' that no step recognises cannot hang the run.
                                     If Now > dtmEnd AndAlso frmOpen.Modal Then frmOpen.Close()
                                 Next
                             End Sub
        tmr.Start()
        ' May block until the modal forms it opens are closed; the timer answers them meanwhile.
        subAction()
        ' Keeps pumping after subAction returns, for dialogs opened later through queued calls.
        Do While steps.Count > 0 AndAlso Now < dtmEnd
            psbWait(50)
        Loop
        tmr.Stop()
        ' A final pump lets clicks queued by the last step run. Any step still unused then fails
        ' the test.
        psbWait()
        Assert.Empty(steps)
    End Sub

    Public Function fncSteps(ByVal ParamArray steps() As Func(Of Form, Boolean)) As List(Of Func(Of Form, Boolean))
        ' A new mutable list, because psbModal removes steps as they are used.
        Return steps.ToList()
    End Function

    '************************************************************
    'comment メッセージボックスの文を受け取り ボタンを押す
    '************************************************************
    Public Function fncMsg(ByVal lstMsg As List(Of String), Optional ByVal strButton As String = "OK") As Func(Of Form, Boolean)
        Return Function(frm)
                   ' A message box is recognised by a type name ending in MessageBoxForm, and its
                   ' text is read from a private field msgbox_text. Any other form is declined, so
                   ' the step waits.
                   If Not frm.GetType().Name.EndsWith("MessageBoxForm") Then Return False
                   lstMsg.Add(CStr(frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                   Return fncPress(frm, strButton)
               End Function
    End Function

    '************************************************************
    'comment 保存ダイアログ : 提示されたファイル名を受け取り 名前を入れて保存 (Nothing は取消)
    '************************************************************
    Public Function fncSave(ByVal lstName As List(Of String), ByVal strFile As String) As Func(Of Form, Boolean)
        Return Function(frm)
                   ' The save dialog is recognised by its title, and its name box by holding the
                   ' proposed name from gobjCommDB; that proposed name is what lstName records.
                   If frm.Text <> gobjCommDB.mstrCSV_Write_Title Then Return False
                   Dim cboName As ComboBox = fncAll(frm).OfType(Of ComboBox).First(Function(c) c.Text = gobjCommDB.mstrCSV_Write_Name)
                   lstName.Add(cboName.Text)
                   If strFile Is Nothing Then Return fncPress(frm, "Cancel")
                   ' A full path is typed, so the file lands in the work folder whichever folder
                   ' the dialog opened in.
                   cboName.Text = Path.Combine(gstrWork, strFile)
                   Return fncPress(frm, "Save")
               End Function
    End Function

    '************************************************************
    'comment 印刷ダイアログ に応える
    '************************************************************
    Public Function fncPrintDialog(ByVal strButton As String) As Func(Of Form, Boolean)
        ' Only a form titled Print is accepted, and the button text must match exactly.
        Return Function(frm) frm.Text = "Print" AndAlso fncPress(frm, strButton)
    End Function

    Public Function fncPress(ByVal frm As Form, ByVal strButton As String) As Boolean
        Dim btn As Button = fncAll(frm).OfType(Of Button).First(Function(b) b.Text = strButton)
        ' The click is queued rather than run inside the timer tick, because it may close this
        ' dialog or open another modal one.
        frm.BeginInvoke(New Action(AddressOf btn.PerformClick))
        Return True
    End Function

    Public Function fncAll(ByVal ctl As Control) As List(Of Control)
        Dim lst As New List(Of Control)
        ' Depth-first: each control is followed by all of its descendants.
        For Each ctlChild As Control In ctl.Controls
            lst.Add(ctlChild)
            lst.AddRange(fncAll(ctlChild))
        Next
        Return lst
    End Function

    '************************************************************
    'comment 試験フォルダのその日のログ
    '************************************************************
    Public Function fncLog() As String
        ' Single requires exactly one log file in the work folder, and otherwise throws. The log
        ' is read as code page 932 text.
        Dim strFile As String = Directory.GetFiles(gstrWork, "*.log").Single()
        Return File.ReadAllText(strFile, Text.Encoding.GetEncoding(932))
    End Function

    '************************************************************
    'comment cups-pdf が書いた PDF の数 (プリンターの代わり)
    '************************************************************
    Public Function fncPrinted() As Integer
        Dim strDir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' PDFs from earlier runs stay in that folder, so tests compare counts before and after
        ' rather than expecting a fixed number. A missing folder counts as 0.
        Return If(Directory.Exists(strDir), Directory.GetFiles(strDir, "*.pdf").Length, 0)
    End Function

End Module
