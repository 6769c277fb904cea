' A dialog for choosing which pages of one merge entry are used. The index passed to the
' constructor selects the entry. Load copies that entry's range, file name and page count from the
' pdf arrays into the fields and text boxes. OK writes a validated range back to pdf.pageFrom and
' pdf.pageTo before closing, while Cancel closes without writing anything. The parameterless
' constructor leaves the index at 0.
Imports System
Public Class frmSelectMargeOpt
    Private fpageTo As Integer
    Private fpageFrom As Integer
    Private ffileName As String
    Private ftotalPage As Integer
    Private ID As Integer

    Public Sub New(ByVal listIndex As Integer)

        MyBase.New()
        ID = listIndex
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Val yields 0 for empty or non-numeric text, so a page number of 0 is rejected the same
        ' way as an empty box.
        If txtstart.Text.Trim = "" Or Val(txtstart.Text.Trim) = 0 Then
            MsgBox("Empty Start page no", MsgBoxStyle.Exclamation, "ERROR")
            txtstart.Focus()
            Exit Sub
        End If
        If Val(txtstart.Text) > ftotalPage Then
            MsgBox("Start page cannot bigger then total Pages", MsgBoxStyle.Exclamation, "ERROR")
            txtstart.Focus()
            Exit Sub
        End If

        If txtend.Text.Trim = "" Or Val(txtend.Text.Trim) = 0 Then
            MsgBox("Empty End page No", MsgBoxStyle.Exclamation, "ERROR")
            txtend.Focus()
            Exit Sub
        End If
        If Val(txtend.Text) > ftotalPage Then
            MsgBox("End  page cannot bigger then total Pages", MsgBoxStyle.Exclamation, "ERROR")
            txtend.Focus()
            Exit Sub
        End If
        ' Each box is first checked for being empty and for exceeding the page count, and only
        ' then are the two compared. Example with 10 total pages: start 3 and end 12 stop at the
        ' end check; start 8 and end 5 stop here; start 3 and end 8 are stored.
        If Val(txtstart.Text) > Val(txtend.Text) Then
            MsgBox("Start page cannot bigger then End page", MsgBoxStyle.Exclamation, "ERROR")
            txtstart.Focus()
            Exit Sub
        End If

        ' Only reached when 1 <= start <= end <= total pages.
        pdf.pageTo(ID) = CInt(Val(txtend.Text))
        pdf.pageFrom(ID) = CInt(Val(txtstart.Text))

        Me.Close()
    End Sub

    Private Sub rdoAllpage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAllpage.CheckedChanged
        If rdoAllpage.Checked = True Then
            ' All pages refills the boxes with the range read at Load, not 1 to the total page
            ' count, and locks them. Clearing the option unlocks the boxes but keeps whatever text
            ' they hold.
            txtstart.Text = CStr(fpageFrom)
            txtend.Text = CStr(fpageTo)
            txtstart.Enabled = False
            txtend.Enabled = False
        Else
            txtstart.Enabled = True
            txtend.Enabled = True
        End If
    End Sub

    Private Sub frmSelectMargeOpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ID must be a valid index into each of the four pdf arrays read here.
        fpageFrom = pdf.pageFrom(ID)
        fpageTo = pdf.pageTo(ID)
        ffileName = pdf.filename(ID)
        ftotalPage = pdf.totalPages(ID)
        txtstart.Text = CStr(fpageFrom)
        txtend.Text = CStr(fpageTo)
        lblfilename.Text = ffileName
        lblTotpagecount.Text = "Total Pages :" & CStr(ftotalPage)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Public Sub New()

        MyBase.New()
        InitializeComponent()

    End Sub

    Private Sub lblTotpagecount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTotpagecount.Click

    End Sub

    Private Sub txtstart_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtstart.KeyPress
        ' Digits and control keys such as Backspace pass through; any other key is swallowed,
        ' which keeps typed input numeric for Val.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then

            e.Handled = True

        End If
    End Sub

    Private Sub txtend_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtend.KeyPress
        ' Same key filter as the start box.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then

            e.Handled = True

        End If
    End Sub
End Class
