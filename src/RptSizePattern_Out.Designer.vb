'============================================================
' RptSizePattern_Out : デザイナーが書く InitializeComponent
'============================================================
Partial Public Class RptSizePattern_Out

    'メモ: 以下のプロシージャはレポート デザイナーで必要です。
    Private Sub InitializeComponent()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblTITLE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDATE = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDATE = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSEQ = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSEQ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCD = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNM10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNM10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPAGE = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTITLE, Me.lblDATE, Me.txtDATE, Me.lblSEQ, Me.txtSEQ, Me.lblCD, Me.lblNM, Me.lblNM1, Me.lblNM2, Me.lblNM3, Me.lblNM4, Me.lblNM5, Me.lblNM6, Me.lblNM7, Me.lblNM8, Me.lblNM9, Me.lblNM10})
        Me.PageHeader.Height = 1!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCD, Me.txtNM, Me.txtNM1, Me.txtNM2, Me.txtNM3, Me.txtNM4, Me.txtNM5, Me.txtNM6, Me.txtNM7, Me.txtNM8, Me.txtNM9, Me.txtNM10})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPAGE})
        Me.PageFooter.Height = 0.3!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTITLE
        '
        Me.lblTITLE.Height = 0.35!
        Me.lblTITLE.Left = 0!
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Style = "font-size: 16pt; font-weight: bold; text-align: center"
        Me.lblTITLE.Text = "サイズパターン一覧表"
        Me.lblTITLE.Top = 0!
        Me.lblTITLE.Width = 7.4!
        '
        'lblDATE
        '
        Me.lblDATE.Height = 0.18!
        Me.lblDATE.Left = 4.6!
        Me.lblDATE.Name = "lblDATE"
        Me.lblDATE.Style = "font-size: 8pt; text-align: right"
        Me.lblDATE.Text = "印刷日"
        Me.lblDATE.Top = 0.4!
        Me.lblDATE.Width = 1.2!
        '
        'txtDATE
        '
        Me.txtDATE.Height = 0.18!
        Me.txtDATE.Left = 5.8!
        Me.txtDATE.Name = "txtDATE"
        Me.txtDATE.Style = "font-size: 8pt; text-align: right"
        Me.txtDATE.Top = 0.4!
        Me.txtDATE.Width = 1.6!
        '
        'lblSEQ
        '
        Me.lblSEQ.Height = 0.18!
        Me.lblSEQ.Left = 4.6!
        Me.lblSEQ.Name = "lblSEQ"
        Me.lblSEQ.Style = "font-size: 8pt; text-align: right"
        Me.lblSEQ.Text = "文書管理連番"
        Me.lblSEQ.Top = 0.58!
        Me.lblSEQ.Width = 1.2!
        '
        'txtSEQ
        '
        Me.txtSEQ.Height = 0.18!
        Me.txtSEQ.Left = 5.8!
        Me.txtSEQ.Name = "txtSEQ"
        Me.txtSEQ.Style = "font-size: 8pt; text-align: right"
        Me.txtSEQ.Top = 0.58!
        Me.txtSEQ.Width = 1.6!
        '
        'lblCD
        '
        Me.lblCD.Height = 0.2!
        Me.lblCD.Left = 0!
        Me.lblCD.Name = "lblCD"
        Me.lblCD.Style = "font-size: 6pt; text-align: center"
        Me.lblCD.Text = "パターンコード"
        Me.lblCD.Top = 0.8!
        Me.lblCD.Width = 0.7!
        '
        'lblNM
        '
        Me.lblNM.Height = 0.2!
        Me.lblNM.Left = 0.7!
        Me.lblNM.Name = "lblNM"
        Me.lblNM.Style = "font-size: 6pt; text-align: center"
        Me.lblNM.Text = "名称"
        Me.lblNM.Top = 0.8!
        Me.lblNM.Width = 1!
        '
        'lblNM1
        '
        Me.lblNM1.Height = 0.2!
        Me.lblNM1.Left = 1.7!
        Me.lblNM1.Name = "lblNM1"
        Me.lblNM1.Style = "font-size: 6pt; text-align: center"
        Me.lblNM1.Text = "設定１"
        Me.lblNM1.Top = 0.8!
        Me.lblNM1.Width = 0.38!
        '
        'lblNM2
        '
        Me.lblNM2.Height = 0.2!
        Me.lblNM2.Left = 2.08!
        Me.lblNM2.Name = "lblNM2"
        Me.lblNM2.Style = "font-size: 6pt; text-align: center"
        Me.lblNM2.Text = "設定２"
        Me.lblNM2.Top = 0.8!
        Me.lblNM2.Width = 0.38!
        '
        'lblNM3
        '
        Me.lblNM3.Height = 0.2!
        Me.lblNM3.Left = 2.46!
        Me.lblNM3.Name = "lblNM3"
        Me.lblNM3.Style = "font-size: 6pt; text-align: center"
        Me.lblNM3.Text = "設定３"
        Me.lblNM3.Top = 0.8!
        Me.lblNM3.Width = 0.38!
        '
        'lblNM4
        '
        Me.lblNM4.Height = 0.2!
        Me.lblNM4.Left = 2.84!
        Me.lblNM4.Name = "lblNM4"
        Me.lblNM4.Style = "font-size: 6pt; text-align: center"
        Me.lblNM4.Text = "設定４"
        Me.lblNM4.Top = 0.8!
        Me.lblNM4.Width = 0.38!
        '
        'lblNM5
        '
        Me.lblNM5.Height = 0.2!
        Me.lblNM5.Left = 3.22!
        Me.lblNM5.Name = "lblNM5"
        Me.lblNM5.Style = "font-size: 6pt; text-align: center"
        Me.lblNM5.Text = "設定５"
        Me.lblNM5.Top = 0.8!
        Me.lblNM5.Width = 0.38!
        '
        'lblNM6
        '
        Me.lblNM6.Height = 0.2!
        Me.lblNM6.Left = 3.6!
        Me.lblNM6.Name = "lblNM6"
        Me.lblNM6.Style = "font-size: 6pt; text-align: center"
        Me.lblNM6.Text = "設定６"
        Me.lblNM6.Top = 0.8!
        Me.lblNM6.Width = 0.38!
        '
        'lblNM7
        '
        Me.lblNM7.Height = 0.2!
        Me.lblNM7.Left = 3.98!
        Me.lblNM7.Name = "lblNM7"
        Me.lblNM7.Style = "font-size: 6pt; text-align: center"
        Me.lblNM7.Text = "設定７"
        Me.lblNM7.Top = 0.8!
        Me.lblNM7.Width = 0.38!
        '
        'lblNM8
        '
        Me.lblNM8.Height = 0.2!
        Me.lblNM8.Left = 4.36!
        Me.lblNM8.Name = "lblNM8"
        Me.lblNM8.Style = "font-size: 6pt; text-align: center"
        Me.lblNM8.Text = "設定８"
        Me.lblNM8.Top = 0.8!
        Me.lblNM8.Width = 0.38!
        '
        'lblNM9
        '
        Me.lblNM9.Height = 0.2!
        Me.lblNM9.Left = 4.74!
        Me.lblNM9.Name = "lblNM9"
        Me.lblNM9.Style = "font-size: 6pt; text-align: center"
        Me.lblNM9.Text = "設定９"
        Me.lblNM9.Top = 0.8!
        Me.lblNM9.Width = 0.38!
        '
        'lblNM10
        '
        Me.lblNM10.Height = 0.2!
        Me.lblNM10.Left = 5.12!
        Me.lblNM10.Name = "lblNM10"
        Me.lblNM10.Style = "font-size: 6pt; text-align: center"
        Me.lblNM10.Text = "設定１０"
        Me.lblNM10.Top = 0.8!
        Me.lblNM10.Width = 0.38!
        '
        'txtCD
        '
        Me.txtCD.DataField = "CD"
        Me.txtCD.Height = 0.2!
        Me.txtCD.Left = 0!
        Me.txtCD.Name = "txtCD"
        Me.txtCD.Style = "font-size: 7pt; text-align: right"
        Me.txtCD.Top = 0!
        Me.txtCD.Width = 0.6!
        '
        'txtNM
        '
        Me.txtNM.DataField = "NM"
        Me.txtNM.Height = 0.2!
        Me.txtNM.Left = 0.7!
        Me.txtNM.Name = "txtNM"
        Me.txtNM.Style = "font-size: 7pt"
        Me.txtNM.Top = 0!
        Me.txtNM.Width = 1!
        '
        'txtNM1
        '
        Me.txtNM1.DataField = "NM1"
        Me.txtNM1.Height = 0.2!
        Me.txtNM1.Left = 1.7!
        Me.txtNM1.Name = "txtNM1"
        Me.txtNM1.Style = "font-size: 7pt"
        Me.txtNM1.Top = 0!
        Me.txtNM1.Width = 0.38!
        '
        'txtNM2
        '
        Me.txtNM2.DataField = "NM2"
        Me.txtNM2.Height = 0.2!
        Me.txtNM2.Left = 2.08!
        Me.txtNM2.Name = "txtNM2"
        Me.txtNM2.Style = "font-size: 7pt"
        Me.txtNM2.Top = 0!
        Me.txtNM2.Width = 0.38!
        '
        'txtNM3
        '
        Me.txtNM3.DataField = "NM3"
        Me.txtNM3.Height = 0.2!
        Me.txtNM3.Left = 2.46!
        Me.txtNM3.Name = "txtNM3"
        Me.txtNM3.Style = "font-size: 7pt"
        Me.txtNM3.Top = 0!
        Me.txtNM3.Width = 0.38!
        '
        'txtNM4
        '
        Me.txtNM4.DataField = "NM4"
        Me.txtNM4.Height = 0.2!
        Me.txtNM4.Left = 2.84!
        Me.txtNM4.Name = "txtNM4"
        Me.txtNM4.Style = "font-size: 7pt"
        Me.txtNM4.Top = 0!
        Me.txtNM4.Width = 0.38!
        '
        'txtNM5
        '
        Me.txtNM5.DataField = "NM5"
        Me.txtNM5.Height = 0.2!
        Me.txtNM5.Left = 3.22!
        Me.txtNM5.Name = "txtNM5"
        Me.txtNM5.Style = "font-size: 7pt"
        Me.txtNM5.Top = 0!
        Me.txtNM5.Width = 0.38!
        '
        'txtNM6
        '
        Me.txtNM6.DataField = "NM6"
        Me.txtNM6.Height = 0.2!
        Me.txtNM6.Left = 3.6!
        Me.txtNM6.Name = "txtNM6"
        Me.txtNM6.Style = "font-size: 7pt"
        Me.txtNM6.Top = 0!
        Me.txtNM6.Width = 0.38!
        '
        'txtNM7
        '
        Me.txtNM7.DataField = "NM7"
        Me.txtNM7.Height = 0.2!
        Me.txtNM7.Left = 3.98!
        Me.txtNM7.Name = "txtNM7"
        Me.txtNM7.Style = "font-size: 7pt"
        Me.txtNM7.Top = 0!
        Me.txtNM7.Width = 0.38!
        '
        'txtNM8
        '
        Me.txtNM8.DataField = "NM8"
        Me.txtNM8.Height = 0.2!
        Me.txtNM8.Left = 4.36!
        Me.txtNM8.Name = "txtNM8"
        Me.txtNM8.Style = "font-size: 7pt"
        Me.txtNM8.Top = 0!
        Me.txtNM8.Width = 0.38!
        '
        'txtNM9
        '
        Me.txtNM9.DataField = "NM9"
        Me.txtNM9.Height = 0.2!
        Me.txtNM9.Left = 4.74!
        Me.txtNM9.Name = "txtNM9"
        Me.txtNM9.Style = "font-size: 7pt"
        Me.txtNM9.Top = 0!
        Me.txtNM9.Width = 0.38!
        '
        'txtNM10
        '
        Me.txtNM10.DataField = "NM10"
        Me.txtNM10.Height = 0.2!
        Me.txtNM10.Left = 5.12!
        Me.txtNM10.Name = "txtNM10"
        Me.txtNM10.Style = "font-size: 7pt"
        Me.txtNM10.Top = 0!
        Me.txtNM10.Width = 0.38!
        '
        'txtPAGE
        '
        Me.txtPAGE.Height = 0.2!
        Me.txtPAGE.Left = 0!
        Me.txtPAGE.Name = "txtPAGE"
        Me.txtPAGE.Style = "font-size: 8pt; text-align: center"
        Me.txtPAGE.Top = 0.05!
        Me.txtPAGE.Width = 7.4!
        '
        'RptSizePattern_Out
        '
        Me.PrintWidth = 7.4!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
    End Sub

    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend lblTITLE As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblDATE As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend txtDATE As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend lblSEQ As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend txtSEQ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend lblCD As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend lblNM10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend txtCD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtNM10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend txtPAGE As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
