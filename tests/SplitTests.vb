Imports System.IO

''' <summary>
''' The Split tab of the work screen, clsSplit behind it and the PDF engine's stand-in.
''' </summary>
<Collection("Program")>
Public Class SplitTests
    ''' <summary>
    ''' The message of every successful split. Merge's message is different, because it names the
    ''' saved file.
    ''' </summary>
    Private Const Done As String = "File processing complete successfully."

    ''' <summary>
    ''' Starts the program and browses to a new 10-page source.
    ''' </summary>
    Private Shared Function Browse(ByVal session As Session) As Form1
        ' The file dialog's answer is queued before Browse is clicked, so it opens on the new
        ' 10-page source.
        Dim work As Form1 = session.Start()
        session.Dialogs.Answer(Dialogs.FileName(session.MakePdf("ten.pdf", 10)))
        work.btnBrowseFile.PerformClick()
        work.chkusername.Checked = True
        Return work
    End Function

    ''' <summary>
    ''' This chooses the page range option and splits by the given spec.
    ''' </summary>
    Private Shared Sub SplitBySpec(ByVal work As Form1, ByVal spec As String)
        work.rdopagerng.Checked = True
        work.txtpagerange.Text = spec
        work.btnSplit.PerformClick()
    End Sub

    ''' <summary>
    ''' Only files named ten_*.pdf in the session folder count as parts, so the source ten.pdf is
    ''' left out. Sorting makes the order fixed.
    ''' </summary>
    Private Shared Function Outputs(ByVal session As Session) As String()
        Return Directory.GetFiles(session.Folder, "ten_*.pdf").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub BrowseShowsTheSourceItsFolderAndItsName()
        Using session As New Session()
            Dim work As Form1 = Browse(session)
            Dim source As String = Path.Combine(session.Folder, "ten.pdf")
            Assert.Equal(source, work.txtFileName.Text)
            ' After browsing, the destination is the source's folder with a trailing "/", the base
            ' name is the source's file name, and the preview shows the source. Browsing to a
            ' one-page file is refused with a message.
            Assert.Equal(session.Folder & "/", work.txtDestination.Text)
            Assert.Equal("ten.pdf", work.txtbasefile.Text)
            Assert.Equal(source, work.pdfPreview.Text)
            Assert.Empty(session.Dialogs.Messages)

            session.Dialogs.Answer(Dialogs.FileName(session.MakePdf("one.pdf", 1)))
            work.btnBrowseFile.PerformClick()
            Assert.StartsWith("No Action can be taken on a single page file", session.Dialogs.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub SplitEveryNPagesWritesPartsOfNPagesTheLastShorter()
        Using session As New Session()
            Dim work As Form1 = Browse(session)
            ' Splitting 10 pages into parts of 4 gives pages 1-4, 5-8 and 9-10, in parts numbered
            ' from 1. The Join checks that the please-wait thread ends within 5 seconds.
            work.txtpage.Text = "4"
            work.btnSplit.PerformClick()
            Assert.Equal({"ten_1.pdf", "ten_2.pdf", "ten_3.pdf"}, Outputs(session))
            Assert.Equal({1, 2, 3, 4}, Session.Pages(Path.Combine(session.Folder, "ten_1.pdf")))
            Assert.Equal({5, 6, 7, 8}, Session.Pages(Path.Combine(session.Folder, "ten_2.pdf")))
            Assert.Equal({9, 10}, Session.Pages(Path.Combine(session.Folder, "ten_3.pdf")))
            Assert.Equal({Done}, session.Dialogs.Messages)
            Assert.True(pdf.pleaseWaitThread.Join(5000), "the please-wait box is still open")
        End Using
    End Sub

    <Fact>
    Public Sub SplitByPageSpecWritesAPartPerGroup()
        Using session As New Session()
            ' Groups split by ";" each make one part, numbered from 0. "1-3,5" gives 1, 2, 3, 5.
            ' "2-10 odd" gives the odd pages 3, 5, 7, 9. "5-3,9-10" gives 5, 4, 3, 9, 10, because
            ' a reversed range runs backwards.
            SplitBySpec(Browse(session), "1-3,5;2-10 odd;5-3,9-10")
            Assert.Equal({"ten_0.pdf", "ten_1.pdf", "ten_2.pdf"}, Outputs(session))
            Assert.Equal({1, 2, 3, 5}, Session.Pages(Path.Combine(session.Folder, "ten_0.pdf")))
            Assert.Equal({3, 5, 7, 9}, Session.Pages(Path.Combine(session.Folder, "ten_1.pdf")))
            Assert.Equal({5, 4, 3, 9, 10}, Session.Pages(Path.Combine(session.Folder, "ten_2.pdf")))
            Assert.Equal({Done}, session.Dialogs.Messages)
            Assert.Empty(Directory.GetFiles(".", "temp*.pdf"))
            Assert.True(pdf.pleaseWaitThread.Join(5000), "the please-wait box is still open")
        End Using
    End Sub

    ''' <summary>
    ''' Each spec is a single group, so it writes ten_0.pdf alone. "8-20" is cut off at the 10th
    ''' page instead of being refused.
    ''' </summary>
    <Theory>
    <InlineData("4", "4")>
    <InlineData("3-6", "3 4 5 6")>
    <InlineData("6-3", "6 5 4 3")>
    <InlineData("9-10", "9 10")>
    <InlineData("2-9 even", "2 4 6 8")>
    <InlineData("2-9 odd", "3 5 7 9")>
    <InlineData("8-20", "8 9 10")>
    Public Sub PageSpecItems(ByVal spec As String, ByVal pages As String)
        Using session As New Session()
            SplitBySpec(Browse(session), spec)
            Assert.Equal(pages, String.Join(" ", Session.Pages(Path.Combine(session.Folder, "ten_0.pdf"))))
        End Using
    End Sub

    ''' <summary>
    ''' "1-2," ends in an empty item and stops the split without any message. "12" on its own is
    ''' past the end and gives the message. Neither case writes a part.
    ''' </summary>
    <Theory>
    <InlineData("1-2,", Nothing)>
    <InlineData("12", "Page range greater than number of pages in the document")>
    Public Sub APageSpecItemThatIsEmptyOrPastTheEndStopsTheSplit(ByVal spec As String, ByVal message As String)
        Using session As New Session()
            SplitBySpec(Browse(session), spec)
            Assert.Empty(Outputs(session))
            Assert.Equal(If(message Is Nothing, {}, {message}), session.Dialogs.Messages)
            Assert.True(pdf.pleaseWaitThread.Join(5000), "the please-wait box is still open")
        End Using
    End Sub

    <Fact>
    Public Sub SplitAndViewAddsATabPerPartAndPreviewsTheChosenOne()
        Using session As New Session()
            Dim work As Form1 = Browse(session)
            Dim source As String = Path.Combine(session.Folder, "ten.pdf")
            ' The source folder written as a network share, "\\tmp/...": its leading "\\" stays.
            work.txtDestination.Text = "\\" & session.Folder.TrimStart("/"c)
            work.txtpage.Text = "5"
            work.btnSplview.PerformClick()
            ' Tab titles, in order: the source first, then one tab per part.
            Dim tabs As Func(Of String()) = Function() work.TabPDFPreview.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray()
            Assert.Equal({"ten.pdf", "ten_1.pdf", "ten_2.pdf"}, tabs())
            ' After the split, Split and View previews the first part's tab.
            Assert.Equal(work.txtDestination.Text & "\ten_1.pdf", work.pdfPreview.Text)
            work.TabPDFPreview.SelectedIndex = 2
            Assert.Equal(Path.Combine(session.Folder, "ten_2.pdf"), Path.GetFullPath(work.pdfPreview.Text.Replace("\", "/")))
            work.TabPDFPreview.SelectedIndex = 0
            Assert.Equal(source, work.pdfPreview.Text)

            ' Browsing again removes the result tabs, two and then three, and shows the source alone.
            Dim browseAgain As Action = Sub()
                                            session.Dialogs.Answer(Dialogs.FileName(source))
                                            work.btnBrowseFile.PerformClick()
                                            Assert.Equal({"ten.pdf"}, tabs())
                                            Assert.Equal(source, work.pdfPreview.Text)
                                        End Sub
            browseAgain()
            work.chkusername.Checked = True
            work.txtpage.Text = "4"
            ' This second split, with parts of 4, makes three parts, so the browse that follows
            ' has to remove three tabs.
            work.btnSplview.PerformClick()
            browseAgain()
            ' Each of the two splits shows the success message once.
            Assert.Equal({Done, Done}, session.Dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub DestinationBrowseFolderOptionsAndCancel()
        Using session As New Session()
            Dim work As Form1 = Browse(session)
            Dim other As String = Directory.CreateDirectory(Path.Combine(session.Folder, "parts")).FullName
            ' Dialogs.Folder walks the tree down to "parts". The chosen destination has no
            ' trailing "/", unlike the source-folder default that the radio buttons later bring
            ' back.
            session.Dialogs.Answer(Dialogs.Folder(other))
            work.btnbrowse.PerformClick()
            Assert.Equal(other, work.txtDestination.Text)
            work.rdoinfolder.Checked = True
            work.rdosoucefolder.Checked = True
            Assert.Equal(session.Folder & "/", work.txtDestination.Text)
            ' Cancel has to empty all four split fields.
            work.btncancel.PerformClick()
            Assert.Equal({"", "", "", ""}, {work.txtFileName.Text, work.txtDestination.Text, work.txtbasefile.Text, work.txtpage.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TheTrialRefusesASplitIntoMoreThanThreeFiles()
        Using session As New Session()
            Dim work As Form1 = Browse(session)
            ' Parts of 3 pages on 10 pages would make four files, and "1;2;3;4" makes four groups.
            ' Both are refused with the same message, and no part is written.
            work.txtpage.Text = "3"
            work.btnSplit.PerformClick()
            SplitBySpec(work, "1;2;3;4")
            Dim refused As String = "You are only allowed to split into 3 files in Trial mode,for unlimited functionality, please purchase full version at http://www.vendor-site.example"
            Assert.Equal({refused, refused}, session.Dialogs.Messages)
            Assert.Empty(Outputs(session))
        End Using
    End Sub

    <Theory>
    <InlineData("base", "Destination File name not Choosen")>
    <InlineData("source", "Source File not selected")>
    <InlineData("destination", "Output Directory not selected")>
    <InlineData("", "Split By page not selected")>
    <InlineData("4x", "Split By page should be numeric")>
    <InlineData("11", "Split By page bigger than Total pages")>
    <InlineData("spec", "No Page Range field ")>
    Public Sub FieldChecksStopTheSplit(ByVal field As String, ByVal message As String)
        Using session As New Session()
            Dim work As Form1 = Browse(session)
            work.txtpage.Text = "4"
            ' Each case spoils one field after a valid browse with parts of 4. "", "4x" and "11"
            ' go into the pages box. "spec" chooses the page range option without filling in a
            ' range.
            Select Case field
                Case "base" : work.txtbasefile.Text = ""
                Case "source" : work.txtFileName.Text = ""
                Case "destination" : work.txtDestination.Text = ""
                Case "spec" : work.rdopagerng.Checked = True
                Case Else : work.txtpage.Text = field
            End Select
            work.btnSplit.PerformClick()
            Assert.Equal({message}, session.Dialogs.Messages)
            Assert.Empty(Outputs(session))
            ' The check requires that any please-wait thread has ended within 2 seconds, since
            ' each refusal happens before a part is written.
            Assert.True(pdf.pleaseWaitThread.Join(2000), "a please-wait box was left open")
        End Using
    End Sub
End Class
