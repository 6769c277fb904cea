' Runs a Windows form with two jobs: merging a list of PDF files into one, and splitting one PDF
' by page count or page range. The merge list lives in the shared pdf arrays (filename, pageFrom,
' pageTo, totalPages), indexed by list row. loadList fills them, and refreshList compacts them and
' redraws the rows. The move, remove and edit handlers change the arrays first and then call
' refreshList, so rows and slots stay in step. On the split side, choosing a source file reads its
' page count and resets the controls, checkTextFields gates each split, and clsSplit does the
' work. Previews go through showPreviewMerge and showPreviewSplit, which depend on pdf.showPreview
' and pdf.IsARInstalled.
Option Explicit On
Imports System.IO
Imports System.Threading
Imports WebSupergoo.ABCpdf7

Partial Public Class Form11

    ''' <summary>
    ''' Shown when the chosen source file has exactly one page; the split buttons then stay
    ''' disabled.
    ''' </summary>
    Const fileContainsOnePageErr As String = "No Action can be taken on a single page file . Please select files with multiple " & ControlChars.CrLf & " pages that require split  function to be performd"
    Const SelectFileTitle As String = "Select your PDF File"

    ''' <summary>
    ''' Set only after a Split and View run; until then, switching tabs does not navigate the
    ''' preview.
    ''' </summary>
    Private splitAndView As Boolean = False
    ''' <summary>
    ''' Page count of the current split source, read when the file is chosen and used to bound the
    ''' split-by-N value.
    ''' </summary>
    Private totalPage As Integer
    ''' <summary>
    ''' True selects splitAndMerge with the page range text; False selects splitByNPages with the
    ''' number in txtpage.
    ''' </summary>
    Private splitpageRange As Boolean = False
    ''' <summary>
    ''' Folder part of the source path; it becomes the default destination.
    ''' </summary>
    Private InitDestDirectory As String


    Private sourceFileName, sourceFilePath As String
    ''' <summary>
    ''' Number of files added to the merge list; it is also the next free slot in the pdf arrays
    ''' that loadList writes to.
    ''' </summary>
    Private AddFileCounter As Integer = 0
    ''' <summary>
    ''' Local pages shown in the preview browsers in place of a PDF when preview is impossible or
    ''' switched off.
    ''' </summary>
    Private AcReaderNotInstalled As String = Application.StartupPath & "\NA.htm"
    Private NoPreviewPage As String = Application.StartupPath & "\NP.htm"

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFiles.Click
        With OFD
            .CheckFileExists = True
            .CheckPathExists = True
            .ValidateNames = True
            .Multiselect = True
            .DereferenceLinks = True
            .Title = SelectFileTitle
            .Filter = "PDF files (*.pdf)|*.pdf"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                loadList(.FileNames)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Appends each readable PDF to the merge list, starting at slot AddFileCounter. Because the
    ''' loop runs backwards, selecting {a, b, c} with AddFileCounter 2 fills slot 2 with c, slot 3
    ''' with b and slot 4 with a. Each new entry covers the whole file, 1 to PageCount. Any other
    ''' error ends the loop silently, and the entries already added are kept.
    ''' </summary>
    Private Sub loadList(ByVal fileNames As String())
        Dim i As Integer
        Try
            Dim doc As New Doc
            ' One Doc is reused for every read. A file that cannot be read is left out, its slot
            ' freed, and the remaining files are still added.
            For i = fileNames.Length - 1 To 0 Step -1
                pdf.filename(AddFileCounter) = fileNames(i)
                Try
                    doc.Read(pdf.filename(AddFileCounter))
                Catch ex As Exception
                    pdf.filename(AddFileCounter) = ""
                    Continue For
                End Try
                pdf.pageFrom(AddFileCounter) = 1
                pdf.totalPages(AddFileCounter) = doc.PageCount

                pdf.pageTo(AddFileCounter) = pdf.totalPages(AddFileCounter)

                ' The row text has the form (from-to/total), for example "(1-12/12)"; the full
                ' path goes in sub-item 1, which btnMerge reads back.
                Dim lv As ListViewItem = Me.lstFiles.Items.Add("(" & pdf.pageFrom(AddFileCounter) & "-" & pdf.pageTo(AddFileCounter) & "/" & pdf.totalPages(AddFileCounter) & ")")
                lv.SubItems.Add(fileNames(i))
                lv = Nothing

                AddFileCounter += 1
            Next
            doc.Clear()
            doc = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Compacts the pdf arrays so that used slots are contiguous from 0, and rebuilds the list rows
    ''' in the same order. For example, filenames ["a", "", "b"] become ["a", "b", ""]: b is copied
    ''' down to k = 1 and its old slot is emptied. Only the filename marks a slot as used, so page
    ''' numbers left behind in a freed slot are ignored.
    ''' </summary>
    Public Sub refreshList()
        Dim i As Integer
        Dim k As Integer = 0
        Me.lstFiles.Items.Clear()

        For i = 0 To pdf.filename.GetUpperBound(0)
            If pdf.filename(i) <> "" Then
                pdf.filename(k) = pdf.filename(i)
                pdf.totalPages(k) = pdf.totalPages(i)
                pdf.pageFrom(k) = pdf.pageFrom(i)
                pdf.pageTo(k) = pdf.pageTo(i)

                Dim lv As ListViewItem = Me.lstFiles.Items.Add("(" & pdf.pageFrom(k) & "-" & pdf.pageTo(k) & "/" & pdf.totalPages(k) & ")")
                lv.SubItems.Add(pdf.filename(k))

                lv = Nothing


                ' Clearing the old slot when an entry moves keeps it from being listed a second
                ' time later in the same loop.
                If i <> k Then
                    pdf.filename(i) = ""
                End If
                k += 1
            End If
        Next
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Me.lstFiles.SelectedItems.Count > 0 AndAlso Me.lstFiles.SelectedItems(0).Index >= 0 Then
            ' The dialog gets the row index, which equals the pdf array slot because refreshList
            ' keeps them aligned. refreshList then redraws the row text from the arrays.
            Dim FormSelectPageRange As New frmSelectMargeOpt(Me.lstFiles.SelectedItems(0).Index)
            FormSelectPageRange.ShowDialog()
            refreshList()
        Else
            MsgBox("Please select an item from the list.")
        End If
    End Sub

    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        ' At least two added files are needed to merge.
        If AddFileCounter > 1 Then
            ' Copies the paths back from the list rows so the merge follows the visible row order.
            For i As Integer = 0 To Me.lstFiles.Items.Count - 1
                pdf.filename(i) = Me.lstFiles.Items(i).SubItems(1).Text
            Next

            Dim spl As New clsSplit
            Dim outfilename As String
            With SFD
                .OverwritePrompt = True
                .CheckPathExists = True
                .DefaultExt = "pdf"
                .InitialDirectory = CurDir()
                .Title = "Save PDF as"
                .Filter = "PDF files (*.pdf)|*.pdf"
                .FileName = outfilename
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The merge runs on the UI thread. The clear button stays disabled until it
                    ' returns, so the arrays cannot be wiped mid-merge.
                    btnCancel2.Enabled = False
                    outfilename = SFD.FileName
                    spl.Merge(pdf.filename, outfilename)
                    btnCancel2.Enabled = True
                End If
            End With
            showPreviewMerge(outfilename)
        Else
            MsgBox("Cannot Merge " & AddFileCounter & " file")
        End If

    End Sub

    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        Dim BrowseFolder As New BrowseForFolder()
        BrowseFolder.Description = "Please select a distination folder:"
        BrowseFolder.StartPath = BrowseForFolder.Locations.MyComputer
        BrowseFolder.Style = BrowseForFolder.Styles.RestrictToFilesystem
        If BrowseFolder.ShowDialog() = DialogResult.OK Then
            txtDestination.Text = BrowseFolder.Path
        End If
    End Sub
    ''' <summary>
    ''' Loads a new split source: it clears the split inputs, reads the page count, replaces the
    ''' preview tab, and enables splitting only for files with more than one page.
    ''' </summary>
    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
        Try

            Dim Doc As New Doc
            With OFD
                Doc.Clear()
                .CheckFileExists = True
                .CheckPathExists = True
                .ValidateNames = True
                .DereferenceLinks = True
                .Title = SelectFileTitle
                .Filter = "PDF files (*.pdf)|*.pdf"
                If .ShowDialog = DialogResult.OK Then
                    txtpage.Text = ""
                    txtpagerange.Text = ""
                    txtbasefile.Text = ""
                    txtDestination.Text = ""
                    btnSplit.Enabled = False
                    btnSplview.Enabled = False

                    sourceFilePath = .FileName
                    txtFileName.Text = sourceFilePath


                    ' The file name is the text after the last backslash. Removing it from the
                    ' path leaves the folder, so "C:\docs\a.pdf" gives "a.pdf" and "C:\docs\".
                    Dim s_Array() As String = sourceFilePath.Split("\"c)
                    sourceFileName = s_Array(s_Array.GetUpperBound(0))
                    InitDestDirectory = sourceFilePath.Replace(sourceFileName, "")


                    ' Reading the file here both checks it is a PDF and fetches totalPage. A read
                    ' failure jumps to the catch, which shows the error with the split buttons
                    ' still disabled.
                    Doc.Read(sourceFilePath)
                    totalPage = Doc.PageCount
                    Doc.Clear()
                    Doc = Nothing
                    ' More than one tab means previews from an earlier Split and View are still
                    ' shown. They are removed, then the source tab is replaced by one for the new
                    ' file.
                    If TabPDFPreview.TabCount > 1 Then

                        Call removePreFile()
                        TabPDFPreview.TabPages.RemoveAt(0)
                        TabPDFPreview.TabPages.Add(New TabPage(sourceFileName))

                    Else

                        TabPDFPreview.TabPages.RemoveAt(0)
                        TabPDFPreview.TabPages.Add(New TabPage(sourceFileName))

                    End If

                    showPreviewSplit(sourceFilePath)
                    txtbasefile.Text = ""
                    txtDestination.Text = InitDestDirectory
                    splitAndView = False
                    chkusername.Checked = False
                    If totalPage = 1 Then

                        MsgBox(fileContainsOnePageErr, MsgBoxStyle.OkOnly, "Message")

                    Else
                        btnSplit.Enabled = True
                        ' Split and View needs the reader for its in-form preview, so it is
                        ' enabled only when pdf.IsARInstalled reports it.
                        If pdf.IsARInstalled Then
                            btnSplview.Enabled = True
                        Else
                            btnSplview.Enabled = False
                        End If

                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the please-wait dialog modally on its own thread, which blocks in ShowDialog until the
    ''' dialog closes.
    ''' </summary>
    Private Sub BackgroundProcess()

        Dim ShowPW As New pleasewait()

        ShowPW.ShowDialog()

    End Sub

    Private Sub btnSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplit.Click

        If checkTextFields() Then
            ' The thread is kept in pdf.pleaseWaitThread rather than a local variable.
            pdf.pleaseWaitThread = New Thread(AddressOf BackgroundProcess)
            pdf.pleaseWaitThread.Start()
            Dim spl As New clsSplit
            Dim outfilename As String

            ' Strips ".pdf" from the base name, so "report.pdf" becomes "report"; the split code
            ' is given the bare name.
            outfilename = Replace(txtbasefile.Text, ".pdf", "")
            btncancel.Enabled = False

            If splitpageRange Then
                spl.splitAndMerge(txtpagerange.Text, sourceFilePath, txtDestination.Text, outfilename)
            Else
                spl.splitByNPages(sourceFilePath, txtDestination.Text, outfilename, CInt(txtpage.Text))
            End If
            ' Both split buttons stay off after a split; only choosing a new source file turns
            ' btnSplit on again.
            btnSplit.Enabled = False
            btnSplview.Enabled = False
            btncancel.Enabled = True
        End If
    End Sub

    Private Sub chkusername_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkusername.CheckedChanged
        If chkusername.Checked Then
            ' Uses the source file name, extension included; the split handlers strip ".pdf" from
            ' it.
            txtbasefile.Text = sourceFileName
        Else
            txtbasefile.Text = ""
        End If

    End Sub

    Private Sub rdosoucefolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdosoucefolder.CheckedChanged
        If rdosoucefolder.Checked Then
            txtDestination.Text = InitDestDirectory
        End If
    End Sub

    ''' <summary>
    ''' Leaving this option restores the source folder as the destination; checking it leaves the
    ''' text box as it is.
    ''' </summary>
    Private Sub rdoinfolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoinfolder.CheckedChanged
        If rdoinfolder.Checked Then

        Else
            txtDestination.Text = InitDestDirectory
        End If

    End Sub

    ''' <summary>
    ''' Switches between split-by-N and split-by-range and clears both inputs, so a value from the
    ''' other mode is never carried over.
    ''' </summary>
    Private Sub rdointofiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdointofiles.CheckedChanged
        If rdointofiles.Checked Then
            splitpageRange = False
            txtpage.Text = ""
            txtpage.Enabled = True
            txtpagerange.Text = ""
            txtpagerange.Enabled = False
        Else
            splitpageRange = True
            txtpage.Text = ""
            txtpage.Enabled = False
            txtpagerange.Text = ""
            txtpagerange.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the same flag as rdointofiles_CheckedChanged, so the two handlers agree whichever radio
    ''' button fires last.
    ''' </summary>
    Private Sub rdopagerng_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdopagerng.CheckedChanged
        If rdopagerng.Checked Then
            splitpageRange = True
        Else
            splitpageRange = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every activation, including the return from the edit dialog and from file dialogs.
    ''' It rechecks the reader and rebuilds the merge list each time.
    ''' </summary>
    Private Sub Form1_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If pdf.IsARInstalled() = True Then
            btnSplview.Enabled = True
        Else
            btnSplview.Enabled = False
        End If
        refreshList()
    End Sub

    ''' <summary>
    ''' Swaps the selected entry with the one above it across all four pdf arrays, redraws the list,
    ''' and reselects the moved entry at its new index. The first row cannot move up.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        If lstFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Select item to move", "Select Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim i As Integer = lstFiles.SelectedItems(0).Index
        Dim point As Integer = lstFiles.SelectedItems(0).Index

        If i > 0 And lstFiles.SelectedItems(0).Index > 0 Then
            i -= 1
            Dim temppageFrom As Integer
            Dim temppageTo As Integer
            Dim temptotalPages As Integer
            Dim tempfilename As String
            temppageFrom = pdf.pageFrom(i)
            temppageTo = pdf.pageTo(i)
            temptotalPages = pdf.totalPages(i)
            tempfilename = pdf.filename(i)

            pdf.pageFrom(i) = pdf.pageFrom(point)
            pdf.pageTo(i) = pdf.pageTo(point)
            pdf.totalPages(i) = pdf.totalPages(point)
            pdf.filename(i) = pdf.filename(point)

            pdf.pageFrom(point) = temppageFrom
            pdf.pageTo(point) = temppageTo
            pdf.totalPages(point) = temptotalPages
            pdf.filename(point) = tempfilename
            refreshList()

            lstFiles.Items(i).Selected = True
            lstFiles.Items(i).EnsureVisible()
        End If
    End Sub
    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        If lstFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Select item to move", "Select Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Dim i As Integer = lstFiles.SelectedItems(0).Index
        Dim point As Integer = lstFiles.SelectedItems(0).Index

        ' AddFileCounter - 1 is the last used slot, so the last row cannot move down.
        If i < AddFileCounter - 1 And lstFiles.SelectedItems(0).Index >= 0 Then
            i += 1
            Dim temppageFrom As Integer
            Dim temppageTo As Integer
            Dim temptotalPages As Integer
            Dim tempfilename As String
            temppageFrom = pdf.pageFrom(i)
            temppageTo = pdf.pageTo(i)
            temptotalPages = pdf.totalPages(i)
            tempfilename = pdf.filename(i)

            pdf.pageFrom(i) = pdf.pageFrom(point)
            pdf.pageTo(i) = pdf.pageTo(point)
            pdf.totalPages(i) = pdf.totalPages(point)
            pdf.filename(i) = pdf.filename(point)

            pdf.pageFrom(point) = temppageFrom
            pdf.pageTo(point) = temppageTo
            pdf.totalPages(point) = temptotalPages
            pdf.filename(point) = tempfilename
            refreshList()

            lstFiles.Items(i).Selected = True
            lstFiles.Items(i).EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Adds every *.pdf directly inside the chosen folder. An empty folder gives a zero-length
    ''' array, and loadList then adds nothing.
    ''' </summary>
    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        Dim BrowseFolder As New BrowseForFolder()
        BrowseFolder.Description = "Please select a folder:"
        BrowseFolder.StartPath = BrowseForFolder.Locations.MyComputer
        BrowseFolder.Style = BrowseForFolder.Styles.RestrictToFilesystem
        If BrowseFolder.ShowDialog() = DialogResult.OK Then
            Dim DirectoryPath As String = BrowseFolder.Path
            Dim diSourceDir As New DirectoryInfo(DirectoryPath)
            Dim arrFi As FileInfo() = diSourceDir.GetFiles("*.pdf")
            Dim temp(arrFi.Length - 1) As String
            For i As Integer = 0 To arrFi.Length - 1
                temp(i) = DirectoryPath & "\" & arrFi(i).Name
            Next
            loadList(temp)
        End If

    End Sub

    ''' <summary>
    ''' Typed input is limited to digits and control keys such as backspace; checkTextFields still
    ''' tests the value before a split.
    ''' </summary>
    Private Sub txtpage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpage.KeyPress
        If (Not Char.IsDigit(e.KeyChar)) And (Not Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the inputs in a fixed order, and the first failure shows its message, moves focus to
    ''' the field and returns False. In page-count mode the size test comes first. Val("") is 0, so
    ''' an empty box passes it and is caught by the empty test. With totalPage 10, an entry of "12"
    ''' fails as too big.
    ''' </summary>
    Private Function checkTextFields() As Boolean
        Dim flg As Boolean = True
        Try

            If txtbasefile.Text.Trim = "" Then

                MsgBox("Destination File name not Choosen")
                txtbasefile.Focus()

                flg = False

            ElseIf txtFileName.Text.Trim = "" Then

                MsgBox("Source File not selected")
                btnBrowseFile.Focus()

                flg = False


            ElseIf txtDestination.Text.Trim = "" Then

                MsgBox("Output Directory not selected")
                btnbrowse.Focus()

                flg = False

            Else
                If splitpageRange = False Then
                    If Val(txtpage.Text) > totalPage Then
                        MsgBox("Split By page bigger than Total pages")
                        txtpage.Text = ""
                        txtpage.Focus()

                        flg = False
                    ElseIf txtpage.Text.Trim = "" Then

                        MsgBox("Split By page not selected")
                        txtpage.Text = ""
                        txtpage.Focus()

                        flg = False
                    ElseIf Not IsNumeric(txtpage.Text) Then

                        MsgBox("Split By page should be numeric")
                        txtpage.Text = ""
                        txtpage.Focus()

                        flg = False
                    End If

                ElseIf splitpageRange = True Then
                    If txtpagerange.Text.Trim = "" Then
                        MsgBox("No Page Range field ")
                        txtpagerange.Focus()
                        flg = False
                    End If


                End If
            End If

        Catch ex As Exception

        End Try
        checkTextFields = flg
    End Function

    ''' <summary>
    ''' Frees the slot and lets refreshList close the gap, then selects the row above. When the
    ''' first row is removed, Items(-1) throws, the exception is swallowed, and no row is selected.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If Me.lstFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Select item to remove", "Select Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Dim i As Integer = Me.lstFiles.SelectedItems(0).Index

        If i > -1 Then
            pdf.filename(i) = ""
            refreshList()
            AddFileCounter = AddFileCounter - 1
            Try
                lstFiles.Items(i - 1).Selected = True
                lstFiles.Items(i - 1).EnsureVisible()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Tab 0 shows the source file; tab n shows pdf.splitFilePath(n - 1), which relies on
    ''' removePreFile and btnSplview adding tabs in array order.
    ''' </summary>
    Private Sub TabPDFPreview_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPDFPreview.SelectedIndexChanged
        Try
            If splitAndView Then
                If TabPDFPreview.SelectedIndex = 0 Then
                    pdfPreview.Navigate(sourceFilePath)
                Else
                    Dim tmpPrv As String = pdf.splitFilePath(TabPDFPreview.SelectedIndex - 1)
                    pdfPreview.Navigate(tmpPrv)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs the same split as btnSplit, but without the wait thread. When previews are on, it adds
    ''' one tab per output named in pdf.splitFileNames and previews the first output.
    ''' </summary>
    Private Sub btnSplview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplview.Click
        If checkTextFields() Then
            Dim i As Integer
            Dim spl As New clsSplit
            Dim outfileName As String
            outfileName = Replace(txtbasefile.Text, ".pdf", "")
            btncancel.Enabled = False
            If splitpageRange Then
                spl.splitAndMerge(txtpagerange.Text, sourceFilePath, txtDestination.Text, outfileName)
            Else
                spl.splitByNPages(sourceFilePath, txtDestination.Text, outfileName, CInt(txtpage.Text))
            End If
            btnSplit.Enabled = False
            btnSplview.Enabled = False

            If pdf.showPreview = True Then
                ' Empty names are skipped, so a tab is added only for outputs the split recorded.
                For i = 0 To pdf.splitFileNames.GetUpperBound(0)
                    If pdf.splitFileNames(i) <> "" Then

                        Dim tPage As New TabPage(pdf.splitFileNames(i))
                        TabPDFPreview.Controls.Add(tPage)
                    End If
                Next
                showPreviewSplit(pdf.splitFilePath(0))
            End If
            btncancel.Enabled = True
            splitAndView = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing splitFileNames makes the next Split and View start with no leftover tabs. The
    ''' result tabs follow the source tab, so each is removed at index 1.
    ''' </summary>
    Private Sub removePreFile()
        ' A failed RemoveAt is swallowed, so the name is still cleared and the loop goes on.
        Dim i As Integer
        For i = 0 To pdf.splitFileNames.GetUpperBound(0)
            If pdf.splitFileNames(i) <> "" Then
                Try
                    TabPDFPreview.TabPages.RemoveAt(1)
                Catch ex As Exception
                End Try
                pdf.splitFileNames(i) = ""
            End If
        Next
    End Sub

    Private Sub lstFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFiles.Click
        If Me.lstFiles.SelectedItems.Count = 0 Then Return
        If Me.lstFiles.SelectedItems(0).Index >= 0 Then
            ' The row index is used directly as the slot, which holds because refreshList keeps
            ' the two aligned.
            showPreviewMerge(pdf.filename(Me.lstFiles.SelectedItems(0).Index))
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstFiles.Items.Clear()
        lstFiles.Refresh()
        ' Set at load, before any click handler creates a Doc.
        XSettings.License = "YOUR-ABCPDF-LICENSE-KEY"
        Me.TabMerge.Visible = False
    End Sub
    ''' <summary>
    ''' Shows the file in the merge preview. The reader notice page replaces it when the reader is
    ''' missing, and the no-preview page when previews are off.
    ''' </summary>
    Public Sub showPreviewMerge(ByVal filename As String)
        If pdf.showPreview Then
            If pdf.IsARInstalled Then
                AxWebMergePrev.Navigate(filename)
            Else
                AxWebMergePrev.Navigate(AcReaderNotInstalled)
            End If
        Else
            AxWebMergePrev.Navigate(NoPreviewPage)
        End If
    End Sub
    ''' <summary>
    ''' Previews inside the form when Radioinside is checked. Otherwise it hands the file to the
    ''' system's associated application. Errors from either route are swallowed.
    ''' </summary>
    Public Sub showPreviewSplit(ByVal previewFilename As String)
        Try
            pdfPreview.Visible = True
            If pdf.showPreview Then
                If pdf.IsARInstalled Then
                    If Radioinside.Checked = True Then
                        pdfPreview.Navigate(previewFilename)
                    Else
                        System.Diagnostics.Process.Start(previewFilename)
                    End If
                Else
                    pdfPreview.Navigate(AcReaderNotInstalled)
                End If
            Else
                pdfPreview.Navigate(NoPreviewPage)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the split inputs only; sourceFilePath, totalPage and the preview tabs keep their
    ''' current state.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        txtbasefile.Text = ""
        txtpage.Text = ""
        txtpagerange.Text = ""
        txtDestination.Text = ""
        txtbasefile.Text = ""
        txtFileName.Text = ""
        chkusername.Checked = False
    End Sub

    ''' <summary>
    ''' Clears slots 0 through 45000 of each pdf array, so every array needs at least 45001
    ''' elements. refreshList then finds nothing to list.
    ''' </summary>
    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel2.Click
        For i As Integer = 0 To 45000
            pdf.filename(i) = ""
            pdf.totalPages(i) = 0
            pdf.pageFrom(i) = 0
            pdf.pageTo(i) = 0
        Next
        Me.lstFiles.Items.Clear()
        AddFileCounter = 0
        refreshList()
    End Sub
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Releases the form's resources once it has closed.
        Dispose(True)
    End Sub

    Private Sub TabSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSplit.Click

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the product site in the default browser through the shell.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.docsuite.example")
    End Sub
End Class
