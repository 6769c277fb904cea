' Stand-in for WebSupergoo.ABCpdf7, the commercial, licence-keyed PDF engine that can't be had
' here: only the members that PDFSplitMerge calls, doing the real work through PDFsharp.
Imports System.IO
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace WebSupergoo.ABCpdf7

    ''' <summary>
    ''' A PDF document with a current page. Pages are counted from 1; Page is the current page's
    ''' object id, which Delete takes.
    ''' </summary>
    Public Class Doc
        Private document As New PdfDocument()
        Private currentPage As Integer = 1
        Public ReadOnly MediaBox As New XRect()
        Public ReadOnly Rect As New XRect()

        Public Sub Read(ByVal path As String)
            document = PdfReader.Open(path, PdfDocumentOpenMode.Modify)
            currentPage = 1
            Dim box As PdfRectangle = document.Pages(0).MediaBox
            MediaBox.String = box.X1 & " " & box.Y1 & " " & box.X2 & " " & box.Y2
        End Sub

        Public Sub Save(ByVal path As String)
            document.Save(path)
        End Sub

        Public Sub Clear()
            document = New PdfDocument()
            currentPage = 1
        End Sub

        Public ReadOnly Property PageCount() As Integer
            Get
                Return document.PageCount
            End Get
        End Property

        Public Property PageNumber() As Integer
            Get
                Return currentPage
            End Get
            Set(ByVal value As Integer)
                currentPage = value
            End Set
        End Property

        Public ReadOnly Property Page() As Integer
            Get
                Return document.Pages(currentPage - 1).Reference.ObjectNumber
            End Get
        End Property

        Public Sub Delete(ByVal id As Integer)
            For Each candidate As PdfPage In document.Pages
                If candidate.Reference.ObjectNumber = id Then
                    document.Pages.Remove(candidate)
                    Return
                End If
            Next
        End Sub

        ''' <summary>
        ''' Adds all pages of other. PDFsharp copies pages only out of a document opened for
        ''' import, so other goes through a stream first.
        ''' </summary>
        Public Sub Append(ByVal other As Doc)
            Using stream As New MemoryStream()
                other.document.Save(stream, False)
                Dim source As PdfDocument = PdfReader.Open(stream, PdfDocumentOpenMode.Import)
                For Each sourcePage As PdfPage In source.Pages
                    document.AddPage(sourcePage)
                Next
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A rectangle in points, written as "left bottom right top".
    ''' </summary>
    Public Class XRect
        Private left, bottom, right, top As Double

        Public Property [String]() As String
            Get
                Return left & " " & bottom & " " & right & " " & top
            End Get
            Set(ByVal value As String)
                Dim parts() As String = value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                left = parts(0) : bottom = parts(1) : right = parts(2) : top = parts(3)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Licence calls of the engine. PDFsharp needs no licence, so these keep nothing.
    ''' </summary>
    Public Class XSettings
        Public Shared License As String

        Public Shared Sub InstallRedistributionLicense(ByVal key As String)
        End Sub

        Public Shared Sub InstallSystemLicense(ByVal key As String)
        End Sub

        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
