Imports LicenseDNA

''' <summary>
''' Start and licence: the welcome screen, the trial, activation and the about box.
''' </summary>
<Collection("Program")>
Public Class StartTests

    ''' <summary>
    ''' Each test starts from the same first-run flow, and these asserts depend on the order of the
    ''' clicks made inside the callback.
    ''' </summary>
    <Fact>
    Public Sub FirstStartRegistersTheTrialAndOpensAWorkScreenOnTheSplitTab()
        ' The Using block disposes the session when the test ends, even if an assert fails first.
        Using session As New Session()
            Dim shown As String = Nothing
            ' Start hands the welcome screen to the callback as w and returns the work screen; the
            ' label is read after the continue click.
            Dim work As Form1 = session.Start(Sub(w)
                                                  w.btnContinueTrial.PerformClick()
                                                  shown = w.lblexp.Text
                                              End Sub)
            Assert.Equal("Free Trial Period Expires In: 9 days", shown)
            Assert.Same(work.TabSplit, work.TabControl.SelectedTab)
            ' Join waits up to 5000 ms and returns False if the please-wait thread is still
            ' running, so the test fails instead of hanging.
            Assert.True(pdf.pleaseWaitThread.Join(5000), "the please-wait box is still open")
            ' A new LicenseKeyManagement instance is used, so this checks what was stored rather
            ' than state held by the forms.
            Assert.True(New LicenseKeyManagement().CheckIfTrialKeyWasRegistered("61"))
        End Using
    End Sub

    <Fact>
    Public Sub LaterStartShowsTheDaysLeft()
        Using session As New Session()
            ' The first start registers the trial and its work screen is closed, so the second
            ' Start takes the later-start path with its different label wording.
            session.Start().Close()
            Dim shown As String = Nothing
            session.Start(Sub(w)
                              shown = w.lblexp.Text
                              w.btnContinueTrial.PerformClick()
                          End Sub)
            Assert.Equal("Trial Expires In: 9 days", shown)
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredTrialCannotContinueAndCloseEndsTheProgram()
        Using session As New Session()
            session.Start()
            ' Storing yesterday as the expiry date after a normal first start makes the next Run
            ' find an expired trial.
            Call New LicenseKeyManagement().StoreExpirationDateForTrialVersion(Date.Now.AddDays(-1), "61")
            Dim shown As String = Nothing, canContinue As Boolean = True
            Dim opened As Integer = session.Run(Sub(w)
                                                    shown = w.lblexp.Text
                                                    canContinue = w.btnContinueTrial.Enabled
                                                    ' PerformClick on a disabled button raises no click,
                                                    ' so the expected 0 from Run shows that continuing
                                                    ' opened nothing.
                                                    w.btnContinueTrial.PerformClick()
                                                    w.btnclose.PerformClick()
                                                End Sub)
            Assert.Equal("Product Expired", shown)
            Assert.False(canContinue)
            Assert.Equal(0, opened)
            Assert.True(session.Menu.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ClockMovedBackSinceTheLastStartDeniesTheTrial()
        Using session As New Session()
            session.Start()
            ' A last-access date one day ahead of now makes the current clock appear to have moved
            ' back.
            Call New LicenseKeyManagement().WriteLastAccessDate("61", Date.Now.AddDays(1))
            Dim shown As String = Nothing, canContinue As Boolean = True
            session.Run(Sub(w)
                            shown = w.lblexp.Text
                            canContinue = w.btnContinueTrial.Enabled
                            w.btnclose.PerformClick()
                        End Sub)
            Assert.Equal("Clock was moved back, Access to Trial version denied", shown)
            Assert.False(canContinue)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationAsksForAKeyRefusesAnyKeyAndValidationNeedsTheInternet()
        Using session As New Session()
            ' Session.Dialogs keeps messages in the order shown: an empty key, then an invalid
            ' key, then activation with an order number.
            session.Start(Sub(w)
                              w.btnactivatemanual.PerformClick()
                              w.txtLicenseKey.Text = "ABCDE-12345-FGHIJ"
                              w.btnactivatemanual.PerformClick()
                              w.txtOrderNumber.Text = "1001"
                              w.btnActivate.PerformClick()
                              w.btnContinueTrial.PerformClick()
                          End Sub)
            Assert.Equal({"Please provide Activation key that we have provided you online",
                          "We can not activate this product, Code is not valid",
                          "This Requires Internet connection"}, session.Dialogs.Messages)
            ' Single fails unless exactly one about box is open; it must still read trial after
            ' the refused key.
            session.Menu.mnuabout.PerformClick()
            Assert.Equal("TRIAL LICENSE", session.Menu.MdiChildren.OfType(Of frmabout)().Single().lblLicenseInfo.Text)
        End Using
    End Sub
End Class
