Imports System.IO

''' <summary>
''' The Merge tab of the work screen, its Edit dialog (frmSelectMargeOpt) and clsSplit.Merge.
''' </summary>
<Collection("Program")>
Public Class MergeTests

    ''' <summary>
    ''' Starts the program on the Merge tab and adds each file with Add Files.
    ''' </summary>
    Friend Shared Function AddFiles(ByVal session As Session, ByVal ParamArray files() As String) As Form1
        ' Start answers the welcome screen and returns the work screen it opened. Dialogs answers
        ' open dialogs in queue order, so each file's answer is queued just before its own Add
        ' Files click.
        Dim work As Form1 = session.Start()
        work.TabControl.SelectedTab = work.TabMerge
        For Each file As String In files
            session.Dialogs.Answer(Dialogs.FileName(file))
            work.btnAddFiles.PerformClick()
        Next
        Return work
    End Function

    Private Shared Function Listed(ByVal work As Form1) As String()
        ' A row is read as its text, "(from-to/total)", followed by the file name taken from the
        ' full path in subitem 1, for example "(1-10/10) ten.pdf".
        Return work.lstFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & Path.GetFileName(i.SubItems(1).Text)).ToArray()
    End Function

    ''' <summary>
    ''' This answers the Edit dialog by choosing the page range option, filling in the start and end
    ''' pages, and pressing OK. Dialogs closes any message box that a refused range brings up.
    ''' </summary>
    Private Shared Function Range(ByVal first As String, ByVal last As String) As Action(Of Form)
        Return Sub(f)
                   Dim edit As frmSelectMargeOpt = DirectCast(f, frmSelectMargeOpt)
                   edit.rdoPageRange.Checked = True
                   edit.txtstart.Text = first
                   edit.txtend.Text = last
                   edit.btnOk.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub AddFilesAndAddFolderListEachFileWithItsWholeRange()
        Using session As New Session()
            Dim work As Form1 = AddFiles(session, session.MakePdf("ten.pdf", 10))
            ' The added folder holds five.pdf and two files that are not PDFs: one with a .txt
            ' name and one with a .pdf name. Only five.pdf may join the list, after ten.pdf.
            Dim folder As String = Directory.CreateDirectory(Path.Combine(session.Folder, "more")).FullName
            File.Move(session.MakePdf("five.pdf", 5), Path.Combine(folder, "five.pdf"))
            File.WriteAllText(Path.Combine(folder, "notes.txt"), "not a PDF")
            File.WriteAllText(Path.Combine(folder, "broken.pdf"), "not a PDF")
            session.Dialogs.Answer(Dialogs.Folder(folder))
            work.btnAddFolder.PerformClick()
            ' The unreadable file is left out, whatever its place, and leaves no slot behind.
            Assert.Equal({"(1-10/10) ten.pdf", "(1-5/5) five.pdf"}, Listed(work))
            ' The stored path may be written with backslashes, so they become slashes and the path
            ' is made full before comparing. Slot 1 must hold five.pdf, and slot 2 must stay
            ' empty.
            Assert.Equal(Path.Combine(folder, "five.pdf"), Path.GetFullPath(pdf.filename(1).Replace("\", "/")))
            Assert.True(String.IsNullOrEmpty(pdf.filename(2)))
        End Using
    End Sub

    <Fact>
    Public Sub RemoveAndMovesKeepTheListAndTheArraysAlignedAndClearEmptiesThem()
        Using session As New Session()
            Dim work As Form1 = AddFiles(session, session.MakePdf("a.pdf", 1), session.MakePdf("b.pdf", 2), session.MakePdf("c.pdf", 3))
            ' Move Down on row 0 gives b, a, c. Move Up on row 2 then gives b, c, a. Remove on row
            ' 0 drops b, and the arrays have to shift with the list: slot 2 of filename empties,
            ' and totalPages reads 3, 1.
            work.lstFiles.Items(0).Selected = True
            work.btnMoveDown.PerformClick()
            Assert.Equal({"(1-2/2) b.pdf", "(1-1/1) a.pdf", "(1-3/3) c.pdf"}, Listed(work))
            work.lstFiles.Items(2).Selected = True
            work.btnMoveUp.PerformClick()
            Assert.Equal({"(1-2/2) b.pdf", "(1-3/3) c.pdf", "(1-1/1) a.pdf"}, Listed(work))
            ' Clearing the selection left by the moves makes Remove act on row 0 alone.
            work.lstFiles.SelectedItems.Clear()
            work.lstFiles.Items(0).Selected = True
            work.btnRemove.PerformClick()
            Assert.Equal({"(1-3/3) c.pdf", "(1-1/1) a.pdf"}, Listed(work))
            Assert.Equal({"c.pdf", "a.pdf", ""}, pdf.filename.Take(3).Select(Function(f) Path.GetFileName(f)))
            Assert.Equal({3, 1}, pdf.totalPages.Take(2))

            ' Clear has to empty both the list and every slot of pdf.filename.
            work.btnCancel2.PerformClick()
            Assert.Empty(Listed(work))
            Assert.All(pdf.filename, Sub(f) Assert.True(String.IsNullOrEmpty(f)))
        End Using
    End Sub

    <Fact>
    Public Sub MergeWritesTheFilesInListOrderEachWithItsEditedRange()
        Using session As New Session()
            ' five.pdf is made with first = 100, so its pages read 101 to 105 and cannot be
            ' mistaken for ten.pdf's pages 1 to 10.
            Dim work As Form1 = AddFiles(session, session.MakePdf("ten.pdf", 10), session.MakePdf("five.pdf", 5, 100))
            work.lstFiles.Items(0).Selected = True
            session.Dialogs.Answer(Range("2", "3"))
            work.btnEdit.PerformClick()
            Assert.Equal({"(2-3/10) ten.pdf", "(1-5/5) five.pdf"}, Listed(work))

            Dim merged As String = Path.Combine(session.Folder, "merged.pdf")
            session.Dialogs.Answer(Dialogs.FileName(merged))
            work.btnMerge.PerformClick()
            ' The expected output is pages 2 and 3 of ten.pdf, then all of five.pdf, in list
            ' order. The success message ends in a space, the merged file goes to the preview, and
            ' no temp*.pdf may remain in the working directory.
            Assert.Equal({2, 3, 101, 102, 103, 104, 105}, Session.Pages(merged))
            Assert.Equal("File processing complete successfully" & vbNewLine & "File Saved in :" & merged & " ", session.Dialogs.Messages.Single())
            Assert.Equal(merged, work.AxWebMergePrev.Text)
            Assert.Empty(Directory.GetFiles(".", "temp*.pdf"))
        End Using
    End Sub

    <Fact>
    Public Sub EditRefusesAnEmptyZeroTooLargeOrInvertedPage()
        Using session As New Session()
            Dim work As Form1 = AddFiles(session, session.MakePdf("ten.pdf", 10))
            work.lstFiles.Items(0).Selected = True
            ' Each refused range leaves the Edit dialog open for the next queued answer, and the
            ' seventh answer cancels it. A start of "" or "0" gives the same message. 11 is past
            ' the 10 pages, and a start of 5 with an end of 3 is inverted. The row has to keep its
            ' whole range.
            session.Dialogs.Answer(Range("", "3"), Range("0", "3"), Range("11", "3"), Range("2", ""), Range("2", "11"), Range("5", "3"),
                                   Sub(f) DirectCast(f, frmSelectMargeOpt).btnCancel.PerformClick())
            work.btnEdit.PerformClick()
            Assert.Equal({"Empty Start page no", "Empty Start page no", "Start page cannot bigger then total Pages",
                          "Empty End page No", "End  page cannot bigger then total Pages", "Start page cannot bigger then End page"}, session.Dialogs.Messages)
            Assert.Equal({"(1-10/10) ten.pdf"}, Listed(work))
        End Using
    End Sub

    <Fact>
    Public Sub MergeNeedsTwoFilesAndTheTrialAllowsThree()
        Using session As New Session()
            ' The first Merge, with one file listed, is refused. After the other three are added,
            ' four files are listed, which is over the trial's three, so the second Merge is
            ' refused too.
            Dim files As String() = Enumerable.Range(1, 4).Select(Function(i) session.MakePdf(i & ".pdf", 2)).ToArray()
            Dim work As Form1 = AddFiles(session, files(0))
            work.btnMerge.PerformClick()
            For Each file As String In files.Skip(1)
                session.Dialogs.Answer(Dialogs.FileName(file))
                work.btnAddFiles.PerformClick()
            Next
            work.btnMerge.PerformClick()
            Assert.Equal({"Cannot Merge 1 file",
                          "You are only allowed to merge  3 files in Trial mode,for unlimited functionality, please purchase full version at http://www.vendor-site.example"},
                         session.Dialogs.Messages)
            ' Except leaves only the .pdf files that are not sources, so an empty result shows
            ' that neither refused merge wrote anything.
            Assert.Empty(Directory.GetFiles(session.Folder, "*.pdf").Except(files))
        End Using
    End Sub
End Class
