' A Windows form that lists size patterns stored in the Oracle SNAME table. It filters them by a
' code range and an optional code or name search. From the list it can preview, print, export to
' PDF or CSV, or hand one chosen row back to its caller. Load reads the XML settings and opens or
' adopts the connection. Shown sets up the function-key panel, builds the default query and runs
' fcGet_Exec, which fills the shared gdtbSizePattern table and binds it to dgvBody. Key presses
' arrive through CntFP as cntFkey_Down. Enabled keys are kept in Fkey and pushed to CntFP by
' subFkey_Function. The caller sets the mIn fields and Has15Item before showing the form, and
' reads mblnOutFlag, mlngOutCD and mstrOutNM after it closes.
Option Strict On
Option Explicit On

Imports Oracle.DataAccess.Client

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Viewer.Win

Public Class mFrmSizePattern_Out

    ' OracleConnection オブジェクト
    Public mcnnMate As New OracleConnection()
    Private mcmdMate As OracleCommand = New OracleCommand()

    ''' <summary>
    ''' 0 is selection mode, where F12 is enabled and choosing a row closes the form; any other
    ''' value only lists and leaves the form open after a choice.
    ''' </summary>
    Public mintInMode As Integer = 1 '0:選択 1:一覧
    ''' <summary>
    ''' A value of 0 when the form loads is replaced by 1361 in mfrm_load_sub; 1361 is the only
    ''' value for which subNewSQL_Set builds a query or the title and range boxes are filled.
    ''' </summary>
    Public mintInMaster As Integer '(1:マスタ 99:全表示)
    Public mintInKaisya As Integer
    ''' <summary>
    ''' Assigned to mbln有効 in subSearch_Syori; element 0 being True disables the F5, F6, F7 and F8
    ''' output keys in subChangeState.
    ''' </summary>
    Public mblnIn有効(50) As Boolean
    ''' <summary>
    ''' Condition 1 and 2 values only set the visibility, label and text of their boxes; condition 2
    ''' is shown only when condition 1 is also on.
    ''' </summary>
    Public mblnInCond1_Flag As Boolean
    Public mstrInCond1_Name As String
    Public mlngInCond1_From As Long
    Public mlngInCond1_To As Long
    Public mblnInCond2_Flag As Boolean
    Public mstrInCond2_Name As String
    Public mlngInCond2_From As Long
    Public mlngInCond2_To As Long
    Public mlngInCd As Long

    Public mbln選択 As Boolean = False
    ''' <summary>
    ''' Result flag for the caller: set True by subOutData_Set when a row is chosen, and False when
    ''' the form is closed with F1.
    ''' </summary>
    Public mblnOutFlag As Boolean
    Public mlngOutCond1 As Long
    Public mlngOutCond2 As Long
    Public mlngOutCD As Long
    Public mstrOutNM As String

    ''' <summary>
    ''' Starts all False, so the output keys stay enabled until a search copies mblnIn有効 over it;
    ''' arrays are reference types, so after that copy it refers to the caller's array itself.
    ''' </summary>
    Private mbln有効(50) As Boolean
    Private _Has15Item As Boolean

    Dim mstrCD As String
    Dim mintSearchMode As Integer
    Dim mstrSearch1 As String
    Dim mstrSearch2 As String

    Private mstrSQL As String
    Private mstrSQL_Main1 As String
    Private mstrSQL_Main2 As String
    Private mstrSQL_Where As String
    Private mstrSQL_Order As String

    Dim blnDataGrid_set As Boolean

    ''' <summary>
    ''' Of these ranges only Cond3 is filled, in subNewSQL_Set, after adding 700 to the values typed
    ''' in the code range boxes.
    ''' </summary>
    Dim mlngCond1_From As Long
    Dim mlngCond1_To As Long
    Dim mlngCond2_From As Long
    Dim mlngCond2_To As Long
    Dim mlngCond3_From As Long
    Dim mlngCond3_To As Long

    ''' <summary>
    ''' Enable flags for function keys 1 to 24, indexed by key number; subFkey_Function copies them
    ''' into CntFP, so any change here shows only after that call.
    ''' </summary>
    Dim Fkey(24) As Boolean
    ''' <summary>
    ''' Used as the leading field of the log line written after a successful CSV export.
    ''' </summary>
    Dim mstrPGMID As String = "mFrmSizePattern_Out"

    ''' <summary>
    ''' Each constant is both a function-key number and an index into Fkey and the CntFP arrays;
    ''' mfrm_KeyDown maps F1 to 1 and F12 to 12 so they line up.
    ''' </summary>
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const F印刷 As Integer = 5
    Const F即印刷 As Integer = 6
    Const FＰＤＦ As Integer = 7
    Const FＣＳＶ As Integer = 8
    Const F検索 As Integer = 11
    Const F選択 As Integer = 12

    ''' <summary>
    ''' Switches between 10 and 15 setting columns. Load reads it to show grid columns NM11–NM15 and
    ''' freeze CD and NM. It also picks the SQL SUB range, the data loader, the report class and the
    ''' CSV header, so it must be set before the form loads.
    ''' </summary>
    Property Has15Item As Boolean
        Get
            Return _Has15Item
        End Get
        Set(ByVal value As Boolean)
            _Has15Item = value
        End Set
    End Property

    Sub New()
        InitializeComponent()
        ' Defaults to 10 setting columns unless the caller sets the property after construction.
        Me.Has15Item = False
    End Sub

    Private Sub mFrmSizePattern_Out_FormClosed(ByVal sender As System.Object,
                                    ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                    Handles Me.FormClosed

        '************************************************************************************************************
        'def 
        'arg none
        'return none
        'comment 最終処理
        '************************************************************************************************************

        gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "00000")
        ' The operator number, the operator level and the last CSV folder are handed back to the
        ' XML settings object before psb共通終了, so a folder chosen during a CSV export in this
        ' session is carried forward.
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        '■共通処理終了処理()
        gobjCommDB.psb共通終了()

        ' Only a connection that Load opened itself (blnDBOpen True) is closed here; a connection
        ' supplied open by the caller is left for the caller to close.
        If blnDBOpen Then
            ' OracleConnect を Close する
            gobjCommDB.mcnnMate.Close()
        End If

    End Sub

    Private Sub mfrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        '************************************************************************************************************
        'def Sub mfrm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'arg sender：フォームロードイベント（システムから）
        'return none
        'comment フォームロード時の処理（起動処理）
        'vr 1.0.0 
        '************************************************************************************************************
        gstrVER = "Ver " & Me.ProductVersion
        ' Both the global version string and the label take the assembly's ProductVersion.
        lblVer.Text = "Ver " & Me.ProductVersion

        Me.Text = "  "
        '----------------------
        gstrAPL_PATH = Application.StartupPath  'アプリケーション初期dirを退避
        ' The startup path must reach gobjCommDB before pfc共通開始 runs.
        gobjCommDB.mstrPATH = gstrAPL_PATH

        '■共通処理開始処理()
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            ' End stops the whole process immediately, not just this form.
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            End
        End If

        'ＤＢ open の 確認
        If mcnnMate.State = ConnectionState.Closed Then
            ' mcnnMate is a new, closed connection unless the caller replaced it with an open one;
            ' when it is closed, gobjCommDB opens its own connection and blnDBOpen marks it as
            ' owned by this form.
            If gobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                End

            Else        '+++ 20041007 追加
                blnDBOpen = True
            End If

        Else            '+++ 20041007 追加
            ' A connection that the caller already opened is adopted by gobjCommDB, and blnDBOpen
            ' stays False so FormClosed will not close it.
            gobjCommDB.mcnnMate = mcnnMate
            blnDBOpen = False

        End If
        ' gobjSNAME shares the same connection and common object, and fcGet_Exec later runs its
        ' queries through it.
        gobjSNAME.mcnnMate = gobjCommDB.mcnnMate
        gobjSNAME.mobjcommDB = gobjCommDB

        ' The database system date and time are recorded as this run's start.
        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        ' XmlRead(初期設定.xml = システム初期設定)
        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        ' CInt and CLng throw an InvalidCastException if a setting is empty or not numeric, so a
        ' bad settings file stops the load here.
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
        gintIni複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
        gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
        gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
        gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
        gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
        gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)
        gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
        gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni合計検証 = CInt(gobjCommDB.Xml初期設定.Xml合計検証)
        gintIniTotalPage = CInt(gobjCommDB.Xml初期設定.XmlTotalPage)

        ' Runs after the settings are read, because the defaults it applies take the company
        ' number from gintIni会社.
        mfrm_load_sub()

    End Sub

    Private Sub mfrm_load_sub()


        '----------------------

        If mintInMaster = 0 Then
            ' No master given by the caller: the 1361 defaults are used, with the company from the
            ' XML settings and both extra conditions hidden.
            mintInMaster = 1361 'def設定()
            mintInKaisya = gintIni会社
            mblnInCond1_Flag = False
            mblnInCond2_Flag = False

        End If

        With Me
            ' KeyPreview lets mfrm_KeyDown see function keys before the focused control does.
            .KeyPreview = True
            .StartPosition = FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        End With

        With dgvBody
            .AllowUserToResizeRows = False	    'ユーザーの行ｻｲｽﾞ変更可否
            .RowHeadersVisible = False	        '行ヘッダの表示可否
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect	'行選択モード
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        End With

        '広域データテーブルのレイアウト
        subGdtbSizePattern_Set()

        ' The grid columns NM11–NM15 exist in the designer and are shown only in 15-item mode.
        NM11.Visible = Has15Item
        NM12.Visible = Has15Item
        NM13.Visible = Has15Item
        NM14.Visible = Has15Item
        NM15.Visible = Has15Item

        If Has15Item = True Then
            ' With 15 setting columns the grid can be wider than the form, so CD and NM are frozen
            ' to stay visible while scrolling sideways.
            CD.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            CD.Frozen = True
            NM.Frozen = True
        End If

        ' Condition rows 1 and 2 start hidden and are shown only by the caller's flags; condition
        ' row 3, the code range, is always shown.
        lblCond1.Visible = False
        txtCond1_From.Visible = False
        Label1.Visible = False
        txtCond1_To.Visible = False

        lblCond2.Visible = False
        txtCond2_From.Visible = False
        Label2.Visible = False
        txtCond2_To.Visible = False

        lblCond3.Visible = True
        txtCond3_From.Visible = True
        Label3.Visible = True
        txtCond3_To.Visible = True

        If mblnInCond1_Flag = True Then
            lblCond1.Visible = True
            txtCond1_From.Visible = True
            Label1.Visible = True
            txtCond1_To.Visible = True
            lblCond1.Text = mstrInCond1_Name
            ' The pattern "############0" prints the number without grouping and with at least one
            ' digit, so 0 shows as "0".
            txtCond1_From.Text = Format(mlngInCond1_From, "############0")
            txtCond1_To.Text = Format(mlngInCond1_To, "############0")


            If mblnInCond2_Flag = True Then
                lblCond2.Visible = True
                txtCond2_From.Visible = True
                Label2.Visible = True
                txtCond2_To.Visible = True
                lblCond2.Text = mstrInCond2_Name
                txtCond2_From.Text = Format(mlngInCond2_From, "############0")
                txtCond2_To.Text = Format(mlngInCond2_To, "############0")
            End If
        End If

        ' For master 1361 this text is overwritten with "1" just below; only for other masters
        ' does it keep the condition 2 start value.
        txtCond3_From.Text = Format(mlngInCond2_From, "0")

        ' Only 1361 sets the range label, its default range 1 to 99 and the title.
        Select Case mintInMaster
            Case 1361
                lblCond3.Text = "コード"
                txtCond3_From.Text = "1"
                txtCond3_To.Text = "99"

                If mintInMode = 0 Then
                    ' In selection mode the title reads as a search screen; otherwise it reads as
                    ' an output screen.
                    lblTITLE.Text = "サイズパターン検索（ 一覧表示 ）"
                Else
                    lblTITLE.Text = "サイズパターン出力処理"
                End If

        End Select

        '========================
        subChangeState(0)

    End Sub

    Private Sub mfrm_Shown(ByVal sender As Object,
                           ByVal e As EventArgs) Handles Me.Shown

        ' コントロール機能キーコントロール初期設定
        CntFP.mcntFP_Init()

        ' コントロールファンクション初期設定
        CntFP.mcntFPintF_FUNC(0) = True

        'F1 終了
        CntFP.mcntFPintF_FUNC(F終了) = True
        ' Each key gets a label, a caption and colours; mcntFPintF_FUNC decides whether it is
        ' enabled.
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        'F3 中止
        CntFP.mcntFPintF_FUNC(F中止) = False
        ' F3 starts disabled; subChangeState(1) enables it once results are shown.
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        'F5 印刷
        CntFP.mcntFPintF_FUNC(F印刷) = True
        CntFP.mcntFPstrL_NAME(F印刷) = "F5"
        ' The F5 caption reads "表示" because this key opens the report in a preview viewer.
        CntFP.mcntFPstrB_NAME(F印刷) = "表示"
        CntFP.mcntFPcolBColor(F印刷) = Color.LightGray
        CntFP.mcntFPcolFColor(F印刷) = Color.Black

        'F6 即印刷
        CntFP.mcntFPintF_FUNC(F即印刷) = True
        CntFP.mcntFPstrL_NAME(F即印刷) = "F6"
        CntFP.mcntFPstrB_NAME(F即印刷) = "即印字"
        CntFP.mcntFPcolBColor(F即印刷) = Color.LightGray
        CntFP.mcntFPcolFColor(F即印刷) = Color.Black

        'F7 PDF
        CntFP.mcntFPintF_FUNC(FＰＤＦ) = True
        CntFP.mcntFPstrL_NAME(FＰＤＦ) = "F7"
        CntFP.mcntFPstrB_NAME(FＰＤＦ) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(FＰＤＦ) = Color.LightGray
        CntFP.mcntFPcolFColor(FＰＤＦ) = Color.Black

        'F8 CSV書き出し
        CntFP.mcntFPintF_FUNC(FＣＳＶ) = True
        CntFP.mcntFPstrL_NAME(FＣＳＶ) = "F8"
        CntFP.mcntFPstrB_NAME(FＣＳＶ) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(FＣＳＶ) = Color.LightGray
        CntFP.mcntFPcolFColor(FＣＳＶ) = Color.Black

        'F11 検索
        CntFP.mcntFPintF_FUNC(F検索) = True
        CntFP.mcntFPstrL_NAME(F検索) = "F11"
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black

        'F12 選択
        CntFP.mcntFPintF_FUNC(F選択) = False
        ' F12 starts disabled; it is enabled only in selection mode (mintInMode 0) once data is
        ' shown.
        CntFP.mcntFPstrL_NAME(F選択) = "F12"
        CntFP.mcntFPstrB_NAME(F選択) = "選択"
        CntFP.mcntFPcolBColor(F選択) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F選択) = Color.DarkGreen

        ' This overwrites whatever subChangeState(0) put into Fkey during Load, so the enable
        ' states right after Shown are the ones set above.
        For ii As Integer = 1 To 24
            Fkey(ii) = CntFP.mcntFPintF_FUNC(ii)
        Next ii

        CntFP.cntsubFP_Disp(1)

        '新・SQL構文の組立
        subNewSQL_Set(mintInMaster)

        blnDataGrid_set = False

        ' The default query runs as soon as the form appears. fcGet_Exec returns True only when at
        ' least one row was loaded, so Rows(0) exists when it is selected.
        If fcGet_Exec() Then
            '===================================
            subChangeState(1)

            dgvBody.Select()
            dgvBody.Rows(0).Selected = True
        Else
            ' On no data or a failed query, focus goes to the search box so the user can narrow
            ' the search and press F11.
            NnsTxtSearch.Focus()
        End If

    End Sub

    Private Sub subFkey_Function()

        ' Re-applies the whole Fkey array to the panel; every change to Fkey must be followed by
        ' this call to take effect.
        For ii As Integer = 1 To 24
            CntFP.mcntFPintF_FUNC(ii) = Fkey(ii)
        Next ii

        CntFP.cntsubFP_Disp(1)

    End Sub

    Private Sub mfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                            Handles Me.KeyDown

        'ファンクション

        '===================================mfrm_KeyDown()
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            ' Keys.F1 is 112, so subtracting 111 turns F1 to F24 into 1 to 24, matching the F
            ' constants; for example, F11 (122) becomes 11.
            CntFP.cntFkey_Down_Chk(CInt(e.KeyCode) - 111)
        End If

    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        '===================================CntFP_cntFkey_Down()
        Dim ret As Integer

        ' gcntFP is pointed at this form's panel, so code that uses gcntFP (the cancel and CSV
        ' progress updates) draws here; the progress value is reset first.
        gcntFP = CntFP
        gcntFP.mcntFPintPbar(1) = 0
        gcntFP.cntsubFP_Disp(6)

        ' Fkey処理()

        Select Case e
            Case F終了
                ' Closing with F1 leaves mblnOutFlag False, so the caller can tell that nothing
                ' was chosen.
                mblnOutFlag = False

                ' フォームの処理終了()
                Me.Close()

            Case F中止
                subProc_Cancel()

            Case F印刷
                ' gintPrintType is read by mFrmRptPrint: it is 1 here, 2 for F6, and 3 for F7
                ' after a PDF file was chosen. The report class follows Has15Item.
                gintPrintType = 1

                Dim frmViewer As New mFrmRptPrint
                If Has15Item Then
                    frmViewer.Report = New RptSizePattern15_Out()
                Else
                    frmViewer.Report = New RptSizePattern_Out()
                End If

                frmViewer.ShowDialog()
                ' ShowDialog blocks until the viewer closes, and only then is the reference
                ' dropped.
                frmViewer = Nothing

            Case F即印刷
                gintPrintType = 2

                Dim frmViewer As New mFrmRptPrint
                If Has15Item Then
                    frmViewer.Report = New RptSizePattern15_Out()
                Else
                    frmViewer.Report = New RptSizePattern_Out()
                End If

                frmViewer.ShowDialog()
                frmViewer = Nothing

            Case FＰＤＦ
                ' F7 first asks for the PDF file through the common save dialog; the viewer opens
                ' only when that returns status 0.
                ret = fncPDFFile_Out()

                If ret = 0 Then
                    gintPrintType = 3

                    Dim frmViewer As New mFrmRptPrint
                    If Has15Item Then
                        frmViewer.Report = New RptSizePattern15_Out()
                    Else
                        frmViewer.Report = New RptSizePattern_Out()
                    End If
                    frmViewer.ShowDialog()
                    frmViewer = Nothing
                End If

            Case FＣＳＶ
                subＣＳＶ書出処理()

            Case F検索
                subSearch_Syori()

            Case F選択
                ' subOutData_Set already sets mblnOutFlag and, in selection mode, closes the form.
                subOutData_Set()   'データの設定
                mblnOutFlag = True

        End Select

    End Sub

    Private Function fncPDFFile_Out() As Integer

        ' Reuses gobjCommDB's CSV-writing fields with a PDF name and filter. The start folder is
        ' always gstrIniPDF_PATH, not a last-used folder.
        gobjCommDB.mstrCSV_Write_Title = "サイズパターンＰＤＦ書出し"
        gobjCommDB.mstrCSV_Write_Path = gstrIniPDF_PATH
        gobjCommDB.mstrCSV_Write_Name = "ｻｲｽﾞﾊﾟﾀｰﾝ(SizePattern).PDF"
        gobjCommDB.mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".PDF"

        gobjCommDB.pfcCSV_Write_Main()

        ' The status is 0 for OK, 1 when cancelled and 2 when the name lacks the .PDF extension;
        ' any other value is an error. Only 0 lets the caller continue.
        Select Case gobjCommDB.mintCSV_Write_Status
            Case 0 'OK

            Case 1
                MsgBox("ＰＤＦ書込み　キャンセル　されました。 ", MsgBoxStyle.OkOnly, "キャンセル")

            Case 2
                MsgBox("ＰＤＦ書込み　ＰＤＦではありません。 ", MsgBoxStyle.OkOnly, "キャンセル")

            Case Else
                MsgBox("ＰＤＦ書込み　エラーが検出されました。 ", MsgBoxStyle.OkOnly, "キャンセル")

        End Select

        Return gobjCommDB.mintCSV_Write_Status

    End Function

    Private Sub subNewSQL_Set(ByVal intMaster As Integer)

        '===================================subNewSQL_Set()

        '新・SQL文の組立()

        mstrSQL = ""
        ' Main2 and Where stay empty here; subSearch_Syori fills Where afterwards, so this method
        ' must run before subEdit_Selection.
        mstrSQL_Main1 = ""
        mstrSQL_Main2 = ""
        mstrSQL_Where = ""

        Select Case intMaster
            Case 1361 'def
                ' The screen shows pattern codes 1 to 99, but they are stored in SNAME.MAIN as 701
                ' to 799, so 700 is added here. The default "1" and "99" become 701 and 799. Val
                ' reads an empty box or non-digits as 0.
                mlngCond3_From = CLng(Val(txtCond3_From.Text)) + 700
                mlngCond3_To = CLng(Val(txtCond3_To.Text)) + 700
                ' SNAME is joined to itself. A gives the pattern rows, and B is outer-joined on
                ' MAIN 6 with SUB equal to A.VALUE1. NM falls back from A.NM to B's name and then
                ' to a single space, so it is never null.
                mstrSQL_Main1 = mstrSQL_Main1 & " SELECT A.MAIN           AS CD "
                mstrSQL_Main1 = mstrSQL_Main1 & "       ,A.SUB            AS SUB "
                mstrSQL_Main1 = mstrSQL_Main1 & "       ,NVL(A.VALUE1, 0) AS VALUE1 "
                mstrSQL_Main1 = mstrSQL_Main1 & "       ,NVL(A.NM , NVL(B.NM , ' ' )) AS NM "
                mstrSQL_Main1 = mstrSQL_Main1 & "   FROM SNAME A , SNAME B "
                ' The company filter uses gintIni会社 from the XML settings, not mintInKaisya.
                mstrSQL_Main1 = mstrSQL_Main1 & "  WHERE A.KAISYA = " & gintIni会社
                mstrSQL_Main1 = mstrSQL_Main1 & "    AND A.MAIN  between " & mlngCond3_From & " AND " & mlngCond3_To

                ' The query yields one row per SUB for each pattern, but gdtbSizePattern keys on
                ' CD with columns NM to NM10 (or NM15). The gobjSNAME loader that receives mstrSQL
                ' therefore has to gather these rows into columns.
                If Has15Item = True Then
                    mstrSQL_Main1 = mstrSQL_Main1 & "    AND A.SUB   between 0 and 15 "
                Else
                    mstrSQL_Main1 = mstrSQL_Main1 & "    AND A.SUB   between 0 and 10 "
                End If
                ' (+) is Oracle's outer-join marker, so A rows are kept even when no matching B
                ' row exists.
                mstrSQL_Main1 = mstrSQL_Main1 & " AND A.KAISYA = B.KAISYA(+) "
                mstrSQL_Main1 = mstrSQL_Main1 & " AND 6        = B.MAIN(+) "
                mstrSQL_Main1 = mstrSQL_Main1 & " AND A.VALUE1 = B.SUB(+) "
                mstrSQL_Order = "  ORDER BY A.MAIN, A.SUB "

                ' This full query with no search filter is the one that Shown runs.
                mstrSQL = mstrSQL_Main1 & mstrSQL_Main2 & mstrSQL_Order

        End Select

    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs) _
                                Handles cmdSearch.Click

        '===================================cmdSearch_Click()

        subSearch_Syori()

    End Sub
    ''' <summary>
    ''' Rebuilds the SQL from the current range boxes every time, so edits to the code range take
    ''' effect on the next F11 or search click.
    ''' </summary>
    Private Sub subSearch_Syori()

        '----------------------------
        '検索処理

        mbln有効 = mblnIn有効

        ' Both are cleared because subNewSQL_Set and subEdit_Selection append to them.
        mstrSQL = ""
        mstrSQL_Where = ""

        '新・SQL文の組立()
        subNewSQL_Set(mintInMaster)

        'SQL文の組立
        If NnsTxtSearch.Text.Length = 0 Then
            ' An empty search box gives the same query as the default one, covering only the code
            ' range.
            mstrSQL = mstrSQL_Main1 & mstrSQL_Main2 & mstrSQL_Order
        Else
            ' With search text, the LIKE condition from subEdit_Selection is placed after the
            ' WHERE part of Main1 and before ORDER BY.
            subEdit_Selection()
            mstrSQL = mstrSQL_Main1 & " " & mstrSQL_Where & mstrSQL_Main2 & mstrSQL_Order
        End If

        '------------------
        If fcGet_Exec() Then
            '===================================
            subChangeState(1)

            ' On failure, fcGet_Exec has already shown its message and adjusted Fkey, so nothing
            ' more is done here.
            dgvBody.Select()
            dgvBody.Rows(0).Selected = True
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs)

        '===================================cmdExit_Click()
        mblnOutFlag = False

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs)

        '===================================cmdCancel_Click()
        subProc_Cancel()

    End Sub

    Private Sub NnsTxtSearch_Validated(ByVal sender As Object, ByVal e As EventArgs) _
                                        Handles NnsTxtSearch.Validated

        '===================================NnsTxtSearch_Validated()

        If 0 < Trim(NnsTxtSearch.Text).Length Then
            ' In numeric mode, zero or a negative value is cleared, so the search runs unfiltered
            ' instead of matching code 0.
            If NnsTxtSearch.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値Only Then
                If 0 >= CInt(RTrim(NnsTxtSearch.Text)) Then
                    NnsTxtSearch.Text = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, and each run clears the search text.
    ''' </summary>
    Private Sub rdbCd_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
                                        Handles rdbCd.CheckedChanged

        '===================================rdbCd_CheckedChanged()

        pnlCd_Kana_Ctrl()
        NnsTxtSearch.Focus()

    End Sub
    Private Sub rdbNm_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
                                        Handles rdbNm.CheckedChanged

        '===================================rdbNm_CheckedChanged()

        pnlCd_Kana_Ctrl()
        NnsTxtSearch.Focus()

    End Sub

    Private Sub pnlCd_Kana_Ctrl()

        ' Code search defaults to partial match with the IME off and digits only; name search
        ' defaults to prefix match with the Hiragana IME.
        If rdbCd.Checked = True Then

            rdbFront.Checked = False
            rdbPart.Visible = True
            rdbPart.Checked = True

            NnsTxtSearch.Text = ""
            NnsTxtSearch.ImeMode = System.Windows.Forms.ImeMode.Disable
            NnsTxtSearch.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数値Only

            ' Only masters 3, 5 and 6 (and 14 for names) change MaxLength and mintSearchMode here;
            ' for 1361 they keep their values, and subEdit_Selection sets mintSearchMode again
            ' anyway.
            Select Case mintInMaster
                Case 3, 5, 6
                    NnsTxtSearch.MaxLength = 4
                    mintSearchMode = 0

                Case 4

            End Select

        Else
            rdbFront.Checked = True
            rdbPart.Checked = False
            rdbPart.Visible = True

            NnsTxtSearch.Text = ""
            NnsTxtSearch.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            NnsTxtSearch.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全半角Only

            Select Case mintInMaster
                Case 3, 5, 6, 14
                    NnsTxtSearch.NnsFormat = ""
                    NnsTxtSearch.MaxLength = 20
                    NnsTxtSearch.NnsMaxByte = 20
                    mintSearchMode = 0

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Mode 0 hides the grid and resets the search panel; any other mode shows the grid and enables
    ''' F3, plus F12 in selection mode.
    ''' </summary>
    Private Sub subChangeState(ByVal mode As Integer)

        '===================================subChangeState()

        If mode = 0 Then
            dgvBody.Visible = False
            Fkey(F中止) = False
            Fkey(F選択) = False
            rdbCd.Checked = True
            ' Set after rdbCd so it wins over the partial-match default that pnlCd_Kana_Ctrl
            ' applies when rdbCd's change event runs.
            rdbFront.Checked = True
            NnsTxtSearch.Text = ""
            NnsTxtSearch.Focus()

        Else
            dgvBody.Visible = True
            Fkey(F中止) = True

            If mintInMode = 0 Then
                Fkey(F選択) = True
            End If

        End If

        ' The output keys depend only on mbln有効(0); it stays False until a search copies in the
        ' caller's array.
        If mbln有効(0) = False Then
            Fkey(F印刷) = True
            Fkey(F即印刷) = True
            Fkey(FＰＤＦ) = True
            Fkey(FＣＳＶ) = True
        Else
            Fkey(F印刷) = False
            Fkey(F即印刷) = False
            Fkey(FＰＤＦ) = False
            Fkey(FＣＳＶ) = False
        End If

        subFkey_Function()

    End Sub

    Private Sub subProc_Cancel()

        '===================================subProc_Cancel()
        dgvBody.Visible = False
        ' Returns the screen to its starting ranges (code 1 to 99). The grid is hidden, but
        ' gdtbSizePattern keeps its rows, and only F12 is turned off.
        NnsTxtSearch.Text = ""
        Fkey(F選択) = False

        ' The hidden condition 1 and 2 boxes are reset to 0 and 999999999999 as well.
        txtCond1_From.Text = "0"
        txtCond1_To.Text = "999999999999"
        txtCond2_From.Text = "0"
        txtCond2_To.Text = "999999999999"
        txtCond3_From.Text = "1"
        txtCond3_To.Text = "99"

        NnsTxtSearch.Focus()
        subFkey_Function()

        CntFP.mcntFPintPbar(0) = 0
        gcntFP.cntsubFP_Disp(6)
        gcntFP.mcntFPstrMsg = ""

        CntFP.cntsubFP_Disp(5)

    End Sub

    Private Sub subEdit_Selection()

        '-------------------
        ' SELECT条件の為の
        ' 文字列を編集する
        '-------------------

        '===================================subEdit_Selection()

        mintSearchMode = 0

        mstrSearch1 = ""
        mstrSearch2 = ""

        ' The search text goes to mstrSearch1 for code search or to mstrSearch2 for name search;
        ' the other one stays empty.
        If rdbCd.Checked = True Then
            mintSearchMode = 1
            mstrSearch1 = Trim(NnsTxtSearch.Text)
        Else
            mintSearchMode = 2
            mstrSearch2 = Trim(NnsTxtSearch.Text)      '-- トリム()
        End If

        ' Prefix match appends %, and partial match wraps the text in %. For example, a code
        ' search for "5" as a partial match gives '%5%', which matches MAIN 705, 715 and 750,
        ' because MAIN minus 700 is compared as text. A name "AB" as a prefix match gives 'AB%'.
        If rdbFront.Checked = True Then
            mstrSearch1 = mstrSearch1 & "%"
            mstrSearch2 = mstrSearch2 & "%"
        Else
            mstrSearch1 = "%" & mstrSearch1 & "%"
            ' Quotes in the text are doubled before it is put into the SQL, so an apostrophe stays
            ' a literal character.
            mstrSearch2 = "%" & mstrSearch2 & "%"
        End If

        'mintSearchMode = 1 = Ｃｄ検索)
        'mintSearchMode = 2 = 名称検索)
        If mintSearchMode = 1 Then
            'Cd検索の時）
            mstrSQL_Where = " AND NVL(A.MAIN,0) - 700  LIKE '" & mstrSearch1.Replace("'", "''") & "'   "
        Else
            '名称検索の時）
            mstrSQL_Where = " AND A.NM  LIKE  '" & mstrSearch2.Replace("'", "''") & "' "
        End If
    End Sub

    ''' <summary>
    ''' Runs mstrSQL through the gobjSNAME loader into gdtbSizePattern and binds the result. It
    ''' returns True only when rows were loaded and, for 1000 or more rows, the user agreed to show
    ''' them.
    ''' </summary>
    Private Function fcGet_Exec() As Boolean

        '===================================fcGet_Exec()

        fcGet_Exec = False

        ' Refresh repaints the form before a query that may take a while.
        Me.Refresh()

        ' The two branches differ only in the loader called, which is chosen to match the 10 or 15
        ' column layout.
        If Has15Item = True Then
            If gobjSNAME.fncSQL_DataTable_EXEC_SizePattern15(gdtbSizePattern, mstrSQL) = True Then

                ' The grid stays hidden here; the caller shows it with subChangeState(1) after a
                ' True result.
                dgvBody.Visible = False

                If mintInMode = 0 Then
                    Fkey(F選択) = True
                End If

                ' No rows gives False with a message and turns F12 off, so a selection cannot be
                ' attempted.
                If gdtbSizePattern.Rows.Count = 0 Then
                    Fkey(F選択) = False
                    MsgBox("対象データは見つかりませんでした")
                    NnsTxtSearch.Focus()
                    fcGet_Exec = False
                    Exit Function

                ElseIf gdtbSizePattern.Rows.Count >= 1000 Then

                    ' Exactly 1000 rows already triggers the warning. Answering No resets the
                    ' screen through subProc_Cancel and returns False, while Yes binds all rows.
                    If vbYes <> MsgBox("対象データが多すぎます。" & vbCrLf & vbCrLf _
                                       & "抽出データ数は  : " & Format(gdtbSizePattern.Rows.Count, "0000000") _
                                       & vbCrLf & "１０００行を超えました。" _
                                       & " 絞込みを適切に行ってください。" _
                                       & vbCrLf & vbCrLf & "このまま表示しますか？？  ", MsgBoxStyle.YesNo, "！！警告！！") Then

                        subProc_Cancel()

                        Exit Function

                    End If

                End If

                ' The grid binds directly to the shared table, so the CSV export and the reports
                ' see the same rows.
                dgvBody.DataSource = gdtbSizePattern
                dgvBody.Focus()

                Return True

            End If
        Else
            If gobjSNAME.fncSQL_DataTable_EXEC_SizePattern(gdtbSizePattern, mstrSQL) = True Then

                dgvBody.Visible = False

                If mintInMode = 0 Then
                    Fkey(F選択) = True
                End If

                If gdtbSizePattern.Rows.Count = 0 Then
                    Fkey(F選択) = False
                    MsgBox("対象データは見つかりませんでした")
                    NnsTxtSearch.Focus()
                    fcGet_Exec = False
                    Exit Function

                ElseIf gdtbSizePattern.Rows.Count >= 1000 Then

                    If vbYes <> MsgBox("対象データが多すぎます。" & vbCrLf & vbCrLf _
                                       & "抽出データ数は  : " & Format(gdtbSizePattern.Rows.Count, "0000000") _
                                       & vbCrLf & "１０００行を超えました。" _
                                       & " 絞込みを適切に行ってください。" _
                                       & vbCrLf & vbCrLf & "このまま表示しますか？？  ", MsgBoxStyle.YesNo, "！！警告！！") Then

                        subProc_Cancel()

                        Exit Function

                    End If

                End If

                dgvBody.DataSource = gdtbSizePattern
                dgvBody.Focus()

                Return True

            End If

        End If

        ' Reached only when the loader returns False; the result is False, and no message is shown
        ' here.
        Return fcGet_Exec

    End Function

    Private Sub dgvbody_CellDoubleClick(ByVal sender As Object,
                                        ByVal e As DataGridViewCellEventArgs) Handles dgvBody.CellDoubleClick

        '===================================dgvbody_CellDoubleClick()

        subOutData_Set()

    End Sub

    Private Sub dgvbody_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                            Handles dgvBody.KeyDown

        '===================================dgvbody_KeyDown()

        Select Case e.KeyCode

            ' Enter on the grid chooses the current row, like a double-click.
            Case Keys.Enter

                subOutData_Set()

        End Select

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs)

        '===================================cmdSelect_Click()
        subOutData_Set()

    End Sub
    ''' <summary>
    ''' A content click in column 0 chooses the row; RowIndex is -1 for the header, so header clicks
    ''' are ignored.
    ''' </summary>
    Private Sub dgvbody_CellContentClick(ByVal sender As Object,
                                         ByVal e As DataGridViewCellEventArgs) Handles dgvBody.CellContentClick

        '===================================dgvbody_CellContentClick()

        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then

            subOutData_Set()

        End If

    End Sub

    ''' <summary>
    ''' Sets the result fields from the current row: column 0 is converted to the code, and column 1
    ''' is the name as text.
    ''' </summary>
    Private Sub subOutData_Set()

        '===================================subOutData_Set()

        'コード

        mblnOutFlag = True
        mlngOutCD = CInt(dgvBody.CurrentRow.Cells(0).Value)
        mstrOutNM = dgvBody.CurrentRow.Cells(1).Value.ToString

        ' Only selection mode closes the form; in list mode the result fields are set and the form
        ' stays open.
        If mintInMode = 0 Then
            Me.Close()
        End If

    End Sub

    '=========================================================
    'データベーステーブルの広域レイアウト
    'dtatable の 列順(項目)設定
    'フィールドの追加
    '=========================================================
    Public Sub subGdtbSizePattern_Set()

        ' Array of one column, needed because DataTable.PrimaryKey takes an array.
        Dim _colaryPrimaryKey(0) As DataColumn   '主キー設定用


        ' The table is shared and built only once, so its columns are fixed by the Has15Item value
        ' in effect when it is first created.
        If gdtbSizePattern Is Nothing Then
            gdtbSizePattern = New DataTable '*******E1

            ' CD is an Integer primary key, so each code can appear at most once in the table.
            _colaryPrimaryKey(0) = gdtbSizePattern.Columns.Add("CD", GetType(Integer))
            gdtbSizePattern.Columns("CD").DefaultValue = 0
            gdtbSizePattern.PrimaryKey = _colaryPrimaryKey

            gdtbSizePattern.Columns.Add("NM", GetType(String))
            gdtbSizePattern.Columns.Add("NM1", GetType(String))
            gdtbSizePattern.Columns.Add("NM2", GetType(String))
            gdtbSizePattern.Columns.Add("NM3", GetType(String))
            gdtbSizePattern.Columns.Add("NM4", GetType(String))
            gdtbSizePattern.Columns.Add("NM5", GetType(String))
            gdtbSizePattern.Columns.Add("NM6", GetType(String))
            gdtbSizePattern.Columns.Add("NM7", GetType(String))
            gdtbSizePattern.Columns.Add("NM8", GetType(String))
            gdtbSizePattern.Columns.Add("NM9", GetType(String))
            gdtbSizePattern.Columns.Add("NM10", GetType(String))
            If Has15Item = True Then
                ' The five extra columns get an empty default inline; NM to NM10 get theirs below.
                gdtbSizePattern.Columns.Add("NM11", GetType(String)).DefaultValue = String.Empty
                gdtbSizePattern.Columns.Add("NM12", GetType(String)).DefaultValue = String.Empty
                gdtbSizePattern.Columns.Add("NM13", GetType(String)).DefaultValue = String.Empty
                gdtbSizePattern.Columns.Add("NM14", GetType(String)).DefaultValue = String.Empty
                gdtbSizePattern.Columns.Add("NM15", GetType(String)).DefaultValue = String.Empty
            End If

            gdtbSizePattern.Columns("NM").DefaultValue = ""
            gdtbSizePattern.Columns("NM1").DefaultValue = ""
            gdtbSizePattern.Columns("NM2").DefaultValue = ""
            gdtbSizePattern.Columns("NM3").DefaultValue = ""
            gdtbSizePattern.Columns("NM4").DefaultValue = ""
            gdtbSizePattern.Columns("NM5").DefaultValue = ""
            gdtbSizePattern.Columns("NM6").DefaultValue = ""
            gdtbSizePattern.Columns("NM7").DefaultValue = ""
            gdtbSizePattern.Columns("NM8").DefaultValue = ""
            gdtbSizePattern.Columns("NM9").DefaultValue = ""
            gdtbSizePattern.Columns("NM10").DefaultValue = ""
        End If

    End Sub

    ''' <summary>
    ''' Sets the CSV name, filter and start folder on gobjCommDB and lets the user choose a file. If
    ''' that succeeds it writes the heading, the column titles and every row, in that order; each
    ''' step stops the chain on failure.
    ''' </summary>
    Private Sub subＣＳＶ書出処理()

        '▲▲▲▲　必須の宣言値　▲▲▲▲
        gobjCommDB.mstrCSV_Write_Title = "サイズパターンＣＳＶ書出し" 'mstrCSV_Write_Titleに宣言
        '▲▲▲▲　必須の設定

        ' Xml、初期設定値より、存在すれば設定するだけの関数
        ' 引数 パラメータ　なし ＣＳＶ書込み開始フォルダとして設定
        ' 戻り値　void ＣＳＶ書込み開始フォルダとして使用してください。

        '▲▲▲▲　必須の宣言値　▲▲▲▲
        If gintIniCSV_WRITE_Last = 1 Then
            ' When gintIniCSV_WRITE_Last is 1, the dialog starts in the folder last used;
            ' otherwise it starts in the configured CSV folder.
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If
        '▲▲▲▲　必須の設定

        '▲▲▲▲　必須の宣言値　▲▲▲▲
        gobjCommDB.mstrCSV_Write_Name = "ｻｲｽﾞﾊﾟﾀｰﾝ(SizePattern).csv" 'mstrCSV_Write_Nameに宣言
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV" 'mstrCSV_Write_Filterに宣言
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV" 'mstrCSV_Write_Filter_Chkに宣言
        '▲▲▲▲　必須の設定

        '▲▲▲▲　必須の呼び出し　▲▲▲▲
        gobjCommDB.pfcCSV_Write_Main()

        'ファイル名の出力はGcomdbのパプリック変数で行う。今後。
        'mstrCSV_Write_File_Nameをそのまま使用してください。
        Select Case gobjCommDB.mintCSV_Write_Status
            Case 0 'OK

                ' The status message on the panel is set before writing and replaced after
                ' success.
                CntFP.mcntFPstrMsg = "ＣＳＶ書出し中です。"
                CntFP.cntsubFP_Disp(5)

                '<<サブより取り込み>]
                If fncCSV_Write_Head() Then

                    If fncCSV_Write_Item() Then
                        ' ログ出力
                        gobjCommDB.psbログ出力(mstrPGMID & _
                            ",サイズパターン出力 " & _
                            ",担当者 : " & Format(glngIni担当者, "000000000000"))
                        ' ログ出力

                        CntFP.mcntFPstrMsg = "ＣＳＶ書出し終了しました。"
                        CntFP.cntsubFP_Disp(5)

                        ' The folder just used is remembered here, and FormClosed hands it back to
                        ' the XML settings object.
                        gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path

                    End If

                End If
                '<<サブより取り込み>]

            Case 1
                MsgBox("ＣＳＶ書込み　キャンセル　されました。 ", MsgBoxStyle.OkOnly, "キャンセル")

            Case 2
                MsgBox("ＣＳＶ書込み　ＣＳＶではありません。 ", MsgBoxStyle.OkOnly, "キャンセル")

            Case Else
                MsgBox("ＣＳＶ書込み　エラーが検出されました。 ", MsgBoxStyle.OkOnly, "キャンセル")

        End Select

    End Sub
    Private Function fncCSV_Write_Head() As Boolean

        ' The heading line ends in CR LF and is the only write that passes False as the second
        ' argument; every later line passes True.
        Dim strTITLE As String = "サイズパターン(SizePattern)" & Chr(13) & Chr(10)

        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, False, strTITLE) Then
            If fncCSV_Write_Title() = True Then
                fncCSV_Write_Head = True
            Else
                fncCSV_Write_Head = False
            End If
        Else
            MsgBox("ＣＳＶ書込みでエラーが発生しました")
            Return False
        End If

    End Function
    Private Function fncCSV_Write_Title() As Boolean

        Dim strTITLE As String

        ' Column titles end with a trailing comma, as every data line written by fncCSV_Write_Item
        ' does.
        strTITLE = " パターンコード,名称,設定１,設定２,設定３,設定４,設定５,設定６,設定７,設定８,設定９,設定１０,"

        If Has15Item = True Then
            strTITLE = " パターンコード,名称,設定１,設定２,設定３,設定４,設定５,設定６,設定７,設定８,設定９,設定１０,設定１１,設定１２,設定１３,設定１４,設定１５,"
        End If

        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strTITLE) Then
            fncCSV_Write_Title = True
        Else
            MsgBox("ＣＳＶ書込みでエラーが発生しました")
            fncCSV_Write_Title = False
        End If

    End Function
    Private Function fncCSV_Write_Item() As Boolean

        ' Every column of gdtbSizePattern is written in column order, so each line has 12 or 17
        ' fields depending on how the table was built.
        Dim intCnt_Col_Num As Integer = gdtbSizePattern.Columns.Count
        Dim ii As Integer
        Dim jj As Integer = 0
        Dim strTextW As String

        ' The progress bar maximum is the row count, and the counter advances by one per row
        ' through gcntFP.
        CntFP.mcntFPintPbar(0) = gdtbSizePattern.Rows.Count
        CntFP.mcntFPintPbar(1) = jj

        fncCSV_Write_Item = True

        For Each lrowData As DataRow In gdtbSizePattern.Rows

            jj += 1

            gcntFP.mcntFPintPbar(1) = jj
            gcntFP.cntsubFP_Disp(6)

            strTextW = ""

            For ii = 0 To (intCnt_Col_Num - 1)

                ' Each value is followed by a comma, so a row with CD 5, NM "A" and NM1 "S" starts
                ' "5,A,S," and ends with a comma.
                strTextW = strTextW & lrowData(ii).ToString & ","

            Next

            ' The first failed write shows a message and returns False, and no further rows are
            ' written.
            If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strTextW) Then
            Else
                MsgBox("ＣＳＶ書込みでエラーが発生しました")
                fncCSV_Write_Item = False
                Exit Function
            End If

        Next

    End Function
End Class
