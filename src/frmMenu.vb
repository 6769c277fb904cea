' The MDI parent menu of the application. On Load it shows the welcome dialog modally. It then
' either closes itself when pdf.endProduct is set, or opens a maximized Form1 child on its split
' tab. The split and merge menu items each open another Form1 child on the matching tab with an
' empty file list. Preview toggling and the about box read shared state on pdf and m_bEval, and
' closing the menu ends the whole application.
Option Strict Off
Option Explicit On 
Imports LicenseDNA
Public Class frmMenu

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Project Work "
    ''' <summary>
    ''' Each click creates a new Form1 child instead of reusing one that is open, so several work
    ''' screens can be open side by side.
    ''' </summary>
    Private Sub mnuSplite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSplite.Click
        Dim frm As Form1
        frm = New Form1
        frm.MdiParent = Me
        frm.Show()
        frm.TabControl.SelectedTab = frm.TabSplit
        frm.lstFiles.Items.Clear()
    End Sub


    Private Sub mnuexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuexit.Click
        Me.Close()
    End Sub

    Private Sub mnumerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnumerge.Click
        Dim frm As Form1
        frm = New Form1
        frm.MdiParent = Me
        frm.Show()
        ' Same as the split item, but this selects the merge tab.
        frm.TabControl.SelectedTab = frm.TabMerge
        frm.lstFiles.Items.Clear()
    End Sub

    Private Sub mnuabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuabout.Click
        Dim aboutForm As frmabout
        aboutForm = New frmabout

        ' m_bEval decides both the license text and whether the buy button is offered: False gives
        ' Full License with the buy button hidden.
        If m_bEval = False Then
            aboutForm.lblLicenseInfo.Text = "Full License"
            aboutForm.btnBuy.Visible = False

        Else
            aboutForm.lblLicenseInfo.Text = "Trial License"
            aboutForm.btnBuy.Visible = True
        End If

        aboutForm.MdiParent = Me
        aboutForm.Show()
        ' Set after Show so the about box is restored to normal size inside the MDI client.
        aboutForm.WindowState = FormWindowState.Normal

    End Sub

    Private Sub menuShowPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuShowPre.Click
        ' Unchecking always turns the preview off. Checking succeeds only when pdf.IsARInstalled
        ' reports Acrobat Reader; otherwise the item stays unchecked and a message explains why.
        If (menuShowPre.Checked = True) Then
            menuShowPre.Checked = False
            pdf.showPreview = False
        Else
            If pdf.IsARInstalled = True Then
                menuShowPre.Checked = True
                pdf.showPreview = True
            Else
                MsgBox("You have to install Acrobat Reader inorder to see the preview.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The welcome dialog is modal. If it leaves pdf.endProduct set, no work screen is created and
    ''' the menu closes once Load has returned.
    ''' </summary>
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmWel As Welcome2008
        frmWel = New Welcome2008()
        frmWel.ShowDialog()
        If pdf.endProduct Then
            BeginInvoke(New MethodInvoker(AddressOf Close))
            Exit Sub
        End If
        Try
            Dim frm As PDFSplitMerge.Form1
            frm = New PDFSplitMerge.Form1
            frm.MdiParent = Me
            frm.Show()
            frm.TabControl.SelectedTab = frm.TabSplit
            ' The first work screen fills the MDI client area and opens on the split tab.
            frm.WindowState = FormWindowState.Maximized
        Catch ex As Exception

        End Try
    End Sub



    Private Sub CheckSerialNumber(ByVal sSerialNumber As String, _
    ByVal sLicensee As String)

        ' Only stores the two values; no check of the serial is made here.
        m_sSerialNumber = sSerialNumber
        m_sLicensee = sLicensee

    End Sub 'CheckSerialNumber


    ''' <summary>
    ''' Joins two bytes into a 16-bit value and sign-extends it to an Integer: when bit 7 of HiByte
    ''' is set, the upper 16 bits are filled with ones. Example: LoByte 1 and HiByte &amp;H80 give
    ''' 32769, which Or &amp;HFFFF0000 turns into -32767. LoByte 1 and HiByte &amp;H12 give 4609,
    ''' which stays unchanged.
    ''' </summary>
    Private Function MakeWord(ByVal LoByte As Byte, ByVal HiByte As Byte) As Integer

        Dim iMS As Integer

        If (HiByte And &H80) Then
            iMS = &HFFFF0000
        Else
            iMS = 0
        End If

        Return (HiByte * 256 + LoByte) Or iMS

    End Function

    Private Sub frmMenu_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose(True)

        ' Application.Exit closes every open form and stops the message loop, so closing the menu
        ' quits the program rather than leaving child forms behind.
        Application.Exit()
    End Sub
#End Region
    Private m_bEval As Boolean = False
    Private m_sSerialNumber As String = ""
    Private m_sLicensee As String = ""

    Private Sub mnucontent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnucontent.Click
        ' The help page is opened through the shell from the Help folder beside the executable.
        Process.Start(Application.StartupPath & "\Help\PDF_Splitter_and_Merger.htm")
    End Sub

End Class
