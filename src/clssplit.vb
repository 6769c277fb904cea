' Builds new PDF files from chosen pages of existing ones with the ABCpdf Doc class, and joins
' several PDFs into one. Every page extraction goes through splitToSingle, which returns a
' one-page copy of the source. The range, reverse, odd, even and single-page helpers append those
' copies into a destination that takes the source's media box, then save it. splitAndMerge parses
' a page specification into groups, writes each item to a temp file through one helper, then
' merges and deletes that group's temp files with mergeFiles; Merge follows the same temp-file
' flow. splitAndMerge and splitByNPages record each output in splitFileNames and splitFilePath by
' zero-based index and abort pleaseWaitThread before reporting completion.
Imports WebSupergoo.ABCpdf7
Imports System.Windows.Forms

Public Class clsSplit
    ''' <summary>
    ''' Separators of the page specification parsed by splitAndMerge: ';' starts a new output file,
    ''' ',' separates items within it, and '-' splits an item into a start and an end page.
    ''' </summary>
    Const fileSeparator As String = ";"
    Const pageSeparator As String = ","
    Const pageRangeIndicator As String = "-"
    ''' <summary>
    ''' Markers that may follow the end page of a range, as in '2-10even' or '1-9odd', to keep only
    ''' even or only odd page numbers.
    ''' </summary>
    Const oddSign As String = "odd"
    Const evenSign As String = "even"
    Const pageNumError As String = "Input Error in page number"

    ''' <summary>
    ''' Copies the whole source into a new Doc, then deletes every page but pageNumber. Until the
    ''' wanted page is reached, each deletion hits position 1; after that, each hits position 2.
    ''' With 4 pages and pageNumber 3: original pages 1 and 2 are deleted at position 1, page 3 then
    ''' sits at position 1 and is kept, and page 4 is deleted at position 2. If pageNumber is
    ''' outside 1 to pageCount, every iteration takes the delete branch.
    ''' </summary>
    Private Function splitToSingle(ByVal PDFSourceFile As WebSupergoo.ABCpdf7.Doc, _
                                    ByVal pageNumber As Integer) As WebSupergoo.ABCpdf7.Doc
        Dim srcDoc As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc
        Dim cnt As Integer
        Dim pageCount As Integer = PDFSourceFile.PageCount
        Dim startingPage As Integer
        srcDoc.Clear()
        srcDoc.Append(PDFSourceFile)
        startingPage = 1

        For cnt = 1 To pageCount
            srcDoc.PageNumber = startingPage
            If cnt <> pageNumber Then
                srcDoc.Delete(srcDoc.Page)
            Else
                ' The kept page now sits at position 1, so later deletions must target position 2,
                ' the page that follows it.
                startingPage = 2
            End If
        Next
        Return srcDoc
    End Function

    ''' <summary>
    ''' Writes pages firstPage to lastPage of the source to PDFDestinationFile in ascending order.
    ''' Bounds past the page count are never reached, so '3-99' on a 5-page file yields pages 3 to
    ''' 5. Each kept page costs a full copy of the source inside splitToSingle.
    ''' </summary>
    Private Sub normalSplit(ByVal PDFSourceFile As String, _
                        ByVal PDFDestinationFile As String, _
                        ByVal firstPage As Integer, _
                        ByVal lastPage As Integer)
        Dim pdf As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        pdf.Read(PDFSourceFile)
        Dim pdfTemp As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim desPdf As WebSupergoo.ABCpdf7.Doc
        Dim pCount As Integer
        pCount = pdf.PageCount
        desPdf = New WebSupergoo.ABCpdf7.Doc()
        ' The destination takes the source's media box as both its box and its drawing rect before
        ' any page is appended.
        desPdf.MediaBox.String = pdf.MediaBox.String
        desPdf.Rect.String = pdf.MediaBox.String
        Dim i As Integer
        For i = 1 To pCount
            If i >= firstPage And i <= lastPage Then
                desPdf.Append(splitToSingle(pdf, i))
            End If
        Next
        desPdf.Save(PDFDestinationFile)
        desPdf.Clear()
        pdf.Clear()
        desPdf = Nothing
        pdf = Nothing
    End Sub

    ''' <summary>
    ''' Expects firstPage to be above lastPage and appends pages counting down. For example,
    ''' firstPage 5 and lastPage 2 yields pages 5, 4, 3, 2 in that order.
    ''' </summary>
    Private Sub reverseSplit(ByVal PDFSourceFile As String, _
                             ByVal PDFDestinationFile As String, _
                             ByVal firstPage As Integer, _
                             ByVal lastPage As Integer)
        Dim pdf As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim desPdf As WebSupergoo.ABCpdf7.Doc
        Dim pCount As Integer
        Dim i As Integer
        pdf.Read(PDFSourceFile)
        pCount = pdf.PageCount
        desPdf = New WebSupergoo.ABCpdf7.Doc()
        desPdf.MediaBox.String = pdf.MediaBox.String
        desPdf.Rect.String = pdf.MediaBox.String
        If lastPage > pCount Then
            ' Returning here leaves no file at PDFDestinationFile; mergeFiles later passes over
            ' that entry when its read fails.
            MessageBox.Show("Page range greater than number of pages in the document")
            Return
        End If
        For i = firstPage To lastPage Step -1
            desPdf.Append(splitToSingle(pdf, i))
        Next
        desPdf.Save(PDFDestinationFile)
        desPdf.Clear()
        pdf.Clear()
        desPdf = Nothing
        pdf = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same walk as normalSplit but keeps only even page numbers inside the range, so 3 to
    ''' 9 gives pages 4, 6 and 8.
    ''' </summary>
    Private Sub evenSplit(ByVal PDFSourceFile As String, _
                            ByVal PDFDestinationFile As String, _
                            ByVal firstPage As Integer, _
                            ByVal lastPage As Integer)
        Dim pdf As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim desPdf As WebSupergoo.ABCpdf7.Doc
        Dim pCount As Integer
        pdf.Read(PDFSourceFile)
        pCount = pdf.PageCount
        desPdf = New WebSupergoo.ABCpdf7.Doc()
        desPdf.MediaBox.String = pdf.MediaBox.String
        desPdf.Rect.String = pdf.MediaBox.String
        Dim i As Integer
        For i = 1 To pCount
            If i >= firstPage And i <= lastPage Then
                If (i Mod 2 = 0) Then
                    desPdf.Append(splitToSingle(pdf, i))
                End If
            End If
        Next
        desPdf.Save(PDFDestinationFile)
        desPdf.Clear()
        pdf.Clear()
        desPdf = Nothing
        pdf = Nothing
    End Sub

    ''' <summary>
    ''' Counterpart of evenSplit that keeps odd numbers, so 2 to 8 gives pages 3, 5 and 7.
    ''' </summary>
    Private Sub oddSplit(ByVal PDFSourceFile As String, _
                         ByVal PDFDestinationFile As String, _
                         ByVal firstPage As Integer, _
                         ByVal lastPage As Integer)
        Dim pdf As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim desPdf As WebSupergoo.ABCpdf7.Doc
        Dim pCount As Integer
        pdf.Read(PDFSourceFile)
        pCount = pdf.PageCount
        desPdf = New WebSupergoo.ABCpdf7.Doc()
        desPdf.MediaBox.String = pdf.MediaBox.String
        desPdf.Rect.String = pdf.MediaBox.String
        Dim i As Integer
        For i = 1 To pCount
            If i >= firstPage And i <= lastPage Then
                If (i Mod 2 = 1) Then
                    desPdf.Append(splitToSingle(pdf, i))
                End If
            End If
        Next
        desPdf.Save(PDFDestinationFile)
        desPdf.Clear()
        pdf.Clear()
        desPdf = Nothing
        pdf = Nothing
    End Sub


    ''' <summary>
    ''' Writes the single page PageNo to PDFDestinationFile; the loop appends only when i equals
    ''' PageNo.
    ''' </summary>
    Private Sub singlePageSplit(ByVal PDFSourceFile As String, _
                            ByVal PDFDestinationFile As String, _
                            ByVal PageNo As Integer)
        Dim i As Integer
        Dim desPdf As WebSupergoo.ABCpdf7.Doc
        Dim pdf As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        pdf.Read(PDFSourceFile)
        Dim pageCount As Integer = pdf.PageCount

        If PageNo > pageCount Then
            MessageBox.Show("Warning: Page range greater than number of pages in the document")
            Return
        End If

        desPdf = New WebSupergoo.ABCpdf7.Doc()
        desPdf.MediaBox.String = pdf.MediaBox.String
        desPdf.Rect.String = pdf.MediaBox.String
        For i = 1 To pageCount
            If i = PageNo Then
                desPdf.Append(splitToSingle(pdf, i))
            End If
        Next
        desPdf.Save(PDFDestinationFile)
        desPdf.Clear()
        pdf.Clear()

        desPdf = Nothing
        pdf = Nothing
    End Sub

    ''' <summary>
    ''' Cuts the source into consecutive files of PageN pages each, named DestPDFFileName_1.pdf
    ''' upward inside PDFDestinationPath. j counts the pages in the open chunk, and reaching PageN
    ''' saves, clears and resets that chunk. With 10 pages and PageN 4, the files hold pages 1-4,
    ''' 5-8 and 9-10; the last one is written by the leftover step after the loop.
    ''' </summary>
    Public Sub splitByNPages(ByVal PDFSourceFile As String, _
                           ByVal PDFDestinationPath As String, _
                           ByVal DestPDFFileName As String, _
                           ByVal PageN As Integer)
        Dim i As Integer
        Dim desPdfFilePath As String
        Dim pageCount As Integer
        Dim splitPDF As WebSupergoo.ABCpdf7.Doc
        Dim sourcePDF As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim j As Integer
        Dim numOfOutputFiles As Integer

        sourcePDF.Read(PDFSourceFile)
        pageCount = sourcePDF.PageCount
        splitPDF = New WebSupergoo.ABCpdf7.Doc()

        For i = 1 To pageCount
            j = j + 1
            splitPDF.Append(splitToSingle(sourcePDF, i))
            If j = PageN Then
                numOfOutputFiles = numOfOutputFiles + 1
                ' Trimming a trailing backslash stops a destination path that already ends in one
                ' from producing a doubled separator; a leading "\\" of a network share stays.
                desPdfFilePath = PDFDestinationPath.TrimEnd("\"c) & "\" & DestPDFFileName & "_" & numOfOutputFiles & ".pdf"
                ' The name and path lists are zero-based, so output number k lands at index k - 1.
                splitFileNames(numOfOutputFiles - 1) = DestPDFFileName & "_" & numOfOutputFiles & ".pdf"
                splitFilePath(numOfOutputFiles - 1) = desPdfFilePath
                splitPDF.Save(desPdfFilePath)
                splitPDF.Clear()
                j = 0
            End If
        Next
        ' A nonzero j means a short final chunk remains; it takes the next number,
        ' numOfOutputFiles + 1, and the next free index, numOfOutputFiles.
        If j <> 0 Then
            desPdfFilePath = PDFDestinationPath.TrimEnd("\"c) & "\" & DestPDFFileName & "_" & numOfOutputFiles + 1 & ".pdf"
            splitFileNames(numOfOutputFiles) = DestPDFFileName & "_" & numOfOutputFiles + 1 & ".pdf"
            splitFilePath(numOfOutputFiles) = desPdfFilePath
            splitPDF.Save(desPdfFilePath)
        End If

        splitPDF.Clear()
        sourcePDF.Clear()

        splitPDF = Nothing
        sourcePDF = Nothing
        pleaseWaitThread.Abort()
        MsgBox("File processing complete successfully.")
    End Sub

    ''' <summary>
    ''' Appends each named file, in array order, into one document saved at PDFDestinationFile.
    ''' Slots left as Nothing compare equal to "" in Visual Basic, so the unused entries of a large
    ''' temp-name array are skipped. A file that fails to read or append is passed over silently.
    ''' The media box and rect are reset from each source before its append, so the last file read
    ''' sets the destination's box at save.
    ''' </summary>
    Private Sub mergeFiles(ByVal PDFSourceFiles() As String, ByVal PDFDestinationFile As String)
        Dim srcDoc As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim mergePDF As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        Dim i As Integer
        For i = 0 To PDFSourceFiles.GetUpperBound(0)
            If PDFSourceFiles(i) <> "" Then
                Try
                    srcDoc.Read(PDFSourceFiles(i))
                    mergePDF.MediaBox.String = srcDoc.MediaBox.String
                    mergePDF.Rect.String = srcDoc.MediaBox.String
                    mergePDF.Append(srcDoc)
                    ' Clearing srcDoc lets the same object read the next file.
                    srcDoc.Clear()
                Catch e As Exception
                End Try
            End If
        Next
        mergePDF.Save(PDFDestinationFile)
        mergePDF.Clear()
        srcDoc.Clear()

        mergePDF = Nothing
        srcDoc = Nothing
    End Sub

    ''' <summary>
    ''' Parses pageSpecification and writes one merged output per ';' group, named
    ''' destPDFFileName_0.pdf, _1.pdf and so on. For example, '1-3,7;10-8' writes _0 with pages 1,
    ''' 2, 3, 7 and _1 with pages 10, 9, 8. Each item becomes tempN.pdf in the current directory,
    ''' where N is its position within the group, through the helper its form selects.
    ''' </summary>
    Public Sub splitAndMerge(ByVal pageSpecification As String, _
                             ByVal sourcePDFFile As String, _
                             ByVal desPDFFilePath As String, _
                             ByVal destPDFFileName As String)
        Dim startPage As String
        Dim endPage As String
        Dim desPdfFile As String
        Dim fso As Object
        Dim pdf As WebSupergoo.ABCpdf7.Doc = New WebSupergoo.ABCpdf7.Doc()
        pdf.Read(sourcePDFFile)
        Dim fileGroups() As String
        Dim groupItems() As String
        Dim index As Integer
        Dim itemIndex As Integer
        Dim i As Integer
        fileGroups = pageSpecification.Split(fileSeparator)
        For index = 0 To fileGroups.GetUpperBound(0)
            ' Redeclared for each group, so temp names from an earlier group do not carry over;
            ' unused slots stay Nothing, which mergeFiles skips.
            Dim tempPDF(45000) As String
            groupItems = fileGroups(index).Split(pageSeparator)
            For itemIndex = 0 To groupItems.GetUpperBound(0)
                Dim itemBounds() As String
                itemBounds = groupItems(itemIndex).Split(pageRangeIndicator)
                ' An item without '-' is a single page, and both start and end are set to it.
                If itemBounds.GetUpperBound(0) = 0 Then
                    startPage = itemBounds(0)
                    endPage = startPage
                Else
                    startPage = itemBounds(0)
                    endPage = itemBounds(1)
                End If
                itemBounds = Nothing
                ' An empty item, as from a trailing ';', ends the whole run here without the
                ' completion message; outputs of earlier groups stay written.
                If startPage = "" Then pleaseWaitThread.Abort() : Return
                ' A start page past the source's page count also ends the run, after a message.
                If startPage > pdf.PageCount Then
                    pleaseWaitThread.Abort()
                    MessageBox.Show("Page range greater than number of pages in the document")
                    Return
                End If
                ' Branches are tried in order: equal bounds give one page; a numeric end below the
                ' start reverses; any other numeric end is an ascending range; a non-numeric end
                ' is an even range unless it contains 'odd'.
                If startPage = endPage Then
                    'Call the Split for single page split
                    Try
                        tempPDF(itemIndex) = "temp" & itemIndex & ".pdf"
                        singlePageSplit(sourcePDFFile, tempPDF(itemIndex), startPage)
                    Catch ex As Exception
                        MsgBox(pageNumError)
                    End Try
                ElseIf IsNumeric(endPage) Then
                    If Val(endPage) < Val(startPage) Then
                        'Call the Split for reverse split
                        Try
                            tempPDF(itemIndex) = "temp" & itemIndex & ".pdf"
                            reverseSplit(sourcePDFFile, tempPDF(itemIndex), startPage, endPage)
                        Catch ex As Exception
                            MsgBox(pageNumError)
                        End Try
                    Else
                        'Call the Split for normal split
                        Try
                            tempPDF(itemIndex) = "temp" & itemIndex & ".pdf"
                            normalSplit(sourcePDFFile, tempPDF(itemIndex), startPage, endPage)
                        Catch ex As Exception
                            MsgBox(pageNumError)
                        End Try
                    End If
                ElseIf endPage.IndexOf(oddSign) = -1 Then
                    ' For example, '2-10even' arrives here with the end '10even', which is reduced
                    ' to '10'.
                    endPage = endPage.Replace(evenSign, "").Trim()
                    'Call the Split for even page split
                    Try
                        tempPDF(itemIndex) = "temp" & itemIndex & ".pdf"
                        evenSplit(sourcePDFFile, tempPDF(itemIndex), startPage, endPage)
                    Catch ex As Exception
                        MsgBox(pageNumError)
                    End Try
                Else
                    endPage = endPage.Replace(oddSign, "").Trim()
                    'Call the Split for odd page split
                    Try
                        tempPDF(itemIndex) = "temp" & itemIndex & ".pdf"
                        oddSplit(sourcePDFFile, tempPDF(itemIndex), startPage, endPage)
                    Catch ex As Exception
                        MsgBox(pageNumError)
                    End Try
                End If
            Next
            ' Output names use the zero-based group index, unlike the one-based numbering in
            ' splitByNPages.
            desPdfFile = desPDFFilePath.TrimEnd("\"c) & "\" & destPDFFileName & "_" & index & ".pdf"
            mergeFiles(tempPDF, desPdfFile)
            ' The scripting FileSystemObject deletes the group's temp files after the merge has
            ' saved its output, so the next group can reuse the same names.
            fso = CreateObject("Scripting.FileSystemObject")
            For i = 0 To tempPDF.GetUpperBound(0)
                If (fso.FileExists(tempPDF(i))) Then
                    fso.DeleteFile(tempPDF(i), True)
                End If
            Next
            fso = Nothing
            splitFileNames(index) = destPDFFileName & "_" & index & ".pdf"
            splitFilePath(index) = desPdfFile
            tempPDF = Nothing
        Next
        pleaseWaitThread.Abort()
        MsgBox("File processing complete successfully.")
    End Sub

    ''' <summary>
    ''' Public entry for joining files. Each file gives only its pages pdf.pageFrom to pdf.pageTo of
    ''' the same slot, through a temp file as in splitAndMerge. The message reports the destination
    ''' path.
    ''' </summary>
    Public Sub Merge(ByVal filenames() As String, ByVal destPDFFileName As String)
        ' One temp slot per input; slots of empty file names stay Nothing and are skipped both by
        ' mergeFiles and by the cleanup loop.
        Dim tempPDF(filenames.GetUpperBound(0)) As String
        Dim fso As Object = CreateObject("Scripting.FileSystemObject")
        For i As Integer = 0 To filenames.GetUpperBound(0)
            If filenames(i) <> "" Then
                tempPDF(i) = "temp" & i & ".pdf"
                normalSplit(filenames(i), tempPDF(i), pdf.pageFrom(i), pdf.pageTo(i))
            End If
        Next
        mergeFiles(tempPDF, destPDFFileName)
        For Each temp As String In tempPDF
            If temp <> "" AndAlso fso.FileExists(temp) Then fso.DeleteFile(temp, True)
        Next
        MsgBox("File processing complete successfully" & vbNewLine & "File Saved in :" & destPDFFileName & " ")

    End Sub

End Class
