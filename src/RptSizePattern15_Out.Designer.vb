'============================================================
' RptSizePattern15_Out : デザイナーが書く InitializeComponent
'============================================================
Partial Public Class RptSizePattern15_Out
    Inherits RptSizePattern_Out

    'メモ: 以下のプロシージャはレポート デザイナーで必要です。
    Private Sub InitializeComponent()
        Me.lblNM11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNM11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNM11, Me.lblNM12, Me.lblNM13, Me.lblNM14, Me.lblNM15})
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtNM11, Me.txtNM12, Me.txtNM13, Me.txtNM14, Me.txtNM15})
        '
        'lblNM11
        '
        Me.lblNM11.Height = 0.2!
        Me.lblNM11.Left = 5.5!
        Me.lblNM11.Name = "lblNM11"
        Me.lblNM11.Style = "font-size: 6pt; text-align: center"
        Me.lblNM11.Text = "設定１１"
        Me.lblNM11.Top = 0.8!
        Me.lblNM11.Width = 0.38!
        '
        'lblNM12
        '
        Me.lblNM12.Height = 0.2!
        Me.lblNM12.Left = 5.88!
        Me.lblNM12.Name = "lblNM12"
        Me.lblNM12.Style = "font-size: 6pt; text-align: center"
        Me.lblNM12.Text = "設定１２"
        Me.lblNM12.Top = 0.8!
        Me.lblNM12.Width = 0.38!
        '
        'lblNM13
        '
        Me.lblNM13.Height = 0.2!
        Me.lblNM13.Left = 6.26!
        Me.lblNM13.Name = "lblNM13"
        Me.lblNM13.Style = "font-size: 6pt; text-align: center"
        Me.lblNM13.Text = "設定１３"
        Me.lblNM13.Top = 0.8!
        Me.lblNM13.Width = 0.38!
        '
        'lblNM14
        '
        Me.lblNM14.Height = 0.2!
        Me.lblNM14.Left = 6.64!
        Me.lblNM14.Name = "lblNM14"
        Me.lblNM14.Style = "font-size: 6pt; text-align: center"
        Me.lblNM14.Text = "設定１４"
        Me.lblNM14.Top = 0.8!
        Me.lblNM14.Width = 0.38!
        '
        'lblNM15
        '
        Me.lblNM15.Height = 0.2!
        Me.lblNM15.Left = 7.02!
        Me.lblNM15.Name = "lblNM15"
        Me.lblNM15.Style = "font-size: 6pt; text-align: center"
        Me.lblNM15.Text = "設定１５"
        Me.lblNM15.Top = 0.8!
        Me.lblNM15.Width = 0.38!
        '
        'txtNM11
        '
        Me.txtNM11.DataField = "NM11"
        Me.txtNM11.Height = 0.2!
        Me.txtNM11.Left = 5.5!
        Me.txtNM11.Name = "txtNM11"
        Me.txtNM11.Style = "font-size: 7pt"
        Me.txtNM11.Top = 0!
        Me.txtNM11.Width = 0.38!
        '
        'txtNM12
        '
        Me.txtNM12.DataField = "NM12"
        Me.txtNM12.Height = 0.2!
        Me.txtNM12.Left = 5.88!
        Me.txtNM12.Name = "txtNM12"
        Me.txtNM12.Style = "font-size: 7pt"
        Me.txtNM12.Top = 0!
        Me.txtNM12.Width = 0.38!
        '
        'txtNM13
        '
        Me.txtNM13.DataField = "NM13"
        Me.txtNM13.Height = 0.2!
        Me.txtNM13.Left = 6.26!
        Me.txtNM13.Name = "txtNM13"
        Me.txtNM13.Style = "font-size: 7pt"
        Me.txtNM13.Top = 0!
        Me.txtNM13.Width = 0.38!
        '
        'txtNM14
        '
        Me.txtNM14.DataField = "NM14"
        Me.txtNM14.Height = 0.2!
        Me.txtNM14.Left = 6.64!
        Me.txtNM14.Name = "txtNM14"
        Me.txtNM14.Style = "font-size: 7pt"
        Me.txtNM14.Top = 0!
        Me.txtNM14.Width = 0.38!
        '
        'txtNM15
        '
        Me.txtNM15.DataField = "NM15"
        Me.txtNM15.Height = 0.2!
        Me.txtNM15.Left = 7.02!
        Me.txtNM15.Name = "txtNM15"
        Me.txtNM15.Style = "font-size: 7pt"
        Me.txtNM15.Top = 0!
        Me.txtNM15.Width = 0.38!
    End Sub

    Friend lblNM11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend txtNM11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
