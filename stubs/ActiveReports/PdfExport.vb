'stand-in for GrapeCity ActiveReports (PDF export), written for this project, not the maker's code
Imports System.IO
Imports System.Drawing.Imaging
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    <Flags>
    Public Enum PdfPermissions
        AllowPrint = 1
        AllowModifyContents = 2
        AllowCopy = 4
        AllowModifyAnnotations = 8
        AllowFillIn = 16
        AllowAccessibleReaders = 32
        AllowAssembly = 64
    End Enum

    Public Class PdfSecurity
        Public Property Permissions As PdfPermissions
    End Class

    Public Class PdfExport
        Public ReadOnly Property Security As New PdfSecurity

        '************************************************************
        'comment 全頁を画像にして A4 の PDF に書き出す
        '************************************************************
        Public Sub Export(ByVal objDocument As SectionDocument, ByVal strFilePath As String)
            Using pdf As New PdfDocument
                For Each objPage As Page In objDocument.Pages
                    Dim objPdfPage As PdfPage = pdf.AddPage()
                    objPdfPage.Size = PdfSharp.PageSize.A4
                    ' Each page becomes a 150-dpi image on A4 here, unlike ActiveReports, which
                    ' writes text as PDF text at the report's page size.
                    Using bmp As Bitmap = SectionDocument.pfcPageBitmap(objPage, 150), stm As New MemoryStream
                        bmp.Save(stm, ImageFormat.Png)
                        stm.Position = 0
                        Using xg As XGraphics = XGraphics.FromPdfPage(objPdfPage), img As XImage = XImage.FromStream(stm)
                            xg.DrawImage(img, 0, 0, objPdfPage.Width.Point, objPdfPage.Height.Point)
                        End Using
                    End Using
                Next
                pdf.Save(strFilePath)
            End Using
        End Sub
    End Class

End Namespace
