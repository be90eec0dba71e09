' Stands in for PDFTech's PDFDocument (PDF merging), over PDFsharp: a new document holds one blank page,
' LoadPdf appends every page of a file, Save writes to the path given to New.
Namespace PDFTech

    Public Class PDFDocument
        Public Shared Property License As String

        Private ReadOnly _path As String
        Private ReadOnly _doc As New PdfSharp.Pdf.PdfDocument

        Public Sub New(path As String)
            _path = path
            _doc.AddPage()
        End Sub

        Public ReadOnly Property Pages As New PageList(Me)

        Public Sub LoadPdf(path As String, password As String)
            Using src = If(String.IsNullOrEmpty(password),
                           PdfSharp.Pdf.IO.PdfReader.Open(path, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import),
                           PdfSharp.Pdf.IO.PdfReader.Open(path, password, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import))
                For Each p As PdfSharp.Pdf.PdfPage In src.Pages
                    _doc.AddPage(p)
                Next
            End Using
        End Sub

        Public Sub Save()
            _doc.Save(_path)
        End Sub

        Public Class PageList
            Private ReadOnly _owner As PDFDocument
            Friend Sub New(owner As PDFDocument)
                _owner = owner
            End Sub

            Default Public ReadOnly Property Item(index As Integer) As PdfSharp.Pdf.PdfPage
                Get
                    Return _owner._doc.Pages(index)
                End Get
            End Property

            Public Sub Delete(page As PdfSharp.Pdf.PdfPage)
                _owner._doc.Pages.Remove(page)
            End Sub
        End Class
    End Class

End Namespace
