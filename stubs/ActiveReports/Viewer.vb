'stand-in for GrapeCity ActiveReports (Windows viewer), written for this project, not the maker's code
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.Viewer.Common.Model
    Public Enum ViewType
        Normal
    End Enum
End Namespace

Namespace GrapeCity.ActiveReports.Viewer.Win

    Public Class Viewer
        Inherits UserControl
        Private mobjDoc As SectionDocument
        Private ReadOnly mpnlPages As New FlowLayoutPanel
        Public ReadOnly Property Toolbar As New Toolbar
        Public ReadOnly Property ReportViewer As ReportViewer
        Public ReadOnly Property TableOfContents As New TableOfContents

        Public Sub New()
            ReportViewer = New ReportViewer(Me)
            With mpnlPages
                .Dock = DockStyle.Fill
                .AutoScroll = True
                .FlowDirection = FlowDirection.TopDown
                .WrapContents = False
                .TabStop = True
            End With
            Controls.Add(mpnlPages)
            Controls.Add(Toolbar.ToolStrip)
        End Sub

        Public Property Document As SectionDocument
            Get
                Return mobjDoc
            End Get
            Set(value As SectionDocument)
                If mobjDoc IsNot Nothing Then RemoveHandler mobjDoc.PagesChanged, AddressOf subPagesChanged
                mobjDoc = value
                If mobjDoc IsNot Nothing Then AddHandler mobjDoc.PagesChanged, AddressOf subPagesChanged
                psbShowPages()
            End Set
        End Property

        '************************************************************
        'comment ドキュメントの頁が変わったら表示し直す
        '************************************************************
        Private Sub subPagesChanged(sender As Object, e As EventArgs)
            psbShowPages()
        End Sub

        '************************************************************
        'comment 全頁を倍率に合わせた画像で縦に並べる
        '************************************************************
        Friend Sub psbShowPages()
            If InvokeRequired Then
                Invoke(New MethodInvoker(AddressOf psbShowPages))
                Return
            End If
            Dim ctlOld(mpnlPages.Controls.Count - 1) As Control
            mpnlPages.Controls.CopyTo(ctlOld, 0)
            mpnlPages.Controls.Clear()
            For Each pic As PictureBox In ctlOld
                pic.Image.Dispose()
                pic.Dispose()
            Next
            If mobjDoc Is Nothing Then Return
            For Each objPage As Page In mobjDoc.Pages
                mpnlPages.Controls.Add(New PictureBox With {.Image = SectionDocument.pfcPageBitmap(objPage, 96 * ReportViewer.Zoom),
                                       .SizeMode = PictureBoxSizeMode.AutoSize, .BorderStyle = BorderStyle.FixedSingle})
            Next
        End Sub

        '************************************************************
        'comment 中の部品にフォーカスがあってもファンクションキーは KeyDown に出す
        '************************************************************
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Dim intKey As Keys = keyData And Keys.KeyCode
            If intKey >= Keys.F1 AndAlso intKey <= Keys.F24 Then
                OnKeyDown(New KeyEventArgs(keyData))
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Public Class Toolbar
        ''' <summary>
        ''' The toolbar is empty in this stub, unlike the ActiveReports viewer, whose toolbar has
        ''' print, zoom and page buttons.
        ''' </summary>
        Public ReadOnly Property ToolStrip As New ToolStrip With {.Dock = DockStyle.Top}
    End Class

    Public Class TableOfContents
        ''' <summary>
        ''' Text and Width change nothing on screen here, while the ActiveReports viewer shows a
        ''' table-of-contents pane.
        ''' </summary>
        Public Property Text As String
        Public Property Width As Integer
    End Class

    Public Class ReportViewer
        Private ReadOnly mobjViewer As Viewer
        Private msngZoom As Single = 1
        ''' <summary>
        ''' CurrentPage, the multiple-page settings and ViewType are only stored here, while the
        ''' ActiveReports viewer acts on them.
        ''' </summary>
        Public Property CurrentPage As Integer
        Public Property MultiplePageCols As Integer
        Public Property MultiplePageRows As Integer
        Public Property ViewType As Global.GrapeCity.Viewer.Common.Model.ViewType

        Friend Sub New(ByVal objViewer As Viewer)
            mobjViewer = objViewer
        End Sub

        Public Property Zoom As Single
            Get
                Return msngZoom
            End Get
            Set(value As Single)
                If value = msngZoom Then Return
                msngZoom = value
                mobjViewer.psbShowPages()
            End Set
        End Property
    End Class

End Namespace
