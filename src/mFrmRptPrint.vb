' Shows, prints or exports to PDF the section report held in Report, with the global gintPrintType
' choosing the path when the form loads. Type 1 previews: a background thread marshals back
' through Viewer1.Invoke, so the report runs on the UI thread. Type 2 prints straight away and
' type 3 writes a PDF; both then close the form. Each path logs the print sequence number fetched
' at load. The Invalidated handler re-applies size, position and zoom from gobj画面, and the F1 and
' F9 keys mirror the two toolbar buttons added on Shown.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports System.Drawing.Printing

Public Class mFrmRptPrint

    Public Delegate Sub CreatereportDelegate()

    ''' <summary>
    ''' Program ID that starts every log line this form writes.
    ''' </summary>
    Private Const mstrPGMID As String = "RptSizePattern_Out"

    ''' <summary>
    ''' Must be assigned before the form loads, because every load branch dereferences it.
    ''' </summary>
    Public Property Report() As GrapeCity.ActiveReports.SectionReport

    Private Sub mFrmRptPrint_Invalidated(sender As Object, e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated

        With gobj画面
            ' The resolution is set before sub画面Check is called, and only after that are the
            ' Pint/Pdec values below read.
            .Pint画面解像度 = CInt(gobjCommDB.Xml初期設定.Xml画面解像度)
            .sub画面Check()
            ' A value other than 0 or 1 leaves the position set by the constructor unchanged.
            Select Case .PintStartPosition
                Case 0 '初期値の時
                    Me.StartPosition = FormStartPosition.CenterScreen
                Case 1
                    Me.StartPosition = FormStartPosition.Manual
                    Me.Location = New Point(0, 0)
            End Select
            Me.Size = New Size(.PintFrmWidth, .PintFrmHeight)
            Me.Viewer1.Height = .PintVewHeight
            Me.Viewer1.Width = .PintVewWidth
            Me.Viewer1.ReportViewer.Zoom = .PdecZoom
        End With

    End Sub

    Private Sub mFrmRptPrint_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both calls run before branching, so every log line below formats the freshly fetched
        ' mintPrintSEQ_999.
        gobjCommDB.pfcGetSysdate()
        gobjCommDB.pfcGetPrintSEQ_999()

        Select Case gintPrintType
            Case 1
                ' Load runs on the UI thread, so the invoked delegate cannot execute until Load
                ' returns and the message loop runs.
                Dim thd As New System.Threading.Thread(AddressOf Thread1)
                thd.IsBackground = True
                thd.SetApartmentState(System.Threading.ApartmentState.STA)
                thd.Start()
                ' Sequence 42 is logged as 00000042, and the staff number is zero-padded to twelve
                ' digits.
                gobjCommDB.psbログ出力(mstrPGMID & "," & "サイズパターンプレビュー" & " ,文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000") & ",担当者 : " & Format(glngIni担当者, "000000000000"))
            Case 2
                Dim blnDefaultPrinter1 As Boolean = False
                Me.Viewer1.Document = Report.Document

                ' "NON" means no printer is configured, so the report prints with the print and
                ' progress dialogs shown.
                If gstrIniプリンター = "NON" Then
                    Report.Run(False)
                    GrapeCity.ActiveReports.PrintExtension.Print(Report.Document, True, True, False)
                Else
                    ' Only an exact name match against an installed printer selects it, and
                    ' printing there shows no dialogs.
                    For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                        If strPrinter = gstrIniプリンター Then
                            Report.Document.Printer.PrinterName = gstrIniプリンター
                            Report.Run(False)
                            GrapeCity.ActiveReports.PrintExtension.Print(Report.Document, False, False, False)
                            blnDefaultPrinter1 = True
                            Exit For
                        End If
                    Next
                    ' If the configured name is not installed, this falls back to the
                    ' dialog-driven print.
                    If Not blnDefaultPrinter1 Then
                        Report.Run(False)
                        GrapeCity.ActiveReports.PrintExtension.Print(Report.Document, True, True, False)
                    End If
                End If
                ' The form closes before the log entry is written.
                Me.Close()
                gobjCommDB.psbログ出力(mstrPGMID & "," & "サイズパターン即印字" & " ,文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000") & ",担当者 : " & Format(glngIni担当者, "000000000000"))
            Case 3
                Me.Viewer1.Document = Report.Document
                Report.Run()
                ' The PDF goes to the path held in mstrCSV_Write_File_Name.
                PdfExport1.Export(Report.Document, gobjCommDB.mstrCSV_Write_File_Name)
                Me.Close()
                gobjCommDB.psbログ出力(mstrPGMID & "," & "サイズパターンＰＤＦ" & " ,文書管理連番 :" & Format(gobjCommDB.mintPrintSEQ_999, "00000000") & ",担当者 : " & Format(glngIni担当者, "000000000000"))
        End Select
    End Sub

    Private Sub Thread1()
        Me.Viewer1.Invoke(New CreatereportDelegate(AddressOf subCreateRun))
    End Sub

    Private Sub subCreateRun()
        Me.Viewer1.Document = Report.Document
        ' A total-page setting of 1 passes True to Run; any other value uses the parameterless
        ' overload.
        If gintIniTotalPage = 1 Then
            Report.Run(True)
        Else
            Report.Run()
        End If
    End Sub

    Private Sub mFrmRptPrint_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim ts As ToolStrip = Me.Viewer1.Toolbar.ToolStrip

        ' btn2 is added first, so the print button sits before the close button.
        ts.Items.Add(btn2)
        ts.Items.Add(btn1)
        Me.Refresh()
    End Sub

    Private Sub Viewer1_KeyDown(sender As Object, e As KeyEventArgs) Handles Viewer1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F1 Then
            Me.Close()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F9 Then
            subPRINT_Go()
        End If
    End Sub

    Private WithEvents btn1 As New ToolStripButton("F1 終了")
    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        Me.Close()
    End Sub

    Private WithEvents btn2 As New ToolStripButton("F9 印刷")
    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        subPRINT_Go()
    End Sub

    ''' <summary>
    ''' The dialog edits the viewer document's own printer settings. For three pages it preselects
    ''' pages 1 to 3. OK prints without further dialogs and closes the form; Cancel leaves the
    ''' preview open.
    ''' </summary>
    Private Sub subPRINT_Go()
        Me.Refresh()
        Dim dlgPrint As New PrintDialog
        dlgPrint.Document = Me.Viewer1.Document.Printer
        dlgPrint.AllowPrintToFile = False

        If 1 < Me.Viewer1.Document.Pages.Count Then
            dlgPrint.AllowSomePages = True
            dlgPrint.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.SomePages
            dlgPrint.PrinterSettings.FromPage = 1
            dlgPrint.PrinterSettings.ToPage = Me.Viewer1.Document.Pages.Count
        End If

        If dlgPrint.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            PrintExtension.Print(Me.Viewer1.Document, False, False, False)
            Me.Cursor = Cursors.Default
            dlgPrint = Nothing
            Me.Close()
        End If
        dlgPrint = Nothing
    End Sub

    Private Sub onEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The border is fixed and there are no maximise or minimise buttons; the Invalidated handler
    ''' may later replace the centred start position.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        With Me
            .StartPosition = FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
            .BringToFront()
        End With
    End Sub
End Class
