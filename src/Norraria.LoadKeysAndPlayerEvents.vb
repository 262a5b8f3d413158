' Starts up and drives the main Norraria form: loading waits for a background network check, wires
' up the favourite controls, prepares two Windows Media Player controls and runs the login step
' before the form is shown. A single KeyDown handler turns key presses into navigation, and which
' panel is visible decides its behaviour: the login or sign-up fields, the control bar or menu,
' the favourites grid, or plain playback. Playback uses two players, with CurrentAxWMP on screen
' and OtherAxWMP loading the next channel. AxEvent swaps them once the background player starts
' playing, and the media error handler abandons a switch that fails. Shared flags such as stopped,
' bgBufferDone and wmpSwitchDone, and the futureChannel and presentChannel records, carry state
' between these handlers.
Imports HostingLibrary
Imports Microsoft.WindowsMobile.Status
Imports System.IO
Imports WMPLib
Imports AxWMPLib
Imports System.Threading
Imports System.Security.Cryptography
Imports Microsoft.WindowsMobile.PocketOutlook
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

#Region "Load/Close"
    Private Sub Norraria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Start the Network State Watcher
        networkWatcher = New SystemState(SystemProperty.ConnectionsCount, False)
        connectionsCount = SystemState.ConnectionsCount

        ' Both worker threads are marked IsBackground, so they do not keep the process alive after
        ' the form closes. The wait loop below ends only when m_bNetworkChecked becomes true.
        networkThread = New Thread(AddressOf t_CheckNetworkState)
        networkThread.IsBackground = True
        networkThread.Start()
        localizationThread = New Thread(AddressOf t_initLocalization)
        localizationThread.IsBackground = True
        localizationThread.Start()
        setImages()
        ' Fills the index-addressed arrays used by the favourites key navigation, where index 0..3
        ' matches tile 0..3. Moving right reads favButtonsTB at selFavIndex + 1.
        favButtonsTB(0) = tbFav0
        favButtonsTB(1) = tbFav1
        favButtonsTB(2) = tbFav2
        favButtonsTB(3) = tbFav3
        favbuttonspb(0) = PBFavBG0
        favbuttonspb(1) = PBFavBG1
        favbuttonspb(2) = PBFavBG2
        favbuttonspb(3) = PBFavBG3
        initWMP()
        keyboardWatcher = New SystemState(SystemProperty.KeyboardPresent, False)
        bluetoothWatcher = New SystemState(SystemProperty.BluetoothPresent, False)
        starterform.Loading2.Text = "Checking connectivity..."
        ' DoEvents lets the splash label repaint before the UI thread blocks in the wait loop.
        Application.DoEvents()
        ' Polls every 500 ms on the UI thread, so the form handles no messages until the check is
        ' done. initLogin, which comes next, branches on m_nConnState.
        While Not m_bNetworkChecked
            Thread.Sleep(500)
        End While
        initLogin()
        cleanVolatile()
        starterform.Loading2.Text = "Ready"
        Application.DoEvents()
        ' The form is shown only after login setup. The splash form is disposed last, so it stays
        ' on screen until then.
        Me.Visible = True
        Application.DoEvents()
        starterform.Dispose()

    End Sub
#End Region


