' One test a job, through the program's own windows as the program joins them, with
' the server replacement behind http_proxy.
<TestFixture, SingleThreaded>
Partial Public Class Jobs

    <Test, Order(1)>
    Public Sub StartShowsTheSplashThenTheLoginForm()
        Dim w = Started()
        Dim splash As Global.Norraria.Starter = Field(w, "starterform")
        ' By the time Started returns, the splash has reached "Ready", shown version 0.19 and been
        ' disposed, and the main window shows only the login/register panel.
        Assert.AreEqual("Ready", splash.Loading2.Text)
        Assert.AreEqual("version 0.19", splash.lblVersion.Text)
        Assert.IsTrue(splash.IsDisposed)
        Assert.IsTrue(w.Visible)
        Assert.IsTrue(w.pnlLoginRegister.Visible)
        Assert.IsFalse(w.pnlLoginError.Visible)
    End Sub

    <Test, Order(2)>
    Public Sub ConnectivityStatesAndRetry()
        Dim w = Started()
        ' After checkNetworkState(0), initLogin shows the error panel with the no-connection text
        ' and both retry buttons.
        Globals.checkNetworkState(0)
        Invoke(w, "initLogin")
        Assert.IsTrue(w.pnlLoginError.Visible)
        StringAssert.StartsWith("No Internet connection detected.", w.tbErrorMessage.Text)
        Assert.IsTrue(w.btnRetryYes.Visible And w.btnRetryNo.Visible)

        ' Setting m_nConnState directly selects the server-unreachable text without touching the
        ' network.
        Globals.m_nConnState = Globals.connStates.SERVERDOWN
        Invoke(w, "initLogin")
        StringAssert.StartsWith("Can't reach theNorraria server.", w.tbErrorMessage.Text)

        ' Retry re-checks the connection against the server replacement, which answers, so the
        ' state becomes ONLINE and the login panel returns.
        Tap(w.btnRetryYes)
        Assert.AreEqual(CInt(Globals.connStates.ONLINE), Globals.m_nConnState)
        Assert.IsFalse(w.pnlLoginError.Visible)
        Assert.IsTrue(w.pnlLogin.Visible)

        ' A separate window is used because Retry No disposes the window it belongs to, and w is
        ' still needed.
        Dim other As New Global.Norraria.Norraria()
        Tap(other.btnRetryNo)
        Assert.IsTrue(other.IsDisposed)
    End Sub

    ' Fills the sign-up form with valid values for the user newviewer.
    Private Sub fillSignUp(ByVal w As Global.Norraria.Norraria, ByVal mail As String)
        w.tbRUser.Text = "newviewer"
        w.tbRMail.Text = mail
        w.tbRPass.Text = "secret"
        w.tbRPassConfirm.Text = "secret"
        ' The country is picked by item text.
        w.cbCountry.SelectedItem = "Spain"
        w.tbRDOBYear.Text = "1980"
        w.tbRDOBMonth.Text = "5"
        ' The month and day stay unpadded in the request as a=1980-5-17.
        w.tbRDOBDay.Text = "17"
        ' Sex1 is the default; the test switches to Sex2 and expects s=female.
        w.RadioButtonSex1.Checked = True
        w.cbTerms.Checked = True
    End Sub

    <Test, Order(3)>
    Public Sub SignUpChecksEachFieldThenRegisters()
        Dim w = Started()
        Tap(w.bRegister)
        Assert.IsTrue(w.pnlSignUpForm.Visible)
        ' On an empty form, the first field checked is the user name.
        Tap(w.bRRegister)
        StringAssert.StartsWith("Username is missing.", w.tbErrorMessage.Text)
        Tap(w.bErrorOK)

        fillSignUp(w, "newviewer@mobiletv.example")
        w.RadioButtonSex2.Checked = True
        Tap(w.bRRegister)
        Assert.IsTrue(w.pnlRConfirm.Visible)
        StringAssert.Contains("User: newviewer", w.tbRConfirm.Text)
        Tap(w.bRConfirmYes)
        Assert.IsFalse(w.pnlSignUpForm.Visible)
        Assert.IsTrue(w.pnlLogin.Visible)
        ' The request sends fields in the order u, p as the MD5 of the password, e, a, s, c.
        StringAssert.Contains("ac=reg&u=newviewer&p=" & Globals.getMd5Hash("secret") & "&e=newviewer@mobiletv.example&a=1980-5-17&s=female&c=Spain", ServerLog())

        ' The same user name again is refused by the server, with its message.
        Tap(w.bRegister)
        ' A new mail address makes the user name the only clash, which only the server rejects,
        ' after Yes.
        fillSignUp(w, "other@mobiletv.example")
        Tap(w.bRRegister)
        Tap(w.bRConfirmYes)
        StringAssert.StartsWith("Username already exists.", w.tbErrorMessage.Text)
        Tap(w.bErrorOK)
        Tap(w.bRCancel)
        Assert.IsFalse(w.pnlSignUpForm.Visible)
    End Sub

    <Test, Order(4)>
    Public Sub LostPasswordGivesTheHintOrMailsInstructions()
        Dim w = Started()
        Tap(w.llLostPass)
        Assert.IsTrue(w.pnlLostPass.Visible)
        w.tbMailLostPass.Text = "not an address"
        Tap(w.bLostPass)
        Assert.AreEqual("e-mail does not seem to be valid", w.lLostPassText.Text)

        w.tbMailLostPass.Text = "maria@mobiletv.example"
        Tap(w.bLostPass)
        ' For this address the server returns the password hint; for the demo address it mails
        ' instructions instead.
        StringAssert.Contains("my dog's name", w.lLostPassText.Text)
        Tap(w.bLostPass)

        Tap(w.llLostPass)
        w.tbMailLostPass.Text = "demo@mobiletv.example"
        Tap(w.bLostPass)
        StringAssert.StartsWith("Instructions to recover your password have been sent", w.lLostPassText.Text)
        StringAssert.Contains("To: demo@mobiletv.example", Outbox())
        Tap(w.bLostPass)
    End Sub

    <Test, Order(5)>
    Public Sub LogInDownloadsTheListAndStartsAChannel()
        Dim w = Started()
        Tap(w.bLogin)
        Assert.IsTrue(w.pnlLoginError.Visible)
        StringAssert.StartsWith("Username or password do not match.", w.tbErrorMessage.Text)
        Tap(w.bErrorOK)

        w.tbUser.Text = "demo"
        w.tbPass.Text = "wrong"
        Tap(w.bLogin)
        ' The full sentence is compared, so any wording change breaks this assertion.
        Assert.AreEqual("Username or password do not match. Please re-type them again.", w.tbErrorMessage.Text)
        Tap(w.bErrorOK)

        w.tbPass.Text = "demo"
        ' Remember must be checked so that User and the password hash are stored, which the
        ' Order(21) test relies on.
        w.cbRemember.Checked = True
        ' Focus is put on the password box so that Enter submits the login, the way a user would.
        w.tbPass.Focus()
        Press(w, Keys.Enter)
        Assert.IsFalse(w.pnlLoginRegister.Visible)
        ' The server replacement offers 11 channels and 2 favourites. The first channel is started
        ' and reported with csel for id 1.
        Assert.AreEqual(11, Globals.m_aAllChannels.Count)
        Assert.AreEqual(2, Globals.m_aFavList.Count)
        Assert.AreEqual("demo", Stored("User"))
        Assert.AreEqual(Globals.getMd5Hash("demo"), Stored("Pass"))
        Assert.AreEqual("Canal Noticias", w.presentChannel(1))
        Assert.IsTrue(WaitFor(Function() w.CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsPlaying))
        StringAssert.Contains("csel channel 1:", ServerLog())
    End Sub
End Class
