' Watching, volume, stop and play, playback faults, menus.
Partial Public Class Jobs

    <Test, Order(6)>
    Public Sub TheIdlePlayerLoadsTheNextChannelAndTakesOver()
        Dim w = Started()
        Assert.IsTrue(Playing(w, "Canal Noticias"))
        Dim first = w.CurrentAxWMP
        ' Two Right presses move two channels along the all-channels list. The OSD shows the
        ' target name and the list name before anything is tuned.
        Press(w, Keys.Right)
        Press(w, Keys.Right)
        Assert.AreEqual("Liga Total", w.OSD2.Text)
        Assert.AreEqual("<All Channels>" & vbCrLf, w.OSD1.Text)
        ' Only after the message timer and then the play timer tick does connecting begin. The
        ' channel starts on the other player control and the previous one stops, so the current
        ' control is no longer first.
        Tick(w.tmrMessage)
        Tick(w.tmrPlay)
        StringAssert.StartsWith("Connecting Liga Total", w.OSD2.Text)
        Assert.IsTrue(Playing(w, "Liga Total"))
        Assert.AreNotSame(first, w.CurrentAxWMP)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsStopped, first.playState)
        ' The new channel's id 3 is saved as LastChanID and reported to the server with csel.
        Assert.AreEqual("3", Stored("LastChanID"))
        StringAssert.Contains("csel channel 3:", ServerLog())
    End Sub

    <Test, Order(7)>
    Public Sub VolumeStepsUpBySixAndDownByFourWithinBounds()
        Dim w = Started()
        ' other is whichever player control is not current. Volume steps must reach it too, so
        ' both controls stay matched.
        Dim other = If(w.CurrentAxWMP Is w.AxWMP1, w.AxWMP2, w.AxWMP1)
        ' Up adds 6 and Down subtracts 4, clamped to 0..100. From 97, Up gives 103, shown as 100;
        ' from 3, Down gives -1, stored as 0; from 0, Up gives 6.
        w.CurrentAxWMP.settings.volume = 97
        Press(w, Keys.Up)
        Assert.AreEqual("Volume: 100", w.OSD1.Text)
        Assert.AreEqual(100, other.settings.volume)
        w.CurrentAxWMP.settings.volume = 3
        Press(w, Keys.Down)
        Assert.AreEqual("Volume: 0", w.OSD1.Text)
        Assert.AreEqual(0, other.settings.volume)
        Assert.AreEqual(0, Globals.m_nLastVolume)
        Press(w, Keys.Up)
        Assert.AreEqual(6, Globals.m_nLastVolume)
    End Sub

    <Test, Order(8)>
    Public Sub StopThenPlayAgain()
        Dim w = Started()
        ' The same button stops and plays. After stopping, the message timer shows "Stop" and the
        ' server later receives a cs report for channel 3.
        Tap(w.PBDummyPlayStop)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsStopped, w.CurrentAxWMP.playState)
        Tick(w.tmrMessage)
        Assert.AreEqual("Stop", w.OSD2.Text)
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("cs channel 3:")))
        Tap(w.PBDummyPlayStop)
        ' Play resumes the channel chosen in the Order(6) test.
        Assert.IsTrue(Playing(w, "Liga Total"))
    End Sub

    <Test, Order(9)>
    Public Sub PlaybackFaultsAndStatistics()
        Dim w = Started()
        TuneTo(w, "Night Owl News")
        ' A channel that is not broadcasting gets a red message, and the server gets a cs report
        ' for its id 8.
        Assert.IsTrue(WaitFor(Function() w.OSD2.Text = "Night Owl News not broadcasting"))
        Assert.AreEqual(Color.Red, w.OSD2.BackColor)
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("cs channel 8:")))

        TuneTo(w, "Slow Cam")
        Assert.IsTrue(Playing(w, "Slow Cam"))
        ' Six framerate ticks for a slow stream, then one message tick and one low-framerate OSD
        ' tick, make the warning appear. A stats tick then sends a cv report for channel 9.
        For i As Integer = 1 To 6
            Tick(w.tmrFramerate)
        Next
        Tick(w.tmrMessage)
        Tick(w.tmrLowFramerateOSD)
        Assert.AreEqual("Low Framerate...", w.OSD2.Text)

        Tick(w.tmrStats)
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("cv channel 9:")))

        TuneTo(w, "Radio Rtsp")
        ' An rtsp URL is refused, with the URL on the line after "Invalid URL".
        Assert.AreEqual("Invalid URL" & vbCrLf & "rtsp://streams.mobiletv.example/10", w.OSD2.Text)

        ' A stream that does not answer within 45 ticks of the timeout timer.
        TuneTo(w, "Cine Clasico")
        Tick(w.tmrMessage)
        ' The loop makes 46 ticks, one past the 45 the stream has to answer, so the timeout must
        ' have fired.
        For i As Integer = 1 To 46
            Tick(w.tmrTimeout)
        Next
        Assert.AreEqual("Cine Clasico timed out", w.OSD2.Text)
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("cs channel 9:")))
    End Sub

    <Test, Order(10)>
    Public Sub MenusOpenMoveRunAndClose()
        Dim w = Started()
        TuneTo(w, "Liga Total")
        Assert.IsTrue(Playing(w, "Liga Total"))
        Press(w, Keys.F1)
        Assert.IsTrue(w.pnlDummyBar.Visible)
        ' Six Left presses then one Right leave the marker on volume-down, placed 3 px right of
        ' and 3 px above the button. Enter then lowers the volume by 4, floored at 0.
        For i As Integer = 0 To 5
            Press(w, Keys.Left)
        Next
        Press(w, Keys.Right)
        Assert.AreEqual(New Point(w.PBVolumeDown.Left + 3, w.PBVolumeDown.Top - 3), w.PBSelectionDummy.Location)
        Dim volume As Integer = w.CurrentAxWMP.settings.volume
        Press(w, Keys.Enter)
        Assert.AreEqual(Math.Max(volume - 4, 0), w.CurrentAxWMP.settings.volume)
        Tick(w.tmrMenu)
        Assert.IsFalse(w.pnlDummyBar.Visible)

        Press(w, Keys.F2)
        Assert.IsTrue(w.pnlMenu.Visible)
        Tap(w.PBFullScreen)
        Assert.IsTrue(w.CurrentAxWMP.fullScreen)
        Assert.IsFalse(w.pnlMenu.Visible)
        ' Full screen is turned off again, so later tests do not run with the player in full
        ' screen.
        w.CurrentAxWMP.fullScreen = False
    End Sub
End Class
