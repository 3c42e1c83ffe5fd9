'stand-in for GrapeCity ActiveReports (SectionReport), written for this project, not the maker's code
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.ActiveReports

    Public Class SectionReport
        ''' <summary>
        ''' Margins are fixed at 0.4 inch here, unlike ActiveReports, which takes them from
        ''' PageSettings.Margins.
        ''' </summary>
        Private Const msngMARGIN As Single = 0.4!
        Private Shared ReadOnly mstrFontName As String = fncFontName()
        Private Shared ReadOnly mdicFont As New Dictionary(Of String, Font)
        Private mintPageNumber As Integer
        Private mobjPage As Page
        Private msngY As Single

        Public ReadOnly Property Sections As New List(Of Section)
        Public Property DataSource As Object
        ''' <summary>
        ''' PrintWidth is stored but never used for layout in this stub, unlike ActiveReports, where
        ''' it sets the report's printable width.
        ''' </summary>
        Public Property PrintWidth As Single
        Public ReadOnly Property Document As New SectionDocument
        Public Event ReportStart(sender As Object, e As EventArgs)

        Public ReadOnly Property PageNumber As Integer
            Get
                Return mintPageNumber
            End Get
        End Property

        '************************************************************
        'comment レポートを実行する（同期）
        '************************************************************
        Public Sub Run()
            Run(True)
        End Sub

        '************************************************************
        'comment データ行ごとに明細を並べて頁を作る
        '************************************************************
        Public Sub Run(ByVal blnSyncDocument As Boolean)
            Dim objHead As Section = Nothing, objDetail As Section = Nothing, objFoot As Section = Nothing
            For Each objSec As Section In Sections
                If TypeOf objSec Is PageHeader Then objHead = objSec
                If TypeOf objSec Is Detail Then objDetail = objSec
                If TypeOf objSec Is PageFooter Then objFoot = objSec
            Next
            Document.Pages.Clear()
            mintPageNumber = 0
            RaiseEvent ReportStart(Me, EventArgs.Empty)

            Dim sngBottom As Single = SectionDocument.PAGE_HEIGHT - msngMARGIN - If(objFoot Is Nothing, 0!, objFoot.Height)
            subNewPage(objHead)
            ' Only a DataTable source fills fields here, while ActiveReports also binds other
            ' sources such as data readers and lists.
            Dim dtb As DataTable = TryCast(DataSource, DataTable)
            If dtb IsNot Nothing AndAlso objDetail IsNot Nothing Then
                For Each dr As DataRow In dtb.Rows
                    For Each ctl As ARControl In objDetail.Controls
                        Dim txt As SectionReportModel.TextBox = TryCast(ctl, SectionReportModel.TextBox)
                        If txt IsNot Nothing AndAlso txt.DataField <> "" Then txt.Text = Convert.ToString(dr(txt.DataField))
                    Next
                    If msngY + objDetail.Height > sngBottom Then
                        subEndPage(objFoot)
                        subNewPage(objHead)
                    End If
                    subPlace(objDetail, msngY)
                    msngY += objDetail.Height
                Next
            End If
            subEndPage(objFoot)
            Document.psbPagesChanged()
        End Sub

        '************************************************************
        'comment 新しい頁を作り頁ヘッダーを置く
        '************************************************************
        Private Sub subNewPage(ByVal objHead As Section)
            mintPageNumber += 1
            mobjPage = New Page
            Document.Pages.Add(mobjPage)
            msngY = msngMARGIN
            If objHead Is Nothing Then Return
            subPlace(objHead, msngY)
            msngY += objHead.Height
        End Sub

        '************************************************************
        'comment 頁フッターを頁の下端に置く
        '************************************************************
        Private Sub subEndPage(ByVal objFoot As Section)
            If objFoot Is Nothing Then Return
            subPlace(objFoot, SectionDocument.PAGE_HEIGHT - msngMARGIN - objFoot.Height)
        End Sub

        '************************************************************
        'comment セクションの部品を Style に従って頁に置く
        '************************************************************
        Private Sub subPlace(ByVal objSec As Section, ByVal sngY As Single)
            objSec.psbFormat()
            For Each ctl As ARControl In objSec.Controls
                Dim sngSize As Single = 10, blnBold As Boolean = False, intAlign As StringAlignment = StringAlignment.Near
                ' Only font-size, font-weight and text-align are read from Style in this stub,
                ' while ActiveReports also applies others such as color and font-family.
                For Each strPart As String In If(ctl.Style, "").Split(";"c)
                    Dim strKV() As String = strPart.Split(":"c)
                    If strKV.Length <> 2 Then Continue For
                    Dim strVal As String = strKV(1).Trim.ToLower
                    Select Case strKV(0).Trim.ToLower
                        Case "font-size" : sngSize = CSng(Val(strVal))
                        Case "font-weight" : blnBold = (strVal = "bold")
                        Case "text-align" : intAlign = If(strVal = "center", StringAlignment.Center, If(strVal = "right", StringAlignment.Far, StringAlignment.Near))
                    End Select
                Next
                mobjPage.Items.Add(New PageItem With {.Left = msngMARGIN + ctl.Left, .Top = sngY + ctl.Top, .Width = ctl.Width, .Height = ctl.Height,
                                                     .Text = ctl.Text, .Font = fncFont(sngSize, blnBold), .Alignment = intAlign})
            Next
        End Sub

        '************************************************************
        'comment 大きさ・太字ごとのフォントを返す
        '************************************************************
        Private Shared Function fncFont(ByVal sngSize As Single, ByVal blnBold As Boolean) As Font
            Dim strKey As String = sngSize & "," & blnBold
            If Not mdicFont.ContainsKey(strKey) Then
                mdicFont(strKey) = New Font(mstrFontName, sngSize, If(blnBold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
            End If
            Return mdicFont(strKey)
        End Function

        '************************************************************
        'comment 日本語の出るフォント名（無ければ既定のフォント）
        '************************************************************
        Private Shared Function fncFontName() As String
            For Each objFamily As FontFamily In FontFamily.Families
                If objFamily.Name = "IPAGothic" Then Return objFamily.Name
            Next
            Return SystemFonts.DefaultFont.FontFamily.Name
        End Function
    End Class

End Namespace
