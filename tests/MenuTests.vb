Imports System.Reflection

''' <summary>
''' frmMenu's menus, and the previews that View > Show Preview switches.
''' </summary>
<Collection("Program")>
Public Class MenuTests

    ''' <summary>
    ''' Start answers the welcome screen with Continue Trial, which opens one work screen, and each
    ''' menu click opens one more, so there are three MDI children. The test takes the second and
    ''' third as the Split and Merge screens, in the order they were opened. Exit has to dispose the
    ''' menu form and every work screen.
    ''' </summary>
    <Fact>
    Public Sub FileSplitAndMergeOpenWorkScreensOnTheirTabsAndExitEndsTheProgram()
        Using session As New Session()
            session.Start()
            session.Menu.mnuSplite.PerformClick()
            session.Menu.mnumerge.PerformClick()
            Dim screens As Form1() = session.Menu.MdiChildren.OfType(Of Form1)().ToArray()
            Assert.Equal(3, screens.Length)
            Assert.Same(screens(1).TabSplit, screens(1).TabControl.SelectedTab)
            Assert.Same(screens(2).TabMerge, screens(2).TabControl.SelectedTab)
            session.Menu.mnuexit.PerformClick()
            Assert.True(session.Menu.IsDisposed)
            Assert.All(screens, Sub(s) Assert.True(s.IsDisposed))
        End Using
    End Sub

    <Fact>
    Public Sub ShowPreviewTurnsThePreviewsOffAndOnAgain()
        Using session As New Session()
            Dim file As String = session.MakePdf("ten.pdf", 10)
            Dim work As Form1 = MergeTests.AddFiles(session, file)
            work.lstFiles.Items(0).Selected = True
            ' OnClick is protected on Control, so it is called through reflection. This raises the
            ' list's Click as a user's click would, with row 0 already selected.
            Dim clickList As Action = Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(work.lstFiles, {EventArgs.Empty})

            clickList()
            Assert.Equal(file, work.AxWebMergePrev.Text)
            session.Menu.menuShowPre.PerformClick()
            clickList()
            ' With the preview switched off, the merge pane is handed a page ending in "NP.htm"
            ' rather than the file. The second menu click switches the preview back on and leaves
            ' the item ticked.
            Assert.EndsWith("NP.htm", work.AxWebMergePrev.Text)
            session.Menu.menuShowPre.PerformClick()
            clickList()
            Assert.Equal(file, work.AxWebMergePrev.Text)
            Assert.True(session.Menu.menuShowPre.Checked)
        End Using
    End Sub
End Class
