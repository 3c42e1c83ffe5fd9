'stand-in for GrapeCity ActiveReports (section document, printing), written for this project, not the maker's code
Imports System.Drawing.Printing

Namespace GrapeCity.ActiveReports.Document

    Public Class SectionDocument
        ''' <summary>
        ''' Every page is A4 in this stub, whatever the report's page settings, unlike
        ''' ActiveReports, which takes the size from PageSettings.
        ''' </summary>
        Public Const PAGE_WIDTH As Single = 8.27!
        Public Const PAGE_HEIGHT As Single = 11.69!
        Public ReadOnly Property Pages As New List(Of Page)
        Public ReadOnly Property Printer As Printer
        Friend Event PagesChanged As EventHandler

        Public Sub New()
            Printer = New Printer(Me)
        End Sub

        '************************************************************
        'comment 頁が変わったことをビューアーに知らせる
        '************************************************************
        Friend Sub psbPagesChanged()
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub

        '************************************************************
        'comment 1頁を描く（画面・印刷・PDF共通、位置はインチを Dpi で画素に）
        '************************************************************
        Private Shared Sub subDrawPage(ByVal g As Graphics, ByVal objPage As Page)
            g.PageUnit = GraphicsUnit.Pixel
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim sngX As Single = g.DpiX, sngY As Single = g.DpiY
            Using sf As New StringFormat
                For Each objItem As PageItem In objPage.Items
                    sf.Alignment = objItem.Alignment
                    Using fnt As New Font(objItem.Font.FontFamily, objItem.Font.SizeInPoints * sngY / 72, objItem.Font.Style, GraphicsUnit.Pixel)
                        g.DrawString(objItem.Text, fnt, Brushes.Black, New RectangleF(objItem.Left * sngX, objItem.Top * sngY, objItem.Width * sngX, objItem.Height * sngY), sf)
                    End Using
                Next
            End Using
        End Sub

        '************************************************************
        'comment 1頁を指定解像度の白地ビットマップに描く
        '************************************************************
        Friend Shared Function pfcPageBitmap(ByVal objPage As Page, ByVal sngDpi As Single) As Bitmap
            Dim bmp As New Bitmap(CInt(PAGE_WIDTH * sngDpi), CInt(PAGE_HEIGHT * sngDpi))
            bmp.SetResolution(sngDpi, sngDpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                subDrawPage(g, objPage)
            End Using
            Return bmp
        End Function
    End Class

    Public Class Page
        Public ReadOnly Property Items As New List(Of PageItem)
    End Class

    Public Class PageItem
        Public Left, Top, Width, Height As Single
        Public Text As String
        Public Font As Font
        Public Alignment As StringAlignment
    End Class

    Public Class Printer
        Inherits PrintDocument
        Private ReadOnly mobjDoc As SectionDocument
        Private mintPage As Integer
        Private mintLast As Integer

        Friend Sub New(ByVal objDoc As SectionDocument)
            mobjDoc = objDoc
        End Sub

        Public Property PrinterName As String
            Get
                Return PrinterSettings.PrinterName
            End Get
            Set(value As String)
                PrinterSettings.PrinterName = value
            End Set
        End Property

        '************************************************************
        'comment 印刷範囲（全頁または指定頁）を決める
        '************************************************************
        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            mintPage = 0
            mintLast = mobjDoc.Pages.Count - 1
            If PrinterSettings.PrintRange = PrintRange.SomePages Then
                mintPage = PrinterSettings.FromPage - 1
                mintLast = Math.Min(PrinterSettings.ToPage, mobjDoc.Pages.Count) - 1
            End If
            e.Cancel = mintPage > mintLast
            MyBase.OnBeginPrint(e)
        End Sub

        '************************************************************
        'comment 1頁ずつ印刷する
        '************************************************************
        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            ' Pages print as 200-dpi images here, unlike ActiveReports, which sends text and lines
            ' to the printer.
            Using bmp As Bitmap = SectionDocument.pfcPageBitmap(mobjDoc.Pages(mintPage), 200)
                e.Graphics.PageUnit = GraphicsUnit.Display
                e.Graphics.DrawImage(bmp, New RectangleF(0, 0, SectionDocument.PAGE_WIDTH * 100, SectionDocument.PAGE_HEIGHT * 100))
            End Using
            mintPage += 1
            e.HasMorePages = mintPage <= mintLast
            MyBase.OnPrintPage(e)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports

    Public Module PrintExtension
        '************************************************************
        'comment ドキュメントを印刷する（ダイアログでキャンセルなら False）
        '************************************************************
        Public Function Print(ByVal objDocument As Document.SectionDocument, ByVal blnShowPrintDialog As Boolean,
                              ByVal blnShowPrintProgressDialog As Boolean, ByVal blnUsePrintingThread As Boolean) As Boolean
            If blnShowPrintDialog Then
                Using dlg As New PrintDialog
                    dlg.Document = objDocument.Printer
                    If dlg.ShowDialog() <> DialogResult.OK Then Return False
                End Using
            End If
            If blnShowPrintProgressDialog Then
                objDocument.Printer.PrintController = New PrintControllerWithStatusDialog(New StandardPrintController)
            Else
                objDocument.Printer.PrintController = New StandardPrintController
            End If
            ' blnUsePrintingThread is ignored and printing runs on the calling thread in this
            ' stub, unlike ActiveReports, which can print on a separate thread.
            objDocument.Printer.Print()
            Return True
        End Function
    End Module

End Namespace
