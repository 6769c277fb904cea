' Builds and runs two PDF jobs from one window: merging a list of files into one document, and
' splitting one source file either every N pages or by typed page ranges. Merge entries live in
' the parallel arrays pdf.filename, pdf.totalPages, pdf.pageFrom and pdf.pageTo. AddFileCounter
' counts the entries, and an empty filename marks a free slot. Every add, remove, move or edit
' changes those arrays first and then calls refreshList, which packs them and rebuilds lstFiles,
' so list index and array index stay equal. Split state (source path, page count, mode) is held in
' form fields, and the actual work is handed to clsSplit. Trial limits come from encrypted
' settings that objLicenseDNADLL decrypts.
Imports System.IO

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lets the user pick one or more PDFs and hands every chosen path to loadList, which appends
    ''' them after the current entries.
    ''' </summary>
    Private Sub btnAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFiles.Click

        ' The same OFD dialog is reused by the split source picker, which reads only .FileName, so
        ' options set here carry over to that dialog.
        With OFD
            .CheckFileExists = True
            .CheckPathExists = True
            .ValidateNames = True
            .Multiselect = True
            .DereferenceLinks = True
            .Title = SelectFileTitle
            .Filter = "PDF files (*.pdf)|*.pdf"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                loadList(.FileNames)
            End If
        End With
    End Sub