#Region "Form Events"

    ''' <summary>
    ''' Checks panels in priority order. The login/register panel comes first. When neither the
    ''' banner nor the login panel is shown, the handler picks the control bar or menu, then the
    ''' favourites grid, then plain playback. F1, F2 and B are tested after that chain, so they work
    ''' in all three playback modes.
    ''' </summary>
    Private Sub Norraria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'Login Form
        pnlListSelection.Visible = False
        If pnlLoginRegister.Visible Then
            ' While the retry error is shown, any arrow key toggles focus between the two retry
            ' buttons. If neither button has focus, nothing moves.
            If pnlLoginError.Visible Then
                If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                    If btnRetryYes.Focused Then
                        btnRetryNo.Focus()
                    ElseIf btnRetryNo.Focused Then
                        btnRetryYes.Focus()
                    End If
                End If
            ElseIf pnlSignUpForm.Visible Then
                ' Down walks the sign-up fields in form order and wraps from bRCancel back to
                ' tbRUser. The Up branch below is the exact reverse and wraps from tbRUser to
                ' bRCancel.
                If e.KeyCode = Keys.Down Then
                    If tbRUser.Focused Then
                        tbRMail.Focus()
                    ElseIf tbRMail.Focused Then
                        tbRPass.Focus()
                    ElseIf tbRPass.Focused Then
                        tbRPassConfirm.Focus()
                    ElseIf tbRPassConfirm.Focused Then
                        cbCountry.Focus()
                    ElseIf cbCountry.Focused Then
                        tbRDOBYear.Focus()
                    ElseIf tbRDOBYear.Focused Then
                        tbRDOBMonth.Focus()
                    ElseIf tbRDOBMonth.Focused Then
                        tbRDOBDay.Focus()
                    ElseIf tbRDOBDay.Focused Then
                        RadioButtonSex1.Focus()
                    ElseIf RadioButtonSex1.Focused Then
                        RadioButtonSex2.Focus()
                    ElseIf RadioButtonSex2.Focused Then
                        cbMails.Focus()
                    ElseIf cbMails.Focused Then
                        cbTerms.Focus()
                    ElseIf cbTerms.Focused Then
                        llTerms.Focus()
                    ElseIf llTerms.Focused Then
                        bRRegister.Focus()
                    ElseIf bRRegister.Focused Then
                        bRCancel.Focus()
                    ElseIf bRCancel.Focused Then
                        tbRUser.Focus()
                    End If
                ElseIf e.KeyCode = Keys.Up Then
                    If tbRUser.Focused Then
                        bRCancel.Focus()
                    ElseIf tbRMail.Focused Then
                        tbRUser.Focus()
                    ElseIf tbRPass.Focused Then
                        tbRMail.Focus()
                    ElseIf tbRPassConfirm.Focused Then
                        tbRPass.Focus()
                    ElseIf cbCountry.Focused Then
                        tbRPassConfirm.Focus()
                    ElseIf tbRDOBYear.Focused Then
                        cbCountry.Focus()
                    ElseIf tbRDOBMonth.Focused Then
                        tbRDOBYear.Focus()
                    ElseIf tbRDOBDay.Focused Then
                        tbRDOBMonth.Focus()
                    ElseIf RadioButtonSex1.Focused Then
                        tbRDOBDay.Focus()
                    ElseIf RadioButtonSex2.Focused Then
                        RadioButtonSex1.Focus()
                    ElseIf cbMails.Focused Then
                        RadioButtonSex2.Focus()
                    ElseIf cbTerms.Focused Then
                        cbMails.Focus()
                    ElseIf llTerms.Focused Then
                        cbTerms.Focus()
                    ElseIf bRRegister.Focused Then
                        llTerms.Focus()
                    ElseIf bRCancel.Focused Then
                        bRRegister.Focus()
                    End If
                End If
            ElseIf e.KeyCode = Keys.Up Then
                If tbUser.Focused Then
                    bRegister.Focus()
                ElseIf tbPass.Focused Then
                    tbUser.Focus()
                ElseIf cbRemember.Focused Then
                    tbPass.Focus()
                ElseIf bLogin.Focused Then
                    cbRemember.Focus()
                ElseIf llLostPass.Focused Then
                    bLogin.Focus()
                ElseIf bRegister.Focused Then
                    llLostPass.Focus()
                End If
            ElseIf e.KeyCode = Keys.Down Then
                If tbUser.Focused Then
                    tbPass.Focus()
                ElseIf tbPass.Focused Then
                    cbRemember.Focus()
                ElseIf cbRemember.Focused Then
                    bLogin.Focus()
                ElseIf bLogin.Focused Then
                    llLostPass.Focus()
                ElseIf llLostPass.Focused Then
                    bRegister.Focus()
                ElseIf bRegister.Focused Then
                    tbUser.Focus()
                End If
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter on the user box moves to the password box. Enter on the password box
                ' submits through the same handler as the login button, with Nothing as the event
                ' args.
                If tbUser.Focused Then
                    tbPass.Focus()
                ElseIf tbPass.Focused Then
                    bLogin_Click(bLogin, Nothing)
                ElseIf tbMailLostPass.Focused Then
                    bLostPass_Click(bLostPass, Nothing)
                End If
            End If

        ElseIf pnlBanner.Visible = False And pnlLoginRegister.Visible = False Then


            'Mini Control
            If pnlDummyBar.Visible Or pnlMenu.Visible Then
                ' selMenuItem stays within 0..5, one value per bar button. The arrows stop at the
                ' ends instead of wrapping, and placeSelection redraws the marker.
                If e.KeyCode = Keys.Left Then
                    If selMenuItem > 0 Then
                        selMenuItem -= 1
                        placeSelection()
                    End If
                End If
                If e.KeyCode = Keys.Right Then
                    If selMenuItem < 5 Then
                        selMenuItem += 1
                        placeSelection()
                    End If
                End If
                ' The same index means a different button depending on m_bDummyBar. For example, 0
                ' is volume up on the dummy bar but the channel list on the menu.
                If e.KeyCode = Keys.Enter Then
                    If m_bDummyBar Then
                        Select Case selMenuItem
                            Case 0
                                PBVolumeUp_Click(PBVolumeUp, Nothing)
                            Case 1
                                PBVolumeDown_Click(PBVolumeDown, Nothing)
                            Case 2
                                PBDummyInfo_Click(PBDummyInfo, Nothing)
                            Case 3
                                PBChannelUp_Click(PBChannelUp, Nothing)
                            Case 4
                                PBChannelDown_Click(PBChannelDown, Nothing)
                            Case 5
                                PBDummyPlayStop_Click(PBDummyPlayStop, Nothing)
                        End Select
                    Else
                        Select Case selMenuItem
                            Case 0
                                PBChanlist_Click(PBChanList, Nothing)
                            Case 1
                                PBAddRemoveFav_Click(PBAddRemoveFav, Nothing)
                            Case 2
                                PBChanInfo_Click(PBChanInfo, Nothing)
                            Case 3
                                PBSearch_Click(PBSearch, Nothing)
                            Case 4
                                PBFullScreen_Click(PBFullScreen, Nothing)
                            Case 5
                                PBShowProperties_Click(PBShowProperties, Nothing)
                        End Select
                    End If
                End If
                ' In this mode Up and Down change the volume instead of moving the selection.
                If e.KeyCode = Keys.Up Then
                    e.Handled = True
                    volUp()
                End If
                If e.KeyCode = Keys.Down Then
                    e.Handled = True
                    volDown()
                End If
                ' Every key is marked handled here, not only the keys used above.
                e.Handled = True

            ElseIf pnlFavs.Visible Then
                ' selFavState 0 means a favourite tile holds the selection, and 1 means the button
                ' row under PBSelectionFav holds it. The tiles form a 2x2 grid with 0 and 1 on top
                ' and 2 and 3 below. Up from 2 goes to 0 and from 3 goes to 1, and Up on the top
                ' row keeps the index.
                If e.KeyCode = Keys.Up Then

                    Select Case selFavState
                        Case 0
                            Select Case selFavIndex
                                Case 0

                                Case 1

                                Case 2
                                    selFavIndex = 0
                                Case 3
                                    selFavIndex = 1
                            End Select
                            highlightFav(True)
                        ' Leaving the button row upward picks a column from selFavItem and skips
                        ' hidden tiles. Items 2..4 go to the right column (3, else 1, else 0), and
                        ' items 0..1 go to the left column (2, else 0).
                        Case 1
                            selFavState = 0
                            PBSelectionFav.Visible = False
                            If selFavItem > 1 Then
                                If tbFav3.Visible Then
                                    selFavIndex = 3
                                ElseIf tbFav1.Visible Then
                                    selFavIndex = 1
                                Else
                                    selFavIndex = 0
                                End If
                            Else
                                If tbFav2.Visible Then
                                    selFavIndex = 2
                                Else
                                    selFavIndex = 0
                                End If
                            End If
                            highlightFav(True)
                    End Select
                    e.Handled = True
                End If
                If e.KeyCode = Keys.Down Then
                    e.Handled = True
                    ' Down from a top tile goes to the tile below if that tile is visible;
                    ' otherwise it drops into the button row. From the bottom row it always drops.
                    ' Down while already in the button row does nothing.
                    Select Case selFavState
                        Case 0
                            Select Case selFavIndex
                                Case 0
                                    If tbFav2.Visible Then
                                        selFavIndex = 2
                                        highlightFav(True)
                                    Else
                                        selFavState = 1
                                        highlightFav(False)
                                        PBSelectionFav.Focus()
                                        PBSelectionFav.Visible = True
                                        placeSelection()
                                    End If
                                Case 1
                                    If tbFav3.Visible Then
                                        selFavIndex = 3
                                        highlightFav(True)
                                    Else
                                        selFavState = 1
                                        highlightFav(False)
                                        PBSelectionFav.Focus()
                                        PBSelectionFav.Visible = True
                                        placeSelection()
                                    End If
                                ' Unlike the two cases above, this path shows the selection marker
                                ' without calling PBSelectionFav.Focus.
                                Case Else
                                    selFavState = 1
                                    highlightFav(False)
                                    PBSelectionFav.Visible = True
                                    placeSelection()
                            End Select

                        Case 1
                    End Select

                End If

                If e.KeyCode = Keys.Left Then
                    Select Case selFavState
                        Case 0
                            If selFavIndex > 0 Then
                                selFavIndex -= 1
                                highlightFav(True)
                            ElseIf selFavIndex = 0 Then
                                ' At tile 0, Left pages back only when favStart - 4 > 0. With
                                ' favStart 8 it pages and lands on tile 3; with favStart 4 the
                                ' selection stays where it is.
                                If favStart - 4 > 0 Then
                                    highlightFav(False)
                                    PBFavLeft_Click(PBFavLeft, Nothing)
                                    PBSelectionFav.Visible = False
                                    selFavIndex = 3
                                    highlightFav(True)
                                End If
                            End If
                        Case 1
                            ' In the button row selFavItem ranges over 0..4, matching the five
                            ' Enter actions further down.
                            If selFavItem > 0 Then
                                selFavItem -= 1
                                placeSelection()
                            End If

                    End Select
                End If
                If e.KeyCode = Keys.Right Then
                    Select Case selFavState
                        Case 0
                            Dim txb As TextBox = Nothing
                            ' Right moves to the next tile only if that tile's text box is
                            ' visible, so the selection cannot land on a hidden slot.
                            If selFavIndex < 3 Then
                                txb = favButtonsTB(selFavIndex + 1)
                                If txb.Visible Then
                                    selFavIndex += 1
                                    highlightFav(True)
                                End If
                            ElseIf selFavIndex = 3 Then
                                ' At tile 3, Right pages forward when favStart + 4 <=
                                ' m_aFavList.Count. With favStart 4 and 8 favourites it pages and
                                ' lands on tile 0; with 7 favourites the selection stays.
                                If favStart + 4 <= m_aFavList.Count Then
                                    PBFavRight_Click(PBFavRight, Nothing)
                                    PBSelectionFav.Visible = False
                                    selFavIndex = 0
                                    highlightFav(True)
                                End If
                            End If
                        Case 1
                            If selFavItem < 4 Then
                                selFavItem += 1
                                placeSelection()
                            End If
                    End Select
                End If
                ' Enter clicks the selected tile. In the button row, selFavItem 0..4 instead picks
                ' add/remove, manage, page left, page right or back.
                If e.KeyCode = Keys.Enter Then
                    Select Case selFavState
                        Case 0
                            Select Case selFavIndex
                                Case 0
                                    PBFavBG0_Click(PBFavBG0, Nothing)
                                Case 1
                                    PBFavBG1_Click(PBFavBG1, Nothing)
                                Case 2
                                    PBFavBG2_Click(PBFavBG2, Nothing)
                                Case 3
                                    PBFavBG3_Click(PBFavBG3, Nothing)
                            End Select
                        Case 1
                            Select Case selFavItem
                                Case 0
                                    PBFAddRemoveFav_Click(PBFAddRemoveFav, Nothing)
                                Case 1
                                    PBManage_Click(PBManage, Nothing)
                                Case 2
                                    PBFavLeft_Click(PBFavLeft, Nothing)
                                Case 3
                                    PBFavRight_Click(PBFavRight, Nothing)
                                Case 4
                                    PBBack_Click(PBBack, Nothing)
                            End Select
                    End Select
                End If
                e.Handled = True

            Else
                ' Plain playback: Left and Right change channel, Up and Down change volume, and
                ' Enter opens favourites. If the favourites list is empty, Enter shows an error
                ' OSD and opens the system menu instead.
                If e.KeyCode = Keys.Right Then
                    nextChannel()
                End If
                If e.KeyCode = Keys.Left Then
                    previousChannel()
                End If
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True
                    If m_aFavList.Count <= 0 Then
                        setOSD(OSDtype.OSDerror, "No Favorites added yet")
                        openSysMenu()
                    Else
                        openFavs()
                    End If
                End If
                If e.KeyCode = Keys.Up Then
                    e.Handled = True
                    volUp()
                End If
                If e.KeyCode = Keys.Down Then
                    e.Handled = True
                    volDown()
                End If
                e.Handled = True
            End If

            ' F1 chooses dummy-bar mode and F2 chooses menu mode by setting m_bDummyBar first. The
            ' matching panel's visibility then decides whether to close or open.
            If e.KeyCode = Keys.F1 Then
                If Not m_bDummyBar Then
                    m_bDummyBar = True
                End If
                If pnlDummyBar.Visible Then
                    closeMenu()
                Else
                    openMenu()
                End If
            End If

            If e.KeyCode = Keys.F2 Then
                If m_bDummyBar Then
                    m_bDummyBar = False
                End If
                If pnlMenu.Visible Then
                    closeMenu()
                Else
                    openMenu()
                End If
            End If

            ' bannerActive is set before the banner is launched.
            If e.KeyCode = Keys.B Then
                bannerActive = True
                launchBanner()
            End If

        End If
    End Sub

