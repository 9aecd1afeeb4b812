''' <summary>
''' Lays out a list of images in a grid across the pages of a PDF document, left to right and then
''' top to bottom. NewPDF must be called first, because it creates both the document and the element
''' list. AddElement then queues images, and BuildPDF draws them onto as many pages as needed.
''' SavePDF then writes and closes the document. The grid's cell size is taken from the first image
''' alone, so every image is placed as if it had that size.
''' </summary>
Public Class PDFHandler

  Private PageSize As Size
  Private PageSizeWithMargin As Size
  Private Margins As Size
  Private Gap As Integer

  Private PDF As PdfSharp.Pdf.PdfDocument

  Private Elements As List(Of Image)

  Private Function GetElementsPerPage(ByVal element As Image) As Size
    Dim sz As Size
    ' The minus one matches the "I > Width" test in BuildPDF, which allows indices 0 through the
    ' result. For example, a usable width of 540 and a cell of 178 gives Floor(3.03) - 1 = 2, so
    ' columns 0, 1 and 2 fit.
    sz.Width = Math.Floor(PageSizeWithMargin.Width / (element.Width + Gap)) - 1
    sz.Height = Math.Floor(PageSizeWithMargin.Height / (element.Height + Gap)) - 1
    Return sz
  End Function

  Private Function GetElementSpacing(ByVal element As Image) As Drawing.Size
    Dim sz As New Size(element.Width + Gap, element.Height + Gap)
    Return sz
  End Function

  Public Sub AddElement(ByVal img As Image)
    Elements.Add(img)
  End Sub

  Public Sub NewPDF()
    PDF = New PdfSharp.Pdf.PdfDocument
    Elements = New List(Of Image)
  End Sub

  Public Sub BuildPDF()
    Dim ThisPage As PdfSharp.Pdf.PdfPage = PDF.AddPage()
    ' The page's own size in points, a half-inch margin on each side and a small gap between cards.
    PageSize = New Size(ThisPage.Width.Point, ThisPage.Height.Point)
    Margins = New Size(36, 36)
    Gap = 8
    ' The margin is subtracted twice so that both opposite edges are removed.
    PageSizeWithMargin = PageSize - Margins - Margins
    Dim G As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(ThisPage)
    G.SmoothingMode = PdfSharp.Drawing.XSmoothingMode.None
    ' An empty element list makes Elements(0) throw here.
    Dim ElementsPerPage As Size = GetElementsPerPage(Elements(0))
    Dim ElementSpacing As Size = GetElementSpacing(Elements(0))
    Dim CurrentItem As Integer = 0
    Dim I, J As Integer
    For Each current As Image In Elements
      ' Each image is re-encoded as PNG in memory so that PdfSharp can load it as an XImage.
      Dim PNG As New IO.MemoryStream
      current.Save(PNG, Imaging.ImageFormat.Png)
      Dim CurrentImg As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromStream(PNG)
      CurrentImg.Interpolate = True
      G.DrawImage(CurrentImg, Margins.Width + I * ElementSpacing.Width, Margins.Height + J * ElementSpacing.Height)
      CurrentItem += 1 : I += 1
      If I > ElementsPerPage.Width Then
        I = 0 : J += 1
      End If
      ' Returning right after the last item means no trailing empty page is added.
      If CurrentItem = Elements.Count Then
        Exit Sub
      End If
      ' J only passes the row limit after a row wrap, so a new page starts at the top-left cell.
      If J > ElementsPerPage.Height Then
        ThisPage = PDF.AddPage()
        G = PdfSharp.Drawing.XGraphics.FromPdfPage(ThisPage)
        G.SmoothingMode = PdfSharp.Drawing.XSmoothingMode.None
        I = 0 : J = 0
      End If
    Next
  End Sub

  Public Sub SavePDF(ByVal filename As String)
    PDF.Save(filename)
    PDF.Close()
  End Sub

End Class
