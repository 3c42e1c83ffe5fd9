'============================================================
' RptSizePattern_Out : サイズパターン一覧表 (設定１-１０)
'============================================================
Public Class RptSizePattern_Out
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Builds the report's sections and controls. The data and header values are set later, in
    ''' ReportStart.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '************************************************************
    'comment 開始時 : 一覧の表と 印刷日・文書管理連番 を設定する
    '************************************************************
    Private Sub RptSizePattern_Out_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' gdtbSizePattern must already hold the pattern rows when the report starts.
        Me.DataSource = gdtbSizePattern
        ' The eight digits are split into groups of 4, 2 and 2 with slashes. pfcGetSysdate must
        ' have run first, or the value is 0.
        Me.txtDATE.Text = Format(gobjCommDB.mintSYSDATE, "0000/00/00")
        ' Zero-padded to eight digits; for example, 123 prints as 00000123.
        Me.txtSEQ.Text = Format(gobjCommDB.mintPrintSEQ_999, "00000000")
    End Sub

    '************************************************************
    'comment 頁フッター : 頁番号
    '************************************************************
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Set each time the footer is formatted, so each page shows its own number.
        Me.txtPAGE.Text = Me.PageNumber.ToString & " 頁"
    End Sub

End Class