#End Region
    Private Sub theNorrariaDisposeTimer_Tick(sender As Object, e As System.EventArgs) Handles tmrDispose.Tick
        ' The timer is disabled before Dispose, so the tick cannot run a second time on a disposed
        ' form.
        tmrDispose.Enabled = False
        Me.Dispose()
    End Sub

#Region "Widget Initialization"
    'Sets the screen images from the ImageLists
    Private Sub setImages()
        ' Shows progress on the splash form and pumps messages so it repaints during start-up.
        starterform.Loading2.Text = "Loading images..."
        Application.DoEvents()
        ' Button images are shared across panels: LEFT and RIGHT serve both the channel and
        ' favourite arrows, and INFO both info buttons.
        PBVolumeUp.Image = ilButtons.Images(buttonsImage.VOLUP)
        PBVolumeDown.Image = ilButtons.Images(buttonsImage.VOLDOWN)
        PBDummyInfo.Image = ilButtons.Images(buttonsImage.INFO)
        PBChannelUp.Image = ilButtons.Images(buttonsImage.LEFT)
        PBChannelDown.Image = ilButtons.Images(buttonsImage.RIGHT)
        PBDummyPlayStop.Image = ilButtons.Images(buttonsImage.CHANSTOP)
        PBChanList.Image = ilButtons.Images(buttonsImage.TVLIST)
        PBAddRemoveFav.Image = ilButtons.Images(buttonsImage.REMOVEFAV)
        PBChanInfo.Image = ilButtons.Images(buttonsImage.INFO)
        PBSearch.Image = ilButtons.Images(buttonsImage.SEARCH)
        PBFullScreen.Image = ilButtons.Images(buttonsImage.FULLSCREEN)
        PBShowProperties.Image = ilButtons.Images(buttonsImage.THENORRARIA)
        ' All four favourite tiles start with the first background image.
        PBFavBG0.Image = ilFavBG.Images(0)
        PBFavBG1.Image = ilFavBG.Images(0)
        PBFavBG2.Image = ilFavBG.Images(0)
        PBFavBG3.Image = ilFavBG.Images(0)
        PBManage.Image = ilButtons.Images(buttonsImage.MYFAVS)
        PBFavLeft.Image = ilButtons.Images(buttonsImage.LEFT)
        PBFavRight.Image = ilButtons.Images(buttonsImage.RIGHT)
        PBBack.Image = ilButtons.Images(buttonsImage.BACK)
        ' The list-selection icons use ImageList entries 0, 2, 1 and 3, in that order.
        pbListSelect1.Image = ilIconsRect.Images(0)
        pbListSelect2.Image = ilIconsRect.Images(2)
        pbListSelect3.Image = ilIconsRect.Images(1)
        pbListSelect4.Image = ilIconsRect.Images(3)
        PBBanner.Image = ilBannerImages.Images(0)

    End Sub

    ''' <summary>
    ''' Turns off error dialogs and context menus on both players, stops the second player and makes
    ''' AxWMP1 the current one. Then it applies the saved volume to both players; any exception
    ''' there is ignored, and the players keep their own volume.
    ''' </summary>
    Private Sub initWMP()

        AxWMP1.settings.enableErrorDialogs = False
        AxWMP2.settings.enableErrorDialogs = False
        AxWMP1.enableContextMenu = False
        AxWMP2.enableContextMenu = False
        AxWMP2.Ctlcontrols.stop()

        ' CurrentAxWMP must be assigned before the volume lines below, which read it.
        CurrentAxWMP = AxWMP1
        Try
            CurrentAxWMP.settings.volume = m_nLastVolume
            OtherAxWMP.settings.volume = m_nLastVolume
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Initial Functions"

    ''' <summary>
    ''' checkChanlist(chanlist.INIT) returns a status code, and only 0 triggers the favourites
    ''' download. The metadata lists are parsed and first playback starts for every code.
    ''' </summary>
    Private Sub initChannels()


        Dim nConnected As Integer = checkChanlist(chanlist.INIT)


        Select Case nConnected
            Case 0
                initFavs()
        End Select

        m_aCategories = ChanShow.parseMetaData("Categories")
        m_aCountries = ChanShow.parseMetaData("Countries")
        m_aLanguages = ChanShow.parseMetaData("Languages")
        initPlayFirst()
    End Sub

    ''' <summary>
    ''' Sends the favourites download request through serverRequest, then refreshes the mini icon.
    ''' </summary>
    Private Sub initFavs()
        serverRequest(reqType.DLFAVS, Nothing)
        setMiniIcon()

    End Sub

    Private Sub initLogin()
        ' Only OFFLINE, SERVERDOWN and ONLINE are handled. Any other m_nConnState leaves the login
        ' panel as it is.
        Select Case m_nConnState
            Case connStates.OFFLINE
                showLoginForm()
                launchConnectivityError()
            Case connStates.SERVERDOWN
                showLoginForm()
                launch_Error("Can't reach theNorraria server." & vbCrLf & "Try again?", 2, False, True, "Connectivity")
            Case connStates.ONLINE
                tbUser.Enabled = True
                tbPass.Enabled = True
                ' Auto-login happens only when both the saved user and the saved password are
                ' non-empty. On success, the banner-off tick handler is called directly and the
                ' login panel is replaced by the mini icon. On failure, the login form is shown
                ' and the mini icon is hidden.
                If m_strUser <> "" And m_strPass <> "" Then
                    If doLogin(m_strUser, m_strPass, True) Then

                        Me.BannerOffTimer_Tick(tmrBannerOff, Nothing)
                        pnlLoginRegister.Visible = False
                        pbMiniIcon.Visible = True
                        pbMiniIcon.BringToFront()
                    Else
                        pbMiniIcon.Visible = False
                        showLoginForm()

                    End If
                Else
                    ' Keyboard presence is checked only on the manual-login path.
                    m_bHasKeyboard = CBool(hasKeyboard())
                    showLoginForm()

                End If
        End Select

    End Sub

    Private Sub initPlayFirst()
        ' With channels loaded, playback resumes the last channel unless its ID is empty or "0";
        ' otherwise a random channel is picked. Random.Next(1, Count) returns 1..Count-1, for
        ' example 1..9 for 10 channels, and it returns 1 when Count is 1.
        If m_aAllChannels.Count > 0 Then
            setOSD(OSDtype.OSDmessage, "")
            If m_strLastChanID <> "" And m_strLastChanID <> "0" Then
                Launch_Channel(m_strLastChanID, False)
            Else
                Dim r As Random = New Random
                CurrentChannel = r.Next(1, m_aAllChannels.Count)
                Launch_Channel(CurrentChannel, False)
            End If
            ' The registry updates and the update-check timer start only after a channel has been
            ' launched.
            UpdateRegistry(1)
            UpdateRegistry(3)
            setMiniIcon()
            tmrCheckUpdates.Enabled = True
        Else
            ' With no channels, the app is still marked as started and an error OSD is shown.
            m_bAppStarted = True
            setOSD(OSDtype.OSDerror, "No Channels Available")

        End If

    End Sub

