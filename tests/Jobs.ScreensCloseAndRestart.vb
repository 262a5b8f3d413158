' News, profile and share; banner; update check; close; the next start.
Partial Public Class Jobs

    ''' <summary>
    ''' The test drives the ChanNews window opened from the properties button. Help and News are
    ''' told apart only by the text of the browser header label, and News must also leave the
    ''' browser panel visible.
    ''' </summary>
    <Test, Order(17)>
    Public Sub NewsProfileAndShare()
        Dim w = Started()
        Tap(w.PBShowProperties)
        Dim news = Opened(Of Global.Norraria.ChanNews)()
        Tap(news.PBHelpAbout)
        Assert.AreEqual("Help", news.lBrowser.Text)
        Tap(news.PBNews)
        Assert.AreEqual("News", news.lBrowser.Text)
        Assert.IsTrue(news.pnlBrowser.Visible)

        Tap(news.PBProfile)
        Assert.AreEqual("demo", news.lCurrentName.Text)
        ' The change-name link works in two taps: the first opens the entry and the second submits
        ' the typed name. The server's refusal of a taken name appears only after the confirmation
        ' is answered Yes.
        Tap(news.llChangeName)
        news.tbNewName.Text = "maria"
        Tap(news.llChangeName)
        Assert.AreEqual("Username Change", news.lErrorHeader.Text)
        Tap(news.bMessageYes)
        Assert.AreEqual("Username already exists.", news.tbErrorMessage.Text)
        Tap(news.bMessageOK)
        ' This uses the same two-tap pattern as the name change, but here the change succeeds, and
        ' the current-mail label must show the new address at once.
        Tap(news.llChangeMail)
        news.tbNewMail.Text = "demo.viewer@mobiletv.example"
        Tap(news.llChangeMail)
        Tap(news.bMessageYes)
        Assert.AreEqual("E-mail changed", news.tbErrorMessage.Text)
        Assert.AreEqual("demo.viewer@mobiletv.example", news.lCurrentMail.Text)
        Tap(news.bMessageOK)

        Tap(news.PBShare)
        Tap(news.bMail)
        news.tbFriendName.Text = "Ana"
        ' A destination without an @ is refused with the incorrect-address message. The corrected
        ' address gives "Mail sent", but the message reaches the outbox later, so the outbox is
        ' polled with WaitFor.
        news.tbTo.Text = "ana at home"
        Tap(news.bShare)
        Assert.AreEqual("Incorrect e-mail address", news.tbErrorMessage.Text)
        Tap(news.bMessageOK)
        news.tbTo.Text = "ana@mobiletv.example"
        Tap(news.bShare)
        Assert.AreEqual("Mail sent", news.tbErrorMessage.Text)
        Assert.IsTrue(WaitFor(Function() Outbox().Contains("To: ana@mobiletv.example")))
        Tap(news.bMessageOK)

        ' tbTo is not set before this first SMS share. The test expects whatever it holds to be
        ' refused as an incorrect phone number.
        Tap(news.bSMS)
        news.tbFriendName.Text = "Ana"
        Tap(news.bShare)
        Assert.AreEqual("Incorrect phone number", news.tbErrorMessage.Text)
        Tap(news.bMessageOK)
        news.tbTo.Text = "600111222"
        ' The SMS text is expected on standard output. Console.Out is therefore swapped for a
        ' StringWriter around the tap and restored in Finally, so a failing tap cannot leave later
        ' output going into this buffer.
        Dim printed As New IO.StringWriter()
        Dim console As IO.TextWriter = System.Console.Out
        System.Console.SetOut(printed)
        Try
            Tap(news.bShare)
        Finally
            System.Console.SetOut(console)
        End Try
        ' StartsWith lets the program append further text after the invitation sentence.
        StringAssert.StartsWith("SMS to 600111222: Hi Ana, demo has invited you to theNorraria.", printed.ToString())
        ' The share report reaches the server log after the tap returns, hence the polling.
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("share by sms from demo")))

        ' The random-start checkbox writes straight through to Globals.m_bRandomStart. Tapping
        ' twice checks both directions and leaves the flag off.
        Tap(news.cbOptionRandom)
        Assert.IsTrue(Globals.m_bRandomStart)
        Tap(news.cbOptionRandom)
        Assert.IsFalse(Globals.m_bRandomStart)
        Tap(news.PBBack)
        Assert.IsTrue(news.IsDisposed)
    End Sub

    <Test, Order(15)>
    Public Sub BannerStopsAndMutesThenHides()
        Dim w = Started()
        ' Playback must have started first, so that the stopped states below come from the banner
        ' rather than from a player that never ran.
        Assert.IsTrue(WaitFor(Function() w.CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsPlaying))
        Press(w, Keys.B)
        Assert.IsTrue(w.pnlBanner.Visible)
        ' Both player controls are checked, not only the current one.
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsStopped, w.AxWMP1.playState)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsStopped, w.AxWMP2.playState)
        Assert.IsTrue(w.CurrentAxWMP.settings.mute)

        ' One tick of the banner-off timer both hides the banner and unmutes the current player.
        Tick(w.tmrBannerOff)
        Assert.IsFalse(w.pnlBanner.Visible)
        Assert.IsFalse(w.CurrentAxWMP.settings.mute)
    End Sub

    <Test, Order(18)>
    Public Sub UpdateCheckDownloadsANewerVersion()
        Dim w = Started()
        ' Deleting the file first means the Exists poll can only pass through a fresh download by
        ' this tick.
        Dim update As String = IO.Path.Combine(Globals.m_strAppDir, "theNorrariap.upd")
        IO.File.Delete(update)
        Tick(w.tmrCheckUpdates)
        Assert.IsTrue(WaitFor(Function() IO.File.Exists(update)))
        StringAssert.StartsWith("theNorraria update 0.20", IO.File.ReadAllText(update))
        StringAssert.Contains("ac=sys&c=cpv", ServerLog())

        ' A list that could not be downloaded at login is fetched again.
        Globals.m_aAllChannels.Clear()
        ' Clearing the list and the parsed flag makes the same update-check tick fetch and parse
        ' the channel list again. The count is asserted without WaitFor, so it must be complete
        ' when Tick returns.
        w.allChanListParsed = False
        Tick(w.tmrCheckUpdates)
        Assert.AreEqual(11, Globals.m_aAllChannels.Count)
    End Sub

    <Test, Order(19)>
    Public Sub CloseSavesSaysByeAndLogsOut()
        Dim w = Started()
        ' Close is expected to show a Starter window saying goodbye, save the channel state
        ' "Stopped", the last channel and the volume, send a logout, and stop the player.
        w.Close()
        Dim bye = Opened(Of Global.Norraria.Starter)()
        Assert.IsTrue(bye.Loading3.Visible)
        Assert.AreEqual("Bye, Bye...", bye.Loading3.Text)
        Assert.AreEqual("Stopped", Stored("CurrentChannel"))
        Assert.AreEqual(Globals.m_strLastChanID, Stored("LastChanID"))
        Assert.AreEqual(Globals.m_nLastVolume.ToString(), Stored("LastVolume"))
        StringAssert.Contains("ac=lout", ServerLog())
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsStopped, w.CurrentAxWMP.playState)
        ' The main window survives Close; only the tmrDispose tick disposes it.
        Assert.IsFalse(w.IsDisposed)
        Tick(w.tmrDispose)
        Assert.IsTrue(w.IsDisposed)
        ' The goodbye window is not closed by the program within this test, so the test disposes
        ' it itself.
        bye.Dispose()
    End Sub
End Class

Partial Public Class Jobs

    <Test, Order(20)>
    Public Sub NextStartAfterAnUpdate()
        ' NeedUpdate "2" together with Version "0.20" makes the next start report the update. The
        ' key under LocalMachine is opened writable.
        Dim key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Globals.m_strRegSoftware, True)
        key.SetValue("NeedUpdate", "2")
        key.SetValue("Version", "0.20")
        ' Two folders are created under Volatile in roaming application data. The next start is
        ' expected to delete the one dated a day back, even though it holds a file, and keep the
        ' one dated now.
        Dim volatile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Volatile")
        Dim old As String = IO.Path.Combine(volatile, "yesterday")
        Dim today As String = IO.Path.Combine(volatile, "today")
        IO.Directory.CreateDirectory(old)
        IO.Directory.CreateDirectory(today)
        IO.File.WriteAllText(IO.Path.Combine(old, "cached"), "")
        ' The date is set after the file is written, because writing the file updates the folder's
        ' last-write time.
        IO.Directory.SetLastWriteTime(old, Date.Now.AddDays(-1))

        Dim w = Main
        ' The splash is read from the private starterform field before the window is shown. At
        ' that point it already reports the update and has reset NeedUpdate to "0".
        Dim splash As Global.Norraria.Starter = Field(w, "starterform")
        Assert.AreEqual("Updated to version 0.20!", splash.lblVersion.Text)
        Assert.AreEqual("0", Stored("NeedUpdate"))
        w.Show()
        Pump(500)
        Assert.IsFalse(IO.Directory.Exists(old))
        Assert.IsTrue(IO.Directory.Exists(today))
        ' The log holds logins from earlier tests, so only the newest one is checked. It must
        ' carry the country code and a time-zone parameter.
        Dim logins = ServerLog().Split(ControlChars.Lf).Where(Function(l) l.Contains("ac=lin&")).ToList()
        StringAssert.Contains("&gc=ES&gtz=", logins.Last())
    End Sub

    <Test, Order(21)>
    Public Sub TheNextStartLogsInWithTheStoredUser()
        Dim w = Main
        ' No login panel is expected, because the Order(5) test logged in with Remember checked
        ' and stored the user and password hash.
        Assert.IsFalse(w.pnlLoginRegister.Visible)
        ' The login carries the MD5 of the password, never the password itself.
        StringAssert.Contains("ac=lin&u=demo&p=" & Globals.getMd5Hash("demo") & "&", ServerLog().Split(ControlChars.Lf).Last(Function(l) l.Contains("ac=lin&")))
        Assert.AreEqual(11, Globals.m_aAllChannels.Count)
    End Sub
End Class