#Region "Merge Variables"
    Private Const SelectFileTitle As String = "Select your PDF File"
    ''' <summary>
    ''' Number of entries in the merge list, which is also the next free slot in the pdf arrays. The
    ''' move-down limit and both merge checks depend on it, so each add, remove and clear must keep
    ''' it in step.
    ''' </summary>
    Dim AddFileCounter As Integer = 0
#End Region

#Region "Merge Methods"
    ''' <summary>
    ''' Reads each PDF to learn its page count and appends it with its whole range selected. A file
    ''' that cannot be read is left out, its slot freed, and the remaining files are still added.
    ''' </summary>
    Private Sub loadList(ByVal fileNames() As String)
        ' Approve files selected for addition to the merge list
        Try
            ' One Doc object is reused to read every selected file and is cleared once after the
            ' loop ends.
            Dim theDoc As New WebSupergoo.ABCpdf7.Doc
            Dim T As Integer

            ' Walks the selection from last to first, so entries are appended in the reverse of
            ' the order the dialog returned them.
            For T = (fileNames.Length - 1) To 0 Step -1
                pdf.filename(AddFileCounter) = fileNames(T)
                Try
                    theDoc.Read(pdf.filename(AddFileCounter))
                Catch ex As Exception
                    pdf.filename(AddFileCounter) = ""
                    ' The counter is not advanced, so the next readable file overwrites this
                    ' emptied slot.
                    Continue For
                End Try
                pdf.pageFrom(AddFileCounter) = 1

                'use data from document to fill in arrays
                pdf.totalPages(AddFileCounter) = theDoc.PageCount
                ' A new entry starts with its full range selected; for a 12-page file the label
                ' becomes "(1-12/12)".
                pdf.pageTo(AddFileCounter) = pdf.totalPages(AddFileCounter)
                Dim lvi As ListViewItem
                lvi = lstFiles.Items.Add("(" & pdf.pageFrom(AddFileCounter) & "-" & pdf.pageTo(AddFileCounter) & "/" & pdf.totalPages(AddFileCounter) & ")")
                lvi.SubItems.Add(fileNames(T))
                lvi = Nothing
                ' Only a successfully read file advances the counter, so it equals the number of
                ' entries that were added.
                AddFileCounter = AddFileCounter + 1
            Next
            theDoc.Clear()
            theDoc = Nothing
        Catch ex As Exception
            'ignore error
        End Try
    End Sub

    ''' <summary>
    ''' Packs the arrays so that every non-empty entry moves down to the lowest free index, then
    ''' rebuilds lstFiles from them in that order. For filenames {"a", "", "c"}, "c" moves to index
    ''' 1 and index 2 is blanked, giving {"a", "c", ""}. A vacated slot has only its filename
    ''' blanked; its page values stay, but every reader treats the slot as free because the filename
    ''' is empty.
    ''' </summary>
    Public Sub refreshList()
        ' Load information kept in pdf into lstFiles ListView
        Dim counter As Integer = 0
        Dim k As Integer
        Dim lvi As ListViewItem

        lstFiles.Items.Clear()
        ' Repopulate the list
        For k = 0 To pdf.filename.GetUpperBound(0) Step 1
            If pdf.filename(k) <> "" Then
                pdf.filename(counter) = pdf.filename(k)
                pdf.totalPages(counter) = pdf.totalPages(k)
                pdf.pageFrom(counter) = pdf.pageFrom(k)
                pdf.pageTo(counter) = pdf.pageTo(k)
                lvi = lstFiles.Items.Add("(" & pdf.pageFrom(counter) & "-" & pdf.pageTo(counter) & "/" & pdf.totalPages(counter) & ")")
                lvi.SubItems.Add(pdf.filename(counter))
                lvi = Nothing
                ' When k equals counter the entry was already in place, and blanking it would
                ' delete the entry just kept.
                If k <> counter Then
                    pdf.filename(k) = ""
                End If
                counter += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passes the selected row index to frmSelectMargeOpt, which matches the array index because
    ''' refreshList keeps the two aligned. After the dialog closes, the list is rebuilt so the
    ''' labels reflect the current array values.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lstFiles.SelectedItems.Count > 0 AndAlso lstFiles.SelectedItems(0).Index >= 0 Then
            Dim edit As New frmSelectMargeOpt(lstFiles.SelectedItems(0).Index)
            edit.ShowDialog()
            refreshList()
        Else
            MsgBox("Please select an item from the list.")
        End If
    End Sub

    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        If IsTrial Then
            ' Compares the entry count with the limit decrypted from the "m" setting; going over
            ' it stops the merge before any dialog is shown.
            If AddFileCounter > objLicenseDNADLL.Decrypt(MergeLimit) Then
                MsgBox("You are only allowed to merge  " & objLicenseDNADLL.Decrypt(MergeLimit).ToString() & " files in Trial mode,for unlimited functionality, please purchase full version at " & url, MsgBoxStyle.Information, "Trial Mode")
                Exit Sub
            End If
        End If

        Dim T As Integer
        ' A merge needs at least two entries, so with zero or one entry only the message is shown.
        If AddFileCounter > 1 Then
            ' Writes the displayed path of every row back into pdf.filename in display order
            ' before the whole array is passed to clsSplit.Merge.
            For T = 0 To (lstFiles.Items.Count - 1) Step 1
                pdf.filename(T) = lstFiles.Items(T).SubItems(1).Text
            Next

            Dim doMerge As New clsSplit
            Dim combinedDocName As String
            With SFD
                .OverwritePrompt = True
                .CheckPathExists = True
                .DefaultExt = "pdf"
                .InitialDirectory = CurDir()
                .Title = "Save PDF as"
                .Filter = "PDF files (*.pdf)|*.pdf"
                ' combinedDocName has not been assigned yet, so the save dialog opens with no
                ' preset file name.
                .FileName = combinedDocName
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' btnCancel2 clears the merge arrays, so it stays disabled while Merge reads
                    ' them.
                    btnCancel2.Enabled = False
                    combinedDocName = SFD.FileName
                    doMerge.Merge(pdf.filename, combinedDocName)
                    btnCancel2.Enabled = True
                End If
            End With
            showPreviewMerge(combinedDocName)
        Else
            MsgBox("Cannot Merge " & AddFileCounter & " file")
        End If
    End Sub
#End Region