#End Region

#Region "Threads"

    ''' <summary>
    ''' Runs on localizationThread. m_bLocalizationEnd is set only after getLocalization returns.
    ''' </summary>
    Private Sub t_initLocalization()
        getLocalization()
        m_bLocalizationEnd = True
    End Sub

    ''' <summary>
    ''' Deletes subfolders of ApplicationData\Volatile that were last written before today. Only
    ''' dates are compared: a folder written yesterday at 23:59 is removed, while one written today
    ''' at 00:01 is kept. Errors on one folder are swallowed so the loop continues, but the
    ''' directory listing itself sits outside the Try.
    ''' </summary>
    Private Sub cleanVolatile()
        Dim dirs() As String
        dirs = Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Volatile")
        Dim i As Integer = 0
        Dim strtDate As Date = Date.Now.Date
        For i = 0 To dirs.Length - 1 Step 1
            Try
                If Date.Compare(Directory.GetLastWriteTime(dirs(i)).Date, strtDate) < 0 Then
                    Directory.Delete(dirs(i), True)

                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region

#Region "AxWMP Events"
    Private Sub WMP_MediaError(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MediaErrorEvent) Handles AxWMP2.MediaError, AxWMP1.MediaError
        ' Nothing happens once stopped is already true. Otherwise the error is reported against
        ' futureChannel, the channel being switched to. Its URL is cleared, the framerate, OSD
        ' animation and timeout timers stop, and the failing player is stopped.
        If Not stopped Then
            tmrFramerate.Enabled = False
            Dim wmp As AxWMPLib.AxWindowsMediaPlayer = CType(sender, AxWMPLib.AxWindowsMediaPlayer)
            m_bAllowOSDMessage = True
            setOSD(OSDtype.OSDerror, futureChannel(chanField.NAME) & " not broadcasting")
            futureChannel(chanField.URL) = ""
            tmrOSD2Animation.Enabled = False
            tmrTimeout.Enabled = False
            wmp.Ctlcontrols.stop()
            ' If the visible player is not playing either, the app is marked stopped and the
            ' play/stop button shows the stop image. Finally the server is told that the channel
            ' stopped.
            If CurrentAxWMP.playState <> WMPLib.WMPPlayState.wmppsPlaying Then
                stopped = True
                PBDummyPlayStop.Image = ilButtons.Images(buttonsImage.CHANSTOP)
            End If
            aServerRequest(reqType.CHANSTOP, futureChannel(chanField.ID))
        End If
    End Sub

    Private Sub WMP_StatusChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWMP2.StatusChange, AxWMP1.StatusChange
    End Sub

    ''' <summary>
    ''' Every buffering event refreshes the OSD. When the event comes from the background player,
    ''' bgBufferDone is set; players are compared by Name.
    ''' </summary>
    Private Sub WMP_Buffering(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_BufferingEvent) Handles AxWMP2.Buffering, AxWMP1.Buffering
        Dim wmp As AxWMPLib.AxWindowsMediaPlayer = CType(sender, AxWMPLib.AxWindowsMediaPlayer)
        autoOSDview()

        If wmp.Name = OtherAxWMP.Name And Not bgBufferDone Then
            bgBufferDone = True
        End If

    End Sub

    Private Sub WMP_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWMP2.PlayStateChange, AxWMP1.PlayStateChange
        ' Play-state changes from both players all go through AxEvent.
        AxEvent(CType(sender, AxWMPLib.AxWindowsMediaPlayer), e)
    End Sub

    Private Sub WMP_Warning(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_WarningEvent) Handles AxWMP2.Warning, AxWMP1.Warning
        autoOSDview()
    End Sub

    Private Sub WMP_Disconnect(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_DisconnectEvent) Handles AxWMP2.Disconnect, AxWMP1.Disconnect
        autoOSDview()
    End Sub

    Private Sub WMP_MediaChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MediaChangeEvent) Handles AxWMP2.MediaChange, AxWMP1.MediaChange
        autoOSDview()
    End Sub

    Private Sub WMP_ErrorEvent(ByVal sender As Object, ByVal e As EventArgs) Handles AxWMP2.ErrorEvent, AxWMP1.ErrorEvent
        Dim wmp As AxWMPLib.AxWindowsMediaPlayer = CType(sender, AxWMPLib.AxWindowsMediaPlayer)
        ' Only an error from the visible player shows a message. An error on the background player
        ' just refreshes the OSD.
        If CurrentAxWMP.Name = wmp.Name Then

            setOSD(OSDtype.OSDerror, "Error connecting, please play again")
        End If
        autoOSDview()
    End Sub

    ''' <summary>
    ''' Performs the player swap, and resets waitingCounter on every state change. The swap runs
    ''' when the background player reports playing, through the event or its current state, and
    ''' wmpSwitchDone is still false. The old current player is stopped, and the sender becomes
    ''' CurrentAxWMP and is shown. Or and And here evaluate every operand.
    ''' </summary>
    Private Sub AxEvent(ByVal sender As AxWMPLib.AxWindowsMediaPlayer, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent)
        waitingCounter = 0
        If (e.newState = WMPLib.WMPPlayState.wmppsPlaying Or sender.playState = WMPLib.WMPPlayState.wmppsPlaying) And Not wmpSwitchDone And OtherAxWMP.Name = sender.Name Then
            bgBufferDone = False
            tmrFramerate.Enabled = True
            CurrentAxWMP.Ctlcontrols.stop()
            CurrentAxWMP = sender
            OtherAxWMP.Visible = False
            CurrentAxWMP.Visible = True
            ' wmpSwitchDone is set only when the banner is hidden. While the banner is visible,
            ' the condition above can be met again.
            If Not Me.pnlBanner.Visible Then
                CurrentAxWMP.BringToFront()
                wmpSwitchDone = True
            End If

            ' After the swap, the open panel is brought in front of the video so it stays visible.
            openSysMenu()
            If Me.pnlMenu.Visible Then
                pnlMenu.BringToFront()
            ElseIf Me.pnlDummyBar.Visible Then
                pnlDummyBar.BringToFront()
            ElseIf Me.pnlFavs.Visible Then
                Me.pnlFavs.BringToFront()
            Else
                openSysMenu()
            End If

            Me.Focus()
            ' Commits the switch: futureChannel is copied into presentChannel with copyChan, and
            ' then its URL is cleared, as WMP_MediaError also does.
            m_strLastChanID = futureChannel(chanField.ID)
            presentChannel = copyChan(futureChannel)
            futureChannel(chanField.URL) = ""
            UpdateRegistry(1)
            UpdateRegistry(3)
            Application.DoEvents()

        End If
        autoOSDview()

        ' A buffering state from the background player also sets bgBufferDone, as WMP_Buffering
        ' does.
        If e.newState = WMPLib.WMPPlayState.wmppsBuffering And sender.Name = OtherAxWMP.Name And Not bgBufferDone Then
            bgBufferDone = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Lowers the volume by 4 and clamps it at 0; for example, 3 gives -1, which is stored as 0.
    ''' Both players get the same value, so a swap keeps the level. m_nLastVolume is read back from
    ''' the player, and initWMP reapplies it at start-up. Any exception is ignored.
    ''' </summary>
    Private Sub volDown()
        Try
            Dim nVol As Integer = CurrentAxWMP.settings.volume - 4
            If nVol <= 0 Then
                CurrentAxWMP.settings.volume = 0
                OtherAxWMP.settings.volume = 0
            Else
                CurrentAxWMP.settings.volume = nVol
                OtherAxWMP.settings.volume = nVol
            End If
            setOSD(OSDtype.OSDvolume, "")
            m_nLastVolume = CurrentAxWMP.settings.volume
        Catch ex As Exception

        End Try
    End Sub

End Class
