' Handles channel switching, volume, playback start and stop, status text and the button menus of
' the main form, using two Windows Media Player controls so that a channel can load in the one not
' on screen. Channel up and down only move CurrentChannel and restart tmrPlay, and its tick
' launches whichever channel is selected when it fires. connectChannel records the target in
' futureChannel, and blanks its URL when playing in the foreground; autoOSDview and the animation
' timer read that blank URL to decide which player to watch. setOSD messages pass a gate,
' m_bAllowOSDMessage, which a shown message closes and tmrMessage reopens.
Imports Microsoft.WindowsMobile.Status
Imports System.Runtime.InteropServices
Imports System.IO

Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Raises the volume by 6 on both players, capped at 100, so a later switch between players
	''' keeps the same level; for example 96 + 6 = 102 is stored as 100. Any exception is swallowed,
	''' leaving the volume as it was.
	''' </summary>
	Private Sub volUp()

		Try
			Dim volumeUp As Integer = CurrentAxWMP.settings.volume + 6

			' The test is >= rather than >, but 94 + 6 = 100 gives the same result on either
			' branch.
			If volumeUp >= 100 Then
				CurrentAxWMP.settings.volume = 100
				OtherAxWMP().settings.volume = 100
			Else
				CurrentAxWMP.settings.volume = volumeUp
				OtherAxWMP().settings.volume = volumeUp
			End If

			Me.setOSD(OSDtype.OSDvolume, String.Empty)
			' m_nLastVolume is read back from the player after the change, so it holds the capped
			' value.
			m_nLastVolume = CurrentAxWMP.settings.volume
		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' Moves to the previous entry of the 1-based active list, wrapping from the first to the last;
	''' for example with 5 channels, 1 becomes 0 and then 5. Nothing is played here: tmrPlay is
	''' restarted, so quick repeated presses only move the index and the header, and the tick
	''' launches the final selection.
	''' </summary>
	Private Sub previousChannel()

		If m_aChannels.Count > 0 Then
			' Turning the timer off and on again restarts its countdown, so each press delays the
			' launch by a further 2000 ms.
			Me.tmrPlay.Enabled = False

			Me.tmrPlay.Interval = 2000		' change interval

			CurrentChannel -= 1

			If CurrentChannel < 1 Then
				CurrentChannel = m_aChannels.Count
			End If

			Me.setOSD(OSDtype.OSDlist, String.Empty)
			Me.tmrPlay.Enabled = True
		Else
			' setOSD shows this only while tmrPlay is off and the message gate is open, so it can
			' be dropped.
			Me.setOSD(OSDtype.OSDerror, "No channel list available")
		End If

	End Sub

	''' <summary>
	''' Moves to the next entry, wrapping from the last to the first; for example with 3 channels, 3
	''' becomes 4 and then 1. When the wrap leaves a search or filter list, the active list becomes
	''' the full list again, so index 1 then points at the first of all channels.
	''' </summary>
	Private Sub nextChannel()

		If m_aChannels.Count > 0 Then
			Me.tmrPlay.Enabled = False

			Me.tmrPlay.Interval = 2000		' change interval
			CurrentChannel += 1

			If CurrentChannel > m_aChannels.Count Then
				CurrentChannel = 1
				If m_strLastCategoryIndicator.Equals("SEARCH") Or m_strLastCategoryIndicator.Equals("FILT") Then
					m_strLastCategoryIndicator = "ALL"
					' The active list is replaced by the result of copyCol on the full list, and
					' the mini icon is refreshed to match the new "ALL" indicator.
					m_aChannels = copyCol(m_aAllChannels)
					setMiniIcon()
				End If
			End If

			Me.setOSD(OSDtype.OSDlist, String.Empty)
			Me.tmrPlay.Enabled = True
		Else
			Me.setOSD(OSDtype.OSDerror, "No channel list available")
		End If

	End Sub

    ''' <summary>
    ''' One-shot delayed launch that follows channel up and down. It disables itself first, because
    ''' autoOSDview does nothing and setOSD drops messages while tmrPlay is enabled. It then loads
    ''' CurrentChannel in background mode. Exceptions are swallowed.
    ''' </summary>
    Private Sub playTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPlay.Tick

        Try
            Me.tmrPlay.Enabled = False
            Me.autoOSDview()
            Me.Launch_Channel(Me.CurrentChannel, True)
        Catch ex As Exception
        End Try

    End Sub

	''' <summary>
	''' Resolves a channel ID to its index in the active list and launches it. A lookup result of 0
	''' is treated as no match and falls back to the first channel. An empty active list does
	''' nothing.
	''' </summary>
	Public Overloads Sub Launch_Channel(ByVal cid As String, ByVal bg As Boolean)

		If m_aChannels.Count > 0 Then
			Me.CurrentChannel = GetChannelIndex(cid, m_aChannels)

			If Me.CurrentChannel <> 0 Then
				Me.Launch_Channel(CurrentChannel, bg)
			Else
				Me.CurrentChannel = 1
				Me.Launch_Channel(1, bg)
			End If
		End If

	End Sub

	''' <summary>
	''' Launches a channel by its 1-based index in the active list; 0 is ignored. In background
	''' mode, if that ID is already playing in the current player, the other player is stopped
	''' instead of reloading the stream. Otherwise the connection state decides: PHONE or ONLINE
	''' connects, OFFLINE shows an error, and any other state does nothing.
	''' </summary>
	Public Overloads Sub Launch_Channel(ByVal channel As Integer, ByVal bg As Boolean)

		If channel <> 0 Then

			Dim pid As String = CStr(GetChannelinfo(channel, chanField.ID, m_aChannels))

			If bg = True And Me.alreadyPlaying(pid) = True Then
				OtherAxWMP.Ctlcontrols.stop()
				Me.autoOSDview()
			Else
				Select Case m_nConnState

					Case connStates.PHONE, connStates.ONLINE
						connectChannel(pid, bg)

					Case connStates.OFFLINE
						Me.setOSD(OSDtype.OSDerror, "Currently offline, cannot connect")

					Case Else

				End Select
			End If

			' Lets pending UI messages run so the status text repaints before control returns.
			Application.DoEvents()
		End If

	End Sub

	''' <summary>
	''' Starts a channel given its ID. It sets both favourite buttons, stops the framerate timer and
	''' stores the record from the active list in futureChannel. In foreground mode the record also
	''' becomes presentChannel and futureChannel's URL is blanked, which tells later status checks
	''' to watch the current player. Playback is attempted only while the banner is hidden, and only
	''' for a non-empty URL that does not start with "rtsp".
	''' </summary>
	Public Sub connectChannel(ByVal cid As String, ByVal bg As Boolean)

		If m_aAllChannels.Count > 0 Then

			If isFavorite(cid) Then
				Me.PBAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
				Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
			Else
                Me.PBAddRemoveFav.Image = ilButtons.Images(buttonsImage.ADDFAV)
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.ADDFAV)
            End If
            tmrFramerate.Enabled = False

            ' The index is looked up in the active list m_aChannels, while the guard above checks
            ' the full list.
            Dim nChannel As Integer = GetChannelIndex(cid, m_aChannels)
            Me.futureChannel = copyChan(CType(m_aChannels.Item(nChannel), String()))
            ' The URL is read before the foreground branch blanks it, so pid still holds the
            ' address to load.
            Dim pid As String = Me.futureChannel(chanField.URL)

            If bg = False Then
                Me.presentChannel = copyChan(Me.futureChannel)
                Me.futureChannel(chanField.URL) = ""
            End If

            If Me.pnlBanner.Visible = False Then

                ' An empty URL, or one beginning with "rtsp", goes to the "Invalid URL" branch
                ' instead of a play attempt.
                If pid <> Nothing And pid.StartsWith("rtsp") = False Then
                    ' Flags of the previous attempt are cleared before the new one starts.
                    Me.bgBufferDone = False
                    Me.wmpSwitchDone = False

                    Try		' PLAY ATTEMPT, HAPPENS NOW.
                        Me.stopped = False
                        Me.buffering = False

                        aServerRequest(reqType.CHANSTART, cid)

                        ' The counter and tmrTimeout start the wait for this attempt;
                        ' tmrOSD2Animation_Tick turns tmrTimeout off once the foreground stream is
                        ' playing.
                        Me.waitingCounter = 0
                        Me.tmrTimeout.Enabled = True

                        ' A background load goes into the hidden player, so the visible one keeps
                        ' playing; a foreground load replaces the stream of the current player.
                        If bg = True Then
                            OtherAxWMP.Ctlcontrols.stop()
                            OtherAxWMP.URL = pid
                        Else
                            CurrentAxWMP.Ctlcontrols.stop()
                            CurrentAxWMP.URL = pid
                        End If

                        ' Restores the stacking of the menu panels after the player change.
                        openSysMenu()

                        ' The "Connecting" prefix makes setOSD start the dot animation, even when
                        ' the gate drops the text itself.
                        Me.setOSD(OSDtype.OSDmessage, "Connecting " + Me.futureChannel(chanField.NAME))
                    Catch ex As COMException
                        Me.setOSD(OSDtype.OSDmessage, "Play failed")
                    Catch ex As DirectoryNotFoundException
                        Me.setOSD(OSDtype.OSDmessage, "Play failed")
                    Catch ex As Exception
                        Me.setOSD(OSDtype.OSDmessage, "Play failed")
                    End Try
                Else
                    ' The rejected URL is shown on a second line under the error.
                    Me.setOSD(OSDtype.OSDerror, "Invalid URL" + vbCrLf + pid)
                End If

                Me.autoOSDview()		'shows OSD1 if enabled.
                Application.DoEvents()
            End If

        End If			'  if aallchannels.count > 0

    End Sub

    ''' <summary>
    ''' True only when the ID matches presentChannel and the current player reports wmppsPlaying;
    ''' the state of the other player is not checked.
    ''' </summary>
    Public Function alreadyPlaying(ByVal cid As String) As Boolean

        If cid = Me.presentChannel(chanField.ID) And CurrentAxWMP.playState.Equals(WMPLib.WMPPlayState.wmppsPlaying) = True Then
            Return True
        Else
            Return False
        End If

    End Function

	''' <summary>
	''' Returns whichever of the two players is not current. It decides by the control Name, so any
	''' current player not named exactly "AxWMP1" yields AxWMP1.
	''' </summary>
	Private Function OtherAxWMP() As AxWMPLib.AxWindowsMediaPlayer
		If CurrentAxWMP.Name = "AxWMP1" Then
			Return AxWMP2
		Else
			Return AxWMP1
		End If
	End Function

	''' <summary>
	''' Shows status text of the given OSDtype, but only while the banner is hidden and after
	''' m_bAppStarted is set. Volume and list text always show. Error and message text show only
	''' while tmrPlay is off and the gate is open. Showing one closes the gate until tmrMessage
	''' reopens it, so one message holds for MESSAGE_TIMER_INTERVAL and others arriving meanwhile
	''' are dropped. OSDexpired does nothing.
	''' </summary>
	Public Sub setOSD(ByVal show As Integer, ByVal msg As String)

		' This check comes before the other conditions, so the animation timer can start even when
		' nothing is shown.
		If msg.StartsWith("Connecting") Then
			Me.tmrOSD2Animation.Enabled = True
		End If

		If Me.pnlBanner.Visible = False And m_bAppStarted = True Then
			Select Case show
				Case OSDtype.OSDvolume
					Me.OSD1.Text = "Volume: " + CurrentAxWMP.settings.volume.ToString()
					Me.OSD1.Visible = True
					' The volume text reuses tmrMessage with whatever interval was last set, and
					' that tick will also reopen the message gate.
					Me.tmrMessage.Enabled = True

				Case OSDtype.OSDlist
					' The list text shows the header and the name of the selected index, which may
					' not be playing yet while tmrPlay is counting down.
					Me.pnlListSelection.Visible = False
                    setLabelHeader()
                    Me.OSD1.Text = labelheader
                    Me.OSD1.Visible = True

                    Me.OSD2.BackColor = Color.Black
                    Me.OSD2.Text = CStr(GetChannelinfo(CurrentChannel, chanField.NAME, m_aChannels))
                    Me.OSD2.Visible = True
                    Me.OSD2.BringToFront()

                Case OSDtype.OSDexpired

                Case OSDtype.OSDerror

                    If Me.tmrPlay.Enabled = False And m_bAllowOSDMessage = True Then
                        Me.OSD2.BackColor = Color.Red
                        Me.OSD2.Text = msg
                        Me.OSD2.Visible = True
                        Me.OSD2.BringToFront()
                        ' Closing the gate here makes later error and message calls drop their
                        ' text until tmrMessage fires.
                        m_bAllowOSDMessage = False
                        Me.tmrMessage.Interval = MESSAGE_TIMER_INTERVAL
                        Me.tmrMessage.Enabled = True
                    End If

                Case OSDtype.OSDmessage
                    If Me.tmrPlay.Enabled = False And m_bAllowOSDMessage = True Then
                        Me.OSD2.BackColor = Color.Black
                        Me.OSD2.Text = msg
                        Me.OSD2.Visible = True
                        Me.OSD2.BringToFront()
                        m_bAllowOSDMessage = False
                        Me.tmrMessage.Interval = MESSAGE_TIMER_INTERVAL
                        Me.tmrMessage.Enabled = True
                    End If
            End Select
            ' After any change, OSD1 and then the list panel or the mini icon are raised, so they
            ' stay above OSD2.
            Me.OSD1.BringToFront()
            If Me.pnlListSelection.Visible = True Then
                Me.pnlListSelection.BringToFront()
            Else
                Me.pbMiniIcon.Visible = True
                Me.pbMiniIcon.BringToFront()
            End If
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Builds the header of the active list into labelheader, such as "&lt;Favorites&gt;" followed
    ''' by a line break for "FAV". Unknown indicators get "Filter", the same as "FILT".
    ''' </summary>
    Public Sub setLabelHeader()
        labelheader = "<"
        Select Case m_strLastCategoryIndicator
            Case "ALL"
                labelheader += "All Channels"

            Case "FAV"
                labelheader += "Favorites"

            Case "FILT"
                labelheader += "Filter"

            Case "SEARCH"
                labelheader += "Search"

            Case Else
                labelheader += "Filter"

        End Select
        labelheader += ">" + vbCrLf
    End Sub

    ''' <summary>
    ''' Refreshes the status text. It runs only while the banner and login panels are hidden,
    ''' tmrPlay is off and the app has started. When playing is not stopped and the gate is open, a
    ''' blank futureChannel URL means a foreground play, so the current player is watched; otherwise
    ''' the hidden player is watched. State 3 (wmppsPlaying) hides OSD2. Other states give
    ''' "Buffering" when the player status contains "%", and "Waiting for" when it does not.
    ''' </summary>
    Private Sub autoOSDview()

        ' auto OSDview when not playing, with a channel loaded
        Dim sMessage As String = ""

        If Me.pnlBanner.Visible = False And Me.tmrPlay.Enabled = False And m_bAppStarted = True And Me.pnlLoginRegister.Visible = False Then

            Me.OSD1.BringToFront()
            Me.OSD1.Visible = True
            If Me.pnlListSelection.Visible = True Then
                Me.pnlListSelection.BringToFront()
            Else
                Me.pbMiniIcon.Visible = True
                Me.pbMiniIcon.BringToFront()
            End If

            If Me.stopped = False And m_bAllowOSDMessage = True Then

                Try

                    If Me.futureChannel(chanField.URL) = "" Then
                        Me.OSD1.Text = presentChannel(chanField.NAME)

                        Select Case CurrentAxWMP.playState
                            Case 3
                                buffering = False
                                ' When the framerate is low, OSD2 stays up and tmrLowFramerateOSD
                                ' takes over its text.
                                If lowFramerate = False Then
                                    Me.OSD2.Visible = False
                                Else
                                    Me.tmrLowFramerateOSD.Enabled = True
                                End If
                                Me.tmrOSD2Animation.Enabled = False
                            Case Else
                                ' Once "Buffering" has been chosen, the flag leaves sMessage empty
                                ' on later calls, so the text is not rewritten. "Waiting for" does
                                ' not set the flag, so each call checks again and can switch to
                                ' "Buffering".
                                If buffering = False Then
                                    If Not CurrentAxWMP.status.IndexOf("%") = -1 Then
                                        buffering = True
                                        sMessage = "Buffering " + presentChannel(chanField.NAME)
                                    Else
                                        sMessage = "Waiting for " + presentChannel(chanField.NAME)
                                    End If
                                End If
                                Me.tmrOSD2Animation.Enabled = True
                        End Select
                    Else
                        ' The background branch keeps no buffering flag and recomputes its message
                        ' on every call.
                        Select Case OtherAxWMP.playState
                            Case 3
                                sMessage = ""

                                If lowFramerate = False Then
                                    Me.OSD2.Visible = False
                                End If
                                Me.tmrOSD2Animation.Enabled = False
                            Case Else
                                If Not OtherAxWMP.status.IndexOf("%") = -1 Then
                                    sMessage = "Buffering " + futureChannel(chanField.NAME)
                                Else
                                    sMessage = "Waiting for " + futureChannel(chanField.NAME)
                                End If
                                Me.tmrOSD2Animation.Enabled = True
                        End Select
                    End If
                Catch ex As Exception
                End Try
                ' StartsWith lets a message that already carries animation dots match; for example
                ' "Buffering News.." against "Buffering News" is not rewritten, so the dots keep
                ' cycling.
                If Not sMessage = "" And lowFramerate = False And Me.OSD2.Text.StartsWith(sMessage) = False Then

                    ' The animation is stopped, its count zeroed and then restarted, so the dots
                    ' begin again on the new text.
                    Me.tmrOSD2Animation.Enabled = False
                    OSD2AnimationCount = 0
                    Me.OSD2.Text = sMessage
                    Me.OSD2.BackColor = Color.Black
                    Me.OSD2.Visible = True
                    Me.OSD2.BringToFront()
                    Me.tmrOSD2Animation.Enabled = True

                    If Me.pnlListSelection.Visible = True Then
                        Me.pnlListSelection.BringToFront()
                    Else
                        Me.pbMiniIcon.Visible = True
                        Me.pbMiniIcon.BringToFront()
                    End If
                    Application.DoEvents()
                End If

            Else
                ' This branch is also reached when the gate is closed, and then setOSD drops
                ' "Stop"; in practice the word appears only when playing is stopped.
                Me.OSD1.Text = presentChannel(chanField.NAME)

                Me.tmrOSD2Animation.Enabled = False
                Me.setOSD(OSDtype.OSDmessage, "Stop")

            End If
        End If

    End Sub

    ''' <summary>
    ''' One-shot timer: it reopens the message gate that setOSD closed, then refreshes the status so
    ''' the normal text returns.
    ''' </summary>
    Private Sub tmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMessage.Tick

        Try
            Me.tmrMessage.Enabled = False
            m_bAllowOSDMessage = True
            Me.autoOSDview()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' While lowFramerate and tmrFramerate are both on, it alternates between two warnings, keyed
    ''' on whether OSD2 starts with "Low". Each switch still passes the setOSD gate, so the
    ''' alternation cannot run faster than MESSAGE_TIMER_INTERVAL. Otherwise it turns itself off.
    ''' </summary>
    Private Sub tmrLowFramerateOSD_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLowFramerateOSD.Tick

        Me.tmrOSD2Animation.Enabled = False

        If lowFramerate = True And Me.tmrFramerate.Enabled = True Then
            If Me.OSD2.Text.StartsWith("Low") Then
                Me.setOSD(OSDtype.OSDmessage, "...image can be blank or slideshow")
            Else
                Me.setOSD(OSDtype.OSDmessage, "Low Framerate...")
            End If
        Else
            Me.tmrLowFramerateOSD.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds one dot per tick for three ticks, then trims every trailing dot and starts over; for
    ''' example "Connecting X" becomes ".", "..", "...", then "Connecting X" again. TrimEnd also
    ''' removes any dots the text ended with before the animation.
    ''' </summary>
    Private Sub tmrOSD2Animation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrOSD2Animation.Tick

        Select Case OSD2AnimationCount
            Case 3
                Me.OSD2.Text = Me.OSD2.Text.TrimEnd("."c)
                OSD2AnimationCount = 0
            Case Else
                Me.OSD2.Text += "."
                OSD2AnimationCount += 1
        End Select

        ' A blank future URL with the current player playing means the foreground attempt
        ' succeeded, so the status, the animation and the timeout all stop.
        If Me.futureChannel(chanField.URL) = "" And Me.CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Me.OSD2.Visible = False
            Me.tmrOSD2Animation.Enabled = False
            Me.tmrTimeout.Enabled = False
        End If

    End Sub

    '' main icon: PBChanList
    Private Sub PBChanlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBChanList.Click

        ' Values of selMenuItem match the order in which placeSelection maps the main menu icons.
        selMenuItem = 0
        placeSelection()
        Dim openList As Boolean = True
        closeMenu()

        Dim wait As Integer
        Dim tvListForm As ChanShow

        If m_aAllChannels.Count = 0 Then
            setOSD(OSDtype.OSDerror, "No TV List available, trying to download it...")
            ' A return value of 0 counts as success, and any other value as no connection, which
            ' keeps the list form closed.
            wait = checkChanlist(chanlist.INIT)
            Select Case wait
                Case 0
                    setOSD(OSDtype.OSDmessage, "Channels downloaded successfully")
                    initFavs()
                Case Else
                    openList = False
                    setOSD(OSDtype.OSDmessage, "No connection available")
            End Select
        End If

        If openList = True Then
            tvListForm = New ChanShow()
            tvListForm.Text = "TV List"
            tvListForm.Show()
        End If

    End Sub

    '' main icon: PBAddRemoveFav
    Private Sub PBAddRemoveFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBAddRemoveFav.Click

        ' Toggles the favourite status of presentChannel, the channel actually played, and not of
        ' a list index still waiting on tmrPlay. Both favourite icons are updated to match.
        Dim channelID As String
        selMenuItem = 1
        placeSelection()
        closeMenu()

        If m_aChannels.Count > 0 Then
            channelID = presentChannel(chanField.ID)
            If isFavorite(channelID) = True Then
                removeFromFavorites(channelID, 0)
                Me.PBAddRemoveFav.Image = ilButtons.Images(buttonsImage.ADDFAV)
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.ADDFAV)
            Else
                addToFavorites(channelID, 0)
                Me.PBAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
            End If
        End If

    End Sub

    '' main icon: PBChanInfo
    Private Sub PBChanInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBChanInfo.Click

        ' Opens the information form for the channel, through ShowChanInfo.
        selMenuItem = 2
        placeSelection()
        closeMenu()
        ShowChanInfo()

    End Sub

    '' main icon: PBSearch
    Private Sub PBSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBSearch.Click

        selMenuItem = 3
        placeSelection()
        closeMenu()

        ' Opens the list form in search mode.
        Dim searchForm As New ChanShow()
        searchForm.Text = "Search"
        searchForm.search = True
        searchForm.Show()

    End Sub

    '' main icon: PBFullscreen
    Private Sub PBFullScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFullScreen.Click

        selMenuItem = 4
        placeSelection()
        ' Full screen is set only while the current player reports wmppsPlaying.
        If CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            CurrentAxWMP.fullScreen = True
        End If
        closeMenu()

    End Sub

    '' main icon: PBShowProperties
    Private Sub PBShowProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBShowProperties.Click

        selMenuItem = 5
        placeSelection()
        closeMenu()
        Dim newsForm As New ChanNews()
        newsForm.Show()

    End Sub

    '' dummy icon: VolumeUp
    Private Sub PBVolumeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBVolumeUp.Click

        ' The dummy bar handlers set selMenuItem to their bar position and restart the menu timer,
        ' so the bar stays open while it is in use.
        selMenuItem = 0
        placeSelection()
        resetMenuTimer()

        volUp()

    End Sub

    '' dummy icon: VolumeDown
    Private Sub PBVolumeDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBVolumeDown.Click

        selMenuItem = 1
        placeSelection()
        resetMenuTimer()
        volDown()

    End Sub

    '' dummy icon: PBDummyInfo
    Private Sub PBDummyInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBDummyInfo.Click

        selMenuItem = 2
        placeSelection()
        ShowChanInfo()

    End Sub

    '' dummy icon: PBChannelUp
    Private Sub PBChannelUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBChannelUp.Click

        selMenuItem = 3
        placeSelection()
        resetMenuTimer()
        ' The "up" button moves to the earlier list index.
        previousChannel()

    End Sub

    '' dummy icon: PBChannelDown
    Private Sub PBChannelDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBChannelDown.Click

        selMenuItem = 4
        placeSelection()
        resetMenuTimer()
        nextChannel()

    End Sub

    '' dummy icon: PBDummyPlayStop
    Private Sub PBDummyPlayStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBDummyPlayStop.Click

        ' Toggles playback. Restarting launches futureChannel's ID in the foreground; after a
        ' foreground play that record matches presentChannel except for the blanked URL. Stopping
        ' halts the current player, sends CHANSTOP for presentChannel and turns off the framerate,
        ' animation and timeout timers. stopped is set after the "Stop" message so that
        ' autoOSDview later takes its stopped branch.
        selMenuItem = 5
        placeSelection()
        If Me.stopped = True Then
            Me.PBDummyPlayStop.Image = ilButtons.Images(buttonsImage.CHANSTOP)
            Launch_Channel(Me.futureChannel(chanField.ID), False)
        Else
            CurrentAxWMP.Ctlcontrols.stop()
            Me.PBDummyPlayStop.Image = ilButtons.Images(buttonsImage.CHANPLAY)
            aServerRequest(reqType.CHANSTOP, presentChannel(chanField.ID))
            '' cancel framerate check, etc....
            tmrFramerate.Enabled = False
            Me.tmrOSD2Animation.Enabled = False
            Me.tmrTimeout.Enabled = False
            setOSD(OSDtype.OSDmessage, "Stop")
            Me.stopped = True
        End If

        closeMenu()

    End Sub

    '' listselection icon 1
    Private Sub pbListSelect1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbListSelect1.Click

        ' The four list buttons share a pattern: switch the active list and its indicator, refresh
        ' the status and the mini icon, then keep the present channel selected through setIndex.
        ' When the chosen list is empty, the gate is forced open so the error is not dropped.
        pnlListSelection.Visible = False
        If Not m_aAllChannels.Count = 0 Then
            m_strLastCategoryIndicator = "ALL"
            m_aChannels = copyCol(m_aAllChannels)
            autoOSDview()
            setMiniIcon()
            setIndex(m_aAllChannels)
        Else
            m_bAllowOSDMessage = True
            setOSD(OSDtype.OSDerror, "No channel list available")
        End If

    End Sub

    '' listselection icon 2
    Private Sub pbListSelect2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbListSelect2.Click

        pnlListSelection.Visible = False
        If Not m_aFavList.Count = 0 Then
            m_strLastCategoryIndicator = "FAV"
            m_aChannels = copyCol(m_aFavList)
            autoOSDview()
            setMiniIcon()
            setIndex(m_aFavList)
        Else
            m_bAllowOSDMessage = True
            setOSD(OSDtype.OSDerror, "No Favorites added yet")
        End If

    End Sub

    '' listselection icon 3
    Private Sub pbListSelect3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbListSelect3.Click

        pnlListSelection.Visible = False
        If Not m_aFilteredChannels.Count = 0 Then
            m_strLastCategoryIndicator = "FILT"
            m_aChannels = copyCol(m_aFilteredChannels)
            autoOSDview()
            setMiniIcon()
            setIndex(m_aFilteredChannels)
        Else
            m_bAllowOSDMessage = True
            setOSD(OSDtype.OSDerror, "No filter selected")
        End If

    End Sub

    '' listselection icon 4
    Private Sub pbListSelect4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbListSelect4.Click

        pnlListSelection.Visible = False
        If Not m_aChannelSearch.Count = 0 Then
            m_strLastCategoryIndicator = "SEARCH"
            m_aChannels = copyCol(m_aChannelSearch)
            autoOSDview()
            setMiniIcon()
            setIndex(m_aChannelSearch)
        Else
            m_bAllowOSDMessage = True
            setOSD(OSDtype.OSDerror, "Do a search first")
        End If

    End Sub

    '' listselection change on Icon
    Private Sub pbMiniIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMiniIcon.Click
        ' The list chooser opens only while the banner and login panels are hidden.
        If Me.pnlBanner.Visible = False And Me.pnlLoginRegister.Visible = False Then
            pnlListSelection.Visible = True
            pnlListSelection.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Sets CurrentChannel to the position of presentChannel in the given list. When it is absent
    ''' (0), the first entry is launched in background mode, loading into the hidden player; for
    ''' example, switching to favourites that lack the playing channel starts favourite 1.
    ''' </summary>
    Public Sub setIndex(ByVal list As Collection)

        Me.CurrentChannel = GetChannelIndex(presentChannel(chanField.ID), list)

        If Me.CurrentChannel = 0 Then
            Me.CurrentChannel = 1
            Launch_Channel(Me.CurrentChannel, True)

        End If

    End Sub

    ''' <summary>
    ''' m_bDummyBar picks which bar openMenu shows and which icon set placeSelection highlights.
    ''' </summary>
    Private Sub BDummyMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDummyMenu.Click
        m_bDummyBar = True
        openMenu()
    End Sub

    Private Sub PBShowFavs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBShowFavs.Click

        closeMenu()
        openFavs()
    End Sub

    Private Sub BAdvancedMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAdvancedMenu.Click
        m_bDummyBar = False
        openMenu()
    End Sub

    ''' <summary>
    ''' Opens the chosen bar, only while the banner and login panels are hidden. It closes the
    ''' favourites panel, hides the list chooser and starts the auto-close timer. On the dummy bar
    ''' the play/stop icon shows play only when the current player is wmppsStopped. The favourites
    ''' icon reflects presentChannel.
    ''' </summary>
    Private Sub openMenu()

        If Me.pnlBanner.Visible = False And Me.pnlLoginRegister.Visible = False Then
            closeFavs()
            Me.pnlListSelection.Visible = False
            resetMenuTimer()
            tmrMenu.Enabled = True

            If m_bDummyBar = True Then
                If Me.CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsStopped Then
                    Me.PBDummyPlayStop.Image = ilButtons.Images(buttonsImage.CHANPLAY)
                Else
                    Me.PBDummyPlayStop.Image = ilButtons.Images(buttonsImage.CHANSTOP)
                End If
                Me.pnlDummyBar.Visible = True
                Me.pnlMenu.Visible = False
                Me.pnlDummyBar.BringToFront()
            Else
                Me.pnlMenu.Visible = True
                Me.pnlDummyBar.Visible = False
                Me.pnlMenu.BringToFront()
            End If

            If isFavorite(presentChannel(chanField.ID)) Then
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
            Else
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.ADDFAV)
            End If

            placeSelection()
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Hides both bars and the favourites panel, stops the auto-close timer and brings back the
    ''' system menu.
    ''' </summary>
    Private Sub closeMenu()

        Me.pnlMenu.Visible = False
        Me.pnlDummyBar.Visible = False
        closeFavs()
        Me.tmrMenu.Enabled = False
        openSysMenu()

    End Sub


    Private Sub menuTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMenu.Tick

        tmrMenu.Enabled = False
        closeMenu()
    End Sub

    ''' <summary>
    ''' Stacking priority: dummy bar, then main menu, then favourites; the system menu shows only
    ''' when none of them is visible. The list chooser or the mini icon is always raised last.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub openSysMenu()

        Try
            If Me.pnlDummyBar.Visible = True Then
                Me.pnlDummyBar.BringToFront()
            ElseIf Me.pnlMenu.Visible = True Then
                Me.pnlMenu.BringToFront()
            ElseIf Me.pnlFavs.Visible = True Then
                Me.pnlFavs.BringToFront()
            Else
                Me.pnlSysMenu.Visible = True
                Me.pnlSysMenu.BringToFront()
            End If

            If Me.pnlListSelection.Visible = True Then
                Me.pnlListSelection.BringToFront()
            Else
                Me.pbMiniIcon.BringToFront()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Moves the highlight picture to the selected icon, offset by (3, -3), and sends it to the
    ''' back so the icon draws over it; an icon at (100, 10) gives (103, 7). The favourites panel
    ''' uses selFavItem, which needs a value of 0 to 4. Otherwise m_bDummyBar picks the bar, and
    ''' selMenuItem needs a value of 0 to 5, the values the click handlers set.
    ''' </summary>
    Public Sub placeSelection()

        resetMenuTimer()
        Dim xOffset As Integer = 3
        Dim yOffset As Integer = -3
        Dim picboxSelection As PictureBox = Nothing

        If Me.pnlFavs.Visible = False Then

            If m_bDummyBar = True Then

                Select Case selMenuItem
                    Case 0
                        picboxSelection = PBVolumeUp
                    Case 1
                        picboxSelection = PBVolumeDown
                    Case 2
                        picboxSelection = PBDummyInfo
                    Case 3
                        picboxSelection = PBChannelUp
                    Case 4
                        picboxSelection = PBChannelDown
                    Case 5
                        picboxSelection = PBDummyPlayStop
                End Select

                Me.PBSelectionDummy.Location = New Point(picboxSelection.Location.X + xOffset, picboxSelection.Location.Y + yOffset)
                Me.PBSelectionDummy.Visible = True
                Me.PBSelectionDummy.SendToBack()

            Else
                Select Case selMenuItem
                    Case 0
                        picboxSelection = PBChanList
                    Case 1
                        picboxSelection = PBAddRemoveFav
                    Case 2
                        picboxSelection = PBChanInfo
                    Case 3
                        picboxSelection = PBSearch
                    Case 4
                        picboxSelection = PBFullScreen
                    Case 5
                        picboxSelection = PBShowProperties
                End Select

                Me.PBSelection.Location = New Point(picboxSelection.Location.X + xOffset, picboxSelection.Location.Y + yOffset)
                Me.PBSelection.Visible = True
                Me.PBSelection.SendToBack()
            End If

        Else
            Select Case selFavItem
                Case 0
                    picboxSelection = PBFAddRemoveFav
                Case 1
                    picboxSelection = PBManage
                Case 2
                    picboxSelection = PBFavLeft
                Case 3
                    picboxSelection = PBFavRight
                Case 4
                    picboxSelection = PBBack
            End Select
            Me.PBSelectionFav.Location = New Point(picboxSelection.Location.X + xOffset, picboxSelection.Location.Y + yOffset)
            Me.PBSelectionFav.Visible = True
            Me.PBSelectionFav.SendToBack()
        End If

    End Sub

    ''' <summary>
    ''' The interval is always reset, but the countdown restarts only when the timer is already
    ''' running, so a closed menu is not reopened by a later close.
    ''' </summary>
    Private Sub resetMenuTimer()

        Me.tmrMenu.Interval = MENU_TIMER_INTERVAL
        If Me.tmrMenu.Enabled Then
            Me.tmrMenu.Enabled = False
            Me.tmrMenu.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows futureChannel when it has a name; an empty name counts as none. Otherwise it shows the
    ''' first entry of the full list (Collection is 1-based), or an error when that list is empty.
    ''' </summary>
    Private Sub ShowChanInfo()

        Dim infoForm As New ChanInfo()

        If Me.futureChannel(chanField.NAME) <> Nothing Then
            infoForm.Channel = Me.futureChannel
            infoForm.Show()
        ElseIf m_aAllChannels.Count > 0 Then
            infoForm.Channel = CType(m_aAllChannels(1), String())
            infoForm.Show()
        Else
            setOSD(OSDtype.OSDerror, "Sorry, no TV List Available")
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as the main menu button but from the favourites bar, followed by openFavs so the
    ''' bar redraws with the new set.
    ''' </summary>
    Private Sub PBFAddRemoveFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFAddRemoveFav.Click

        Dim channelID As String
        selFavItem = 0
        placeSelection()

        If m_aChannels.Count > 0 Then
            channelID = presentChannel(chanField.ID)
            If isFavorite(channelID) = True Then
                removeFromFavorites(channelID, 0)
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.ADDFAV)
            Else
                addToFavorites(channelID, 0)
                Me.PBFAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
            End If
            openFavs()
        End If

    End Sub

    ''' <summary>
    ''' Closes the favourites bar and opens the list form in favourites mode.
    ''' </summary>
    Private Sub PBManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBManage.Click

        selFavItem = 1
        placeSelection()

        closeFavs()

        Dim favsForm As New ChanShow()
        favsForm.myFavs = True
        favsForm.Show()

    End Sub

    ''' <summary>
    ''' Pages the favourites bar back by 4 and redraws it; for example favStart 9 becomes 5 and 5
    ''' becomes 1. At favStart 1, 1 - 4 = -3 fails the test, so it is clamped to 1 and the left
    ''' button is disabled without a redraw. The right button is made visible in every case.
    ''' </summary>
    Private Sub PBFavLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFavLeft.Click
        selFavItem = 2
        placeSelection()
        If favStart - 4 > 0 Then
            PBFavRight.Enabled = True
            favStart -= 4
            openFavs()
        Else
            favStart = 1
            PBFavLeft.Enabled = False
        End If

        PBFavRight.Visible = True

    End Sub

End Class