#Region "Split Variables"

    ''' <summary>
    ''' Shown when the chosen source has exactly one page; the split buttons then stay disabled.
    ''' </summary>
    Private Const fileContainsOnePageErr As String = "No Action can be taken on a single page file . Please select files with multiple " & vbCrLf & " pages that require split  function to be performd"
    ''' <summary>
    ''' True after Split and View has added result tabs. While it is set, changing tabs points the
    ''' preview at the matching file.
    ''' </summary>
    Dim splitAndView As Boolean = False
    ''' <summary>
    ''' Page count of the current split source, read when the file is chosen. The validation and the
    ''' trial check compare against it.
    ''' </summary>
    Dim totalPage As Integer
    ''' <summary>
    ''' Selects the split mode: True splits by the ranges in txtpagerange, False splits every
    ''' txtpage pages.
    ''' </summary>
    Dim splitpageRange As Boolean = False
    ''' <summary>
    ''' Folder of the source file, with its trailing separator. It is the default destination and is
    ''' restored by the folder radio buttons.
    ''' </summary>
    Dim InitDestDirectory As String
    Dim sourceFileName As String
    Dim sourceFilePath As String

#End Region

#Region "Split Methods"
    ''' <summary>
    ''' Lets the user pick a file-system folder as the split destination and puts its path in
    ''' txtDestination.
    ''' </summary>
    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        Dim bff As New BrowseForFolder()
        bff.Description = "Please select a distination folder:"
        bff.StartPath = BrowseForFolder.Locations.MyComputer
        bff.Style = BrowseForFolder.Styles.RestrictToFilesystem
        If bff.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDestination.Text = bff.Path
        End If
    End Sub

    ''' <summary>
    ''' Chooses the split source and resets all split inputs. It reads the page count, swaps the
    ''' preview tabs over to the new file, and enables Split only when the file has more than one
    ''' page. Any failure along the way, such as an unreadable PDF, is shown as a message box.
    ''' </summary>
    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
        Try
            Dim theDoc As New WebSupergoo.ABCpdf7.Doc
            Dim temp() As String
            With OFD
                theDoc.Clear()
                .CheckFileExists = True
                .CheckPathExists = True
                .ValidateNames = True
                .DereferenceLinks = True
                .Title = SelectFileTitle
                .Filter = "PDF files (*.pdf)|*.pdf"

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    txtpage.Text = ""
                    txtpagerange.Text = ""
                    txtbasefile.Text = ""
                    txtDestination.Text = ""
                    ' Both split buttons are disabled until the page count is known; only a file
                    ' with more than one page re-enables them.
                    btnSplit.Enabled = False
                    btnSplview.Enabled = False
                    sourceFilePath = .FileName
                    txtFileName.Text = sourceFilePath

                    ' The last "\"- or "/"-separated part is the file name: "C:\docs\a.pdf" gives
                    ' "a.pdf" and a destination of "C:\docs\", with the trailing separator kept.
                    temp = sourceFilePath.Split("\"c, "/"c)
                    sourceFileName = temp(temp.GetUpperBound(0))

                    InitDestDirectory = sourceFilePath.Replace(sourceFileName, "")

                    theDoc.Read(sourceFilePath)
                    ' Reading the file here fills totalPage, which checkTextFields and the trial
                    ' checks rely on later.
                    totalPage = theDoc.PageCount
                    theDoc.Clear()
                    theDoc = Nothing

                    ' More than one tab means an earlier Split and View added result tabs; they
                    ' are removed, then the source tab is replaced by one for the new file.
                    If TabPDFPreview.TabCount > 1 Then
                        removePreFile()
                        TabPDFPreview.TabPages.RemoveAt(0)
                        TabPDFPreview.TabPages.Add(New Windows.Forms.TabPage(sourceFileName))
                    Else
                        TabPDFPreview.TabPages.RemoveAt(0)
                        TabPDFPreview.TabPages.Add(New Windows.Forms.TabPage(sourceFileName))
                    End If

                    showPreviewSplit(sourceFilePath)

                    txtbasefile.Text = ""
                    txtDestination.Text = InitDestDirectory
                    ' Result tabs from an earlier run were removed above, so tab switching must
                    ' not navigate to old split paths.
                    splitAndView = False
                    chkusername.Checked = False

                    If totalPage = 1 Then
                        MsgBox(fileContainsOnePageErr, MsgBoxStyle.OkOnly, "Message")
                    Else
                        btnSplit.Enabled = True
                        ' Split and View also depends on the pdf.IsARInstalled check.
                        If pdf.IsARInstalled() Then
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
    ''' Shows the pleasewait dialog modally. It runs on its own thread so the dialog stays up while
    ''' the split runs on the UI thread, and it returns only when the dialog closes.
    ''' </summary>
    Private Sub BackgroundProcess()
        Dim waitBox As New pleasewait()
        waitBox.ShowDialog()
    End Sub

    Private Sub btnSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplit.Click

        If IsTrial Then
            ' The number of ";"-separated parts is taken as the number of ranges; "1-3;5" gives 2,
            ' and an empty box still gives 1.
            Dim pagerange() As String = txtpagerange.Text.Split(";")
            Dim totalPageNo As Integer
            If Not IsNumeric(txtpage.Text) Then
                ' With no numeric page count, the ratio below becomes totalPage/totalPage = 1, so
                ' only the range count can exceed the limit.
                totalPageNo = totalPage
            Else : totalPageNo = Double.Parse(txtpage.Text)
            End If
            ' The ratio estimates the number of output files: 10 pages split every 3 gives 3.33. A
            ' typed 0 makes the double division Infinity, which always exceeds the limit.
            If pagerange.Length > objLicenseDNADLL.Decrypt(SplitLImit) Or CDbl(totalPage) / CDbl(totalPageNo) > objLicenseDNADLL.Decrypt(SplitLImit) Then
                MsgBox("You are only allowed to split into " & objLicenseDNADLL.Decrypt(SplitLImit).ToString() & " files in Trial mode,for unlimited functionality, please purchase full version at " & url, MsgBoxStyle.Information, "Trial Mode")
                Exit Sub
            End If
        End If

        If checkTextFields() = True Then
            ' The thread is stored in pdf.pleaseWaitThread, where code outside this form can reach
            ' it, and it is started before the split so the wait dialog appears first.
            pdf.pleaseWaitThread = New System.Threading.Thread(AddressOf BackgroundProcess)
            pdf.pleaseWaitThread.Start()
            Dim s As New clsSplit
            Dim tempoutputfilename As String
            ' Every ".pdf" in the typed name is removed, so "report.pdf" becomes the base name
            ' "report".
            tempoutputfilename = Replace(txtbasefile.Text, ".pdf", "")
            btncancel.Enabled = False
            If Me.splitpageRange Then
                s.splitAndMerge(txtpagerange.Text, sourceFilePath, txtDestination.Text, tempoutputfilename)
            Else
                s.splitByNPages(sourceFilePath, txtDestination.Text, tempoutputfilename, txtpage.Text)
            End If
            ' After a split both buttons stay disabled until a new source file is chosen.
            btnSplit.Enabled = False
            btnSplview.Enabled = False
            btncancel.Enabled = True
        End If
    End Sub

    Private Sub chkusername_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkusername.CheckedChanged
        If chkusername.Checked Then
            ' Fills the base name from the source, such as "a.pdf", and the ".pdf" is removed when
            ' the split starts.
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

    Private Sub rdoinfolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoinfolder.CheckedChanged
        ' Restores the source folder whenever this option becomes unchecked; checking it leaves
        ' the destination as it is.
        If rdoinfolder.Checked Then
        Else
            txtDestination.Text = InitDestDirectory
        End If
    End Sub

    ''' <summary>
    ''' Switches between the two split modes, clearing both inputs and enabling only the box the
    ''' chosen mode reads.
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

    Private Sub rdopagerng_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdopagerng.CheckedChanged
        If rdopagerng.Checked Then
            splitpageRange = True
        Else : splitpageRange = False
        End If
    End Sub
#End Region

#Region "Both Merge and Split"
    ''' <summary>
    ''' Runs on every activation, including when this form regains focus after the edit dialog
    ''' closes. It re-checks whether Split and View can be offered and packs and redraws the merge
    ''' list.
    ''' </summary>
    Private Sub Form1_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If pdf.IsARInstalled = True Then
            btnSplview.Enabled = True
        Else : btnSplview.Enabled = False
        End If
        refreshList()
    End Sub

    ''' <summary>
    ''' Swaps the selected entry with the one above it in all four arrays, so the entry's path and
    ''' page values move together. The list is then rebuilt and the moved entry is selected again at
    ''' its new index.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        Dim intNewIndex, intOldIndex As Integer
        Dim temppageFrom, temppageTo, temptotalPages As Integer
        Dim tempfileName As String

        If lstFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Select item to move", "Select Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            intOldIndex = lstFiles.SelectedItems(0).Index
            intNewIndex = lstFiles.SelectedItems(0).Index
            ' An item already at the top has nowhere to go, so nothing happens.
            If intNewIndex > 0 And lstFiles.SelectedItems(0).Index > 0 Then
                intNewIndex -= 1

                temppageFrom = pdf.pageFrom(intNewIndex)
                temppageTo = pdf.pageTo(intNewIndex)
                temptotalPages = pdf.totalPages(intNewIndex)
                tempfileName = pdf.filename(intNewIndex)

                pdf.pageFrom(intNewIndex) = pdf.pageFrom(intOldIndex)
                pdf.pageTo(intNewIndex) = pdf.pageTo(intOldIndex)
                pdf.totalPages(intNewIndex) = pdf.totalPages(intOldIndex)
                pdf.filename(intNewIndex) = pdf.filename(intOldIndex)

                pdf.pageFrom(intOldIndex) = temppageFrom
                pdf.pageTo(intOldIndex) = temppageTo
                pdf.totalPages(intOldIndex) = temptotalPages
                pdf.filename(intOldIndex) = tempfileName

                refreshList()

                lstFiles.Items(intNewIndex).Selected = True
                lstFiles.Items(intNewIndex).EnsureVisible()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of btnMoveUp that swaps with the entry below. The last entry is at AddFileCounter - 1
    ''' and cannot move further.
    ''' </summary>
    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        Dim intNewIndex, intOldIndex As Integer
        Dim temppageFrom, temppageTo, temptotalPages As Integer
        Dim tempfileName As String

        If lstFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Select item to move", "Select Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            intOldIndex = lstFiles.SelectedItems(0).Index
            intNewIndex = lstFiles.SelectedItems(0).Index

            If intNewIndex < AddFileCounter - 1 And lstFiles.SelectedItems(0).Index >= 0 Then
                intNewIndex += 1

                temppageFrom = pdf.pageFrom(intNewIndex)
                temppageTo = pdf.pageTo(intNewIndex)
                temptotalPages = pdf.totalPages(intNewIndex)
                tempfileName = pdf.filename(intNewIndex)

                pdf.pageFrom(intNewIndex) = pdf.pageFrom(intOldIndex)
                pdf.pageTo(intNewIndex) = pdf.pageTo(intOldIndex)
                pdf.totalPages(intNewIndex) = pdf.totalPages(intOldIndex)
                pdf.filename(intNewIndex) = pdf.filename(intOldIndex)

                pdf.pageFrom(intOldIndex) = temppageFrom
                pdf.pageTo(intOldIndex) = temppageTo
                pdf.totalPages(intOldIndex) = temptotalPages
                pdf.filename(intOldIndex) = tempfileName

                refreshList()

                lstFiles.Items(intNewIndex).Selected = True
                lstFiles.Items(intNewIndex).EnsureVisible()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds every file in the chosen folder matching "*.pdf", including subfolders' files only if
    ''' GetFiles returned them; it searches only the top folder by default. An empty folder yields
    ''' an empty array, so loadList adds nothing.
    ''' </summary>
    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        Dim T As Integer
        Dim bff As New BrowseForFolder()
        bff.Description = "Please select a folder:"
        bff.StartPath = BrowseForFolder.Locations.MyComputer
        bff.Style = BrowseForFolder.Styles.RestrictToFilesystem
        If bff.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim directoryName As String
            directoryName = bff.Path
            Dim fi As New DirectoryInfo(directoryName)
            Dim fiArr As FileInfo() = fi.GetFiles("*.pdf")
            Dim aryFiles(fiArr.Length - 1) As String
            For T = 0 To (fiArr.Length - 1) Step 1
                aryFiles(T) = directoryName & "\" & fiArr(T).Name
            Next
            ' Make deal of selected file names
            loadList(aryFiles)
        End If
    End Sub

    ''' <summary>
    ''' Rejects any typed key that is neither a digit nor a control key such as Backspace, so
    ''' txtpage normally holds only digits.
    ''' </summary>
    Private Sub txtpage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpage.KeyPress
        If (Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the split inputs in a fixed order and stops at the first problem, showing a message
    ''' and moving focus to the field to fix. Because the result is assigned only at the end, each
    ''' Exit Function returns the function's default value, False. If an exception occurs, check is
    ''' still True and the function returns True.
    ''' </summary>
    Private Function checkTextFields() As Boolean
        Dim check As Boolean = True
        Try
            If txtbasefile.Text.Trim() = "" Then
                MsgBox("Destination File name not Choosen")
                txtbasefile.Focus()
                check = False
                Exit Function
            End If
            If txtFileName.Text.Trim = "" Then
                MsgBox("Source File not selected")
                btnBrowseFile.Focus()
                check = False
                Exit Function
            End If

            If txtDestination.Text.Trim = "" Then
                MsgBox("Output Directory not selected")
                btnbrowse.Focus()
                check = False
                Exit Function
            End If

            If splitpageRange = False Then
                ' Val("") is 0, so an empty box passes this test and is caught by the next one.
                ' With 10 pages, a value of 12 is rejected here.
                If Val(txtpage.Text) > totalPage Then
                    MsgBox("Split By page bigger than Total pages")
                    txtpage.Text = ""
                    txtpage.Focus()
                    check = False
                    Exit Function
                End If
                If txtpage.Text.Trim = "" Then
                    MsgBox("Split By page not selected")
                    txtpage.Text = ""
                    txtpage.Focus()
                    check = False
                    Exit Function
                End If
                If Not (IsNumeric(txtpage.Text)) Then
                    MsgBox("Split By page should be numeric")
                    txtpage.Text = ""
                    txtpage.Focus()
                    check = False
                    Exit Function
                End If
            End If
            If splitpageRange = True Then
                If txtpagerange.Text.Trim = "" Then
                    MsgBox("No Page Range field ")
                    txtpagerange.Focus()
                    check = False
                    Exit Function
                End If
            End If

        Catch ex As Exception

        End Try
        checkTextFields = check
    End Function
    ''' <summary>
    ''' Frees the selected slot, lets refreshList close the gap, and lowers the entry count. It then
    ''' selects the entry that was above the removed one; removing the first row makes that index
    ''' -1, and the resulting error is ignored.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim intIndexToRemove As Integer
        If lstFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Select item to remove", "Select Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            intIndexToRemove = lstFiles.SelectedItems(0).Index
            If intIndexToRemove > -1 Then
                pdf.filename(intIndexToRemove) = ""
                refreshList()
                AddFileCounter -= 1
                Try
                    lstFiles.Items(intIndexToRemove - 1).Selected = True
                    lstFiles.Items(intIndexToRemove - 1).EnsureVisible()
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
#End Region

#Region "Merge"

    ''' <summary>
    ''' Only after Split and View does switching tabs change the preview. Tab 0 shows the source,
    ''' and tab i shows pdf.splitFilePath(i - 1), so tab 2 opens the second result.
    ''' </summary>
    Private Sub TabPDFPreview_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPDFPreview.SelectedIndexChanged
        Try
            If splitAndView Then
                If TabPDFPreview.SelectedIndex = 0 Then
                    pdfPreview.Navigate(sourceFilePath)
                Else
                    Dim temp As String = pdf.splitFilePath(TabPDFPreview.SelectedIndex - 1)
                    pdfPreview.Navigate(temp)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same trial check and split as btnSplit, without the wait dialog. It then adds one tab per
    ''' non-empty result name and previews the first result file.
    ''' </summary>
    Private Sub btnSplview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplview.Click

        If IsTrial Then

            Dim pagerange() As String = txtpagerange.Text.Split(";")
            Dim totalPageNo As Integer
            If Not IsNumeric(txtpage.Text) Then
                totalPageNo = totalPage
            Else : totalPageNo = Double.Parse(txtpage.Text)
            End If
            If pagerange.Length > objLicenseDNADLL.Decrypt(SplitLImit) Or CDbl(totalPage) / CDbl(totalPageNo) > objLicenseDNADLL.Decrypt(SplitLImit) Then
                MsgBox("You are only allowed to split into " & objLicenseDNADLL.Decrypt(SplitLImit).ToString() & " files in Trial mode,for unlimited functionality, please purchase full version at " & url, MsgBoxStyle.Critical, "Trial Mode")
                Exit Sub
            End If
        End If

        If checkTextFields() = True Then
            Dim s As New clsSplit
            Dim tempoutputfilename As String
            tempoutputfilename = Replace(txtbasefile.Text, ".pdf", "")
            btncancel.Enabled = False
            If Me.splitpageRange Then
                s.splitAndMerge(txtpagerange.Text, sourceFilePath, txtDestination.Text, tempoutputfilename)
            Else
                s.splitByNPages(sourceFilePath, txtDestination.Text, tempoutputfilename, txtpage.Text)
            End If

            btnSplit.Enabled = False
            btnSplview.Enabled = False

            ' Result tabs are added only when previews are on; splitAndView is still set so later
            ' tab changes stay consistent.
            If pdf.showPreview Then
                Dim tabsPage As Windows.Forms.TabPage
                For j As Integer = 0 To pdf.splitFileNames.GetUpperBound(0) Step 1
                    If pdf.splitFileNames(j) <> "" Then
                        tabsPage = New Windows.Forms.TabPage(pdf.splitFileNames(j))
                        TabPDFPreview.Controls.Add(tabsPage)
                    End If
                Next
                showPreviewSplit(pdf.splitFilePath(0))
            End If
            btncancel.Enabled = True
            Me.splitAndView = True
        End If

    End Sub

    ''' <summary>
    ''' Clears every used pdf.splitFileNames slot and removes a result tab for each, so the next
    ''' Split and View adds tabs from an empty name list. The result tabs follow the source tab, so
    ''' each is removed at index 1. A failed tab removal is ignored so the names are still cleared.
    ''' </summary>
    Private Sub removePreFile()
        For i As Integer = 0 To pdf.splitFileNames.GetUpperBound(0) Step 1
            If pdf.splitFileNames(i) <> "" Then

                Try
                    TabPDFPreview.TabPages.RemoveAt(1)
                Catch ex As Exception

                End Try
                pdf.splitFileNames(i) = ""
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Previews the clicked entry, using the row index as the array index, which refreshList keeps
    ''' aligned.
    ''' </summary>
    Private Sub lstFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFiles.Click
        If lstFiles.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If lstFiles.SelectedItems(0).Index >= 0 Then
            showPreviewMerge(pdf.filename(lstFiles.SelectedItems(0).Index))
        End If

    End Sub

#End Region
#Region "Private Variables"
    ''' <summary>
    ''' License helper used to decide trial mode at load and to decrypt the trial limits.
    ''' </summary>
    Private objLicenseDNADLL As New LicenseDNA.LicenseKeyManagement
    ''' <summary>
    ''' The setting text is converted to Integer implicitly when the form is created.
    ''' </summary>
    Private productId As Integer = System.Configuration.ConfigurationSettings.AppSettings("productId")
    Private url As String = System.Configuration.ConfigurationSettings.AppSettings("productwebsite")
    Private IsTrial As Boolean = False
    ''' <summary>
    ''' Encrypted split limit read from the "s" setting; each check decrypts it before comparing.
    ''' </summary>
    Dim SplitLImit As String = Configuration.ConfigurationSettings.AppSettings("s")
    Dim MergeLimit As String = Configuration.ConfigurationSettings.AppSettings("m")
#End Region

    ''' <summary>
    ''' Registers the ABCpdf license settings before any Doc is created, hides the merge tab, and
    ''' sets trial mode when the product is not activated.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstFiles.Items.Clear()
        lstFiles.Refresh()
        WebSupergoo.ABCpdf7.XSettings.InstallRedistributionLicense("YOUR-ABCPDF-LICENSE-KEY")
        WebSupergoo.ABCpdf7.XSettings.InstallSystemLicense("YOUR-ABCPDF-LICENSE-KEY")
        WebSupergoo.ABCpdf7.XSettings.License = "YOUR-ABCPDF-LICENSE-KEY"
        WebSupergoo.ABCpdf7.XSettings.Register()
        TabMerge.Visible = False
        If Not objLicenseDNADLL.CheckIfProductIsInActivatedMode(productId.ToString()) Then
            IsTrial = True
        Else
            IsTrial = False
        End If
    End Sub

    ''' <summary>
    ''' Shows a merged or listed file in the merge preview. When previews are on but the
    ''' IsARInstalled check fails, it shows the local NA.htm page instead; when previews are off, it
    ''' shows NP.htm.
    ''' </summary>
    Public Sub showPreviewMerge(ByVal filename As String)
        If pdf.showPreview Then
            If pdf.IsARInstalled = True Then
                Me.AxWebMergePrev.Navigate(filename)
            Else : AxWebMergePrev.Navigate(AcReaderNotInstalled)
            End If
        Else
            AxWebMergePrev.Navigate(NoPreviewPage)
        End If
    End Sub
    ''' <summary>
    ''' Local pages in the application folder that show instead of a PDF when the reader is missing
    ''' or previews are off.
    ''' </summary>
    Private AcReaderNotInstalled As String = Application.StartupPath & "\NA.htm"
    Private NoPreviewPage As String = Application.StartupPath & "\NP.htm"
    Public Sub showPreviewSplit(ByVal previewFilename As String)
        Try
            Me.pdfPreview.Visible = True
            If pdf.showPreview Then
                If pdf.IsARInstalled = True Then
                    ' The Radioinside option embeds the file in pdfPreview; otherwise the file is
                    ' opened with its default program through Process.Start.
                    If Radioinside.Checked = True Then
                        pdfPreview.Navigate(previewFilename)
                    Else : Diagnostics.Process.Start(previewFilename)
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
    ''' Clears the split inputs but keeps the chosen source's page count and paths in the form
    ''' fields.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncancel.Click
        txtbasefile.Text = ""
        txtpage.Text = ""
        txtpagerange.Text = ""
        txtDestination.Text = ""
        txtbasefile.Text = ""
        txtFileName.Text = ""
        chkusername.Checked = False
    End Sub

    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel2.Click
        ' Blanks indexes 0 through 45000 of all four merge arrays, then resets the counter so the
        ' next add starts at slot 0.
        For k As Integer = 0 To 45000 Step 1
            pdf.filename(k) = ""
            pdf.totalPages(k) = 0
            pdf.pageFrom(k) = 0
            pdf.pageTo(k) = 0
        Next
        lstFiles.Items.Clear()
        AddFileCounter = 0
        refreshList()
    End Sub

    ''' <summary>
    ''' Releases the form's resources once it has closed.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dispose(True)
    End Sub

    Private Sub TabSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSplit.Click

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
