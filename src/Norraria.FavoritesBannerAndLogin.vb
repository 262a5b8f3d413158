Imports System.Runtime.InteropServices
Imports System.Media
Imports Microsoft.WindowsMobile.Samples.Location
Imports Microsoft.VisualBasic
Imports Microsoft.WindowsMobile


Partial Public Class Norraria
    Inherits System.Windows.Forms.Form


#Region "Favs"


    'favs menu: Fav Forward
    Private Sub PBFavRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFavRight.Click
        ' Records item 3 as the selected menu item and calls placeSelection before the bound
        ' check, so both happen even when no next page exists.
        selMenuItem = 3
        placeSelection()
        ' Pages move in steps of four, and favorites are counted from 1: favStart starts at 1, and
        ' an entry exists while its position is at most Count. With 6 favorites and favStart 1, 5
        ' <= 6 moves to the page showing entries 5 and 6. With exactly 4 favorites, 5 <= 4 fails
        ' and nothing changes.
        If favStart + 4 <= m_aFavList.Count Then
            PBFavLeft.Enabled = True
            favStart = favStart + 4
            openFavs()
        End If

    End Sub

    'favs menu: Back
    Private Sub PBBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBBack.Click
        ' Item 4 is recorded as the selection before closeFavs hides the panel and rebuilds
        ' m_aChannels.
        selMenuItem = 4
        placeSelection()
        closeFavs()
    End Sub

    'open Favs menu
    Private Sub openFavs()
        ' Does nothing while the banner or the login/register panel is showing, so the favorites
        ' panel never opens over either of them. The whole panel is rebuilt from favStart and
        ' m_aFavList on each call, which is why both paging and reopening end here.
        If Not pnlBanner.Visible And Not pnlLoginRegister.Visible Then
            pnlListSelection.Visible = False
            pnlFavs.Visible = True
            pnlFavs.BringToFront()
            ' Both arrows start enabled. The checks below disable the left one on the first page
            ' and the right one when any of the four slots is empty.
            PBFavLeft.Enabled = True
            PBFavRight.Enabled = True

            Dim cont As Integer = 0
            Dim favCTRL As Control
            Dim strFav() As String = New String(CHANLIST_FIELDS) {}

            ' Height follows the total favorite count, not the entries on the current page. None
            ' gives the back button plus the empty-list label plus 18. One or two give one row of
            ' slots, and three or more give two rows. The panel is then pinned to the bottom edge
            ' of the form.
            If m_aFavList.Count = 0 Then
                pnlFavs.Height = PBBack.Height + lblNoFavs.Height + 10 + 8
                lblNoFavs.Visible = True
            ElseIf m_aFavList.Count <= 2 Then
                lblNoFavs.Visible = False
                pnlFavs.Height = PBBack.Height + PBFavBG3.Height + 10
            Else
                lblNoFavs.Visible = False
                pnlFavs.Height = PBBack.Height + 2 * PBFavBG3.Height + 10
            End If

            pnlFavs.Location = New Point(0, Me.Height() - pnlFavs.Height)

            ' Steps back one page when favStart has run past the list, for example after the list
            ' shrank while a later page was open: with favStart 5 and Count 4 it becomes 1.
            If favStart > m_aFavList.Count And favStart >= 4 Then
                favStart = favStart - 4
            End If

            ' favStart takes the values 1, 5, 9 and so on, so only the first page is below 4, and
            ' it has no previous page.
            If favStart < 4 Then
                PBFavLeft.Enabled = False
            End If

            ' Fills slots cont = 0 to 3 with entries favStart + cont. Each slot is updated both
            ' through the named controls PBFavBG<n> and tbFav<n>, found by scanning
            ' pnlFavs.Controls, and through favButtonsTB(cont).
            While (cont < 4)
                If favStart + cont <= m_aFavList.Count Then

                    For Each favCTRL In pnlFavs.Controls
                        Select Case favCTRL.Name
                            Case "PBFavBG" & cont
                                favCTRL.Visible = True
                                favCTRL.SendToBack()
                            Case "tbFav" & cont
                                favCTRL.Visible = True
                                ' Each favorite is a string array indexed by chanField, and the
                                ' displayed text is its NAME field.
                                strFav = m_aFavList.Item(favStart + cont)
                                favCTRL.Text = strFav(chanField.NAME)
                                favCTRL.BringToFront()
                        End Select
                    Next

                    strFav = m_aFavList.Item(favStart + cont)
                    favButtonsTB(cont).Text = strFav(chanField.NAME)
                    favButtonsTB(cont).Visible = True
                    favButtonsTB(cont).BringToFront()

                Else


                    For Each favCTRL In pnlFavs.Controls

                        Select Case favCTRL.Name

                            Case "PBFavBG" & cont
                                favCTRL.Visible = False

                            Case "tbFav" & cont
                                favCTRL.Visible = False

                        End Select

                    Next

                    ' An empty slot means the list ends on this page, so the forward arrow is
                    ' disabled. A full last page, for example exactly 8 favorites on page 2, keeps
                    ' the arrow enabled, and PBFavRight_Click's own bound check then refuses to
                    ' move.
                    favButtonsTB(cont).Visible = False
                    PBFavRight.Enabled = False
                End If
                cont += 1

            End While

            If m_aFavList.Count > 0 Then
                ResPagesLbl.Visible = True
                ' Page numbers are rounded up. favStart 5 with 6 favorites gives Ceiling(1.25) = 2
                ' and Ceiling(1.5) = 2, shown as 2/2. favStart 1 gives Ceiling(0.25) = 1.
                ResPagesLbl.Text = Math.Ceiling(favStart / 4) & "/" & Math.Ceiling(m_aFavList.Count / 4)
                ' The selection resets to slot 0 on every rebuild, and highlightFav(True) paints
                ' that slot instead of showing PBSelectionFav.
                selFavIndex = 0
                selFavState = 0
                highlightFav(True)
                PBSelectionFav.Visible = False
            Else
                ResPagesLbl.Visible = False
                placeSelection()
            End If

        End If
    End Sub

    'close Favs Menu
    Private Sub closeFavs()
        ' Restores m_aChannels from the list named by the last category indicator, and an unknown
        ' indicator falls back to all channels. An empty source list leaves m_aChannels unchanged.
        pnlFavs.Visible = False
        Select Case Globals.m_strLastCategoryIndicator
            Case "ALL"
                If m_aAllChannels.Count > 0 Then
                    m_aChannels = copyCol(m_aAllChannels)
                End If
            Case "FAV"
                If m_aFavList.Count > 0 Then
                    m_aChannels = copyCol(m_aFavList)
                End If
            Case "SEARCH"
                If m_aChannelSearch.Count > 0 Then
                    m_aChannels = copyCol(m_aChannelSearch)
                End If
            Case "FILT"
                If m_aFilteredChannels.Count > 0 Then
                    m_aChannels = copyCol(m_aFilteredChannels)
                End If
            Case Else
                If m_aAllChannels.Count > 0 Then
                    m_aChannels = copyCol(m_aAllChannels)
                End If
        End Select
        openSysMenu()
    End Sub

    'tune to Favorite channel
    Private Sub playFav(ByVal favIndex As Integer)
        ' The favorites are copied into m_aChannels before the ID lookup, which reads favIndex
        ' from Globals.m_aChannels. favIndex is a position in m_aFavList, namely favStart plus the
        ' slot number.
        m_aChannels = copyCol(m_aFavList)
        m_strLastCategoryIndicator = "FAV"
        Dim strID As String = GetChannelinfo(favIndex, chanField.ID, Globals.m_aChannels)
        ' The PLAYFAV request is sent before Launch_Channel starts playback of the same ID.
        aServerRequest(reqType.PLAYFAV, strID)
        CurrentChannel = favIndex
        Launch_Channel(strID, True)
        ' closeFavs runs after tuning, so its category switch rebuilds m_aChannels again.
        ' openSysMenu is called both inside closeFavs and once more here.
        closeFavs()
        setMiniIcon()
        openSysMenu()
    End Sub


    ''' <summary>
    ''' Focus moves off the text box to PBFavBG0 before tuning, so each tbFav&lt;n&gt; behaves like
    ''' a button. Gaining focus plays entry favStart + n, the same entry a click on PBFavBG&lt;n&gt;
    ''' plays.
    ''' </summary>
    Private Sub tbFav0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFav0.GotFocus
        PBFavBG0.Focus()
        playFav(favStart)
    End Sub
    Private Sub PBFavBG0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFavBG0.Click
        playFav(favStart)
    End Sub
    Private Sub tbFav1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFav1.GotFocus
        PBFavBG0.Focus()
        playFav(favStart + 1)
    End Sub
    Private Sub PBFavBG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFavBG1.Click
        playFav(favStart + 1)
    End Sub
    Private Sub tbFav2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFav2.GotFocus
        PBFavBG0.Focus()
        playFav(favStart + 2)
    End Sub
    Private Sub PBFavBG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFavBG2.Click
        playFav(favStart + 2)
    End Sub
    Private Sub tbFav3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFav3.GotFocus
        PBFavBG0.Focus()
        playFav(favStart + 3)
    End Sub
    Private Sub PBFavBG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFavBG3.Click
        playFav(favStart + 3)
    End Sub

    'highlight Favs on favMenu
    Private Sub highlightFav(ByVal mode As Boolean)
        Dim cont As Integer

        ' Slot selFavIndex gets image 1 from ilFavBG, white text and the RGB 237,165,20
        ' background. Every other slot gets image 0 with a white background and black text. All
        ' four slots are painted whether they are visible or not.
        If mode Then
            For cont = 0 To 3
                If cont <> selFavIndex Then
                    favbuttonspb(cont).Image = ilFavBG.Images(0)
                    favButtonsTB(cont).BackColor = Color.White
                    favButtonsTB(cont).ForeColor = Color.Black
                Else
                    favbuttonspb(selFavIndex).Image = ilFavBG.Images(1)
                    favButtonsTB(cont).ForeColor = Color.White
                    favButtonsTB(cont).BackColor = Color.FromArgb(237, 165, 20)
                End If
            Next

        Else
            ' False clears the highlight from all four slots.
            For cont = 0 To 3
                favbuttonspb(cont).Image = ilFavBG.Images(0)
                favButtonsTB(cont).BackColor = Color.White
                favButtonsTB(cont).ForeColor = Color.Black
            Next
        End If

    End Sub

#End Region

#Region "Banner"
    'Show Banner on screen
    Private Sub launchBanner()
        ' Requires both bannerActive, which tmrBannerActivation's tick sets, and m_bAppStarted.
        ' Clearing bannerActive at the end blocks a repeat until the activation timer ticks again.
        If bannerActive And m_bAppStarted Then
            ' Both players are stopped, and the current one is also hidden and muted, so nothing
            ' plays behind the banner. BannerOffTimer_Tick undoes the hide and the mute.
            CurrentAxWMP.Ctlcontrols.stop()
            OtherAxWMP().Ctlcontrols.stop()

            ' The banner is scaled first because the action button and the label are placed from
            ' its final bounds. Action sits just above its top-right corner and lBanner just above
            ' its top-left corner.
            PBBanner.Bounds = centerimage(PBBanner)
            Action.Location = New Point(PBBanner.Right - Action.Width, PBBanner.Location.Y - Action.Bounds.Height)
            lBanner.Location = New Point(PBBanner.Location.X, PBBanner.Location.Y - lBanner.Bounds.Height)

            OSD1.Visible = False
            OSD2.Visible = False
            Action.Enabled = True
            CurrentAxWMP.Visible = False
            CurrentAxWMP.settings.mute = True

            pnlBanner.Visible = True
            pnlBanner.BringToFront()

            pnlSysMenu.Visible = False
            pbMiniIcon.Visible = False
            ' tmrBannerOff sets how long the banner stays up, and its tick hides the banner again.
            tmrBannerOff.Enabled = True
            bannerActive = False
        End If
    End Sub

    'Hide Banner
    Private Sub BannerOffTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBannerOff.Tick
        ' The timer disables itself first so each run acts once. bLogin_Click also calls this
        ' handler directly after a successful login, so the same steps bring back the player and
        ' system menu in both cases and set Globals.m_bAppStarted.
        tmrBannerOff.Enabled = False
        pnlBanner.Visible = False
        Globals.m_bAppStarted = True
        CurrentAxWMP.Visible = True
        CurrentAxWMP.settings.mute = False
        CurrentAxWMP.BringToFront()
        pnlSysMenu.Visible = True
        pnlSysMenu.BringToFront()
        autoOSDview()
        openSysMenu()
    End Sub

    'Banner activation
    Private Sub BannerActivationTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBannerActivation.Tick
        bannerActive = True
    End Sub


    'SMS action from banner
    Private Sub Action_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Action.Click
        ' Button2 makes No the default answer of the confirmation.
        Dim result As DialogResult = MessageBox.Show("You are about to send a SMS" & vbNewLine _
                                                      & "are you sure?", _
                                                      "Send SMS?", _
                                                      MessageBoxButtons.YesNo, _
                                                      MessageBoxIcon.Question, _
                                                      MessageBoxDefaultButton.Button2)

        If result = DialogResult.Yes Then
            If isCellAvailable() Then
                Try
                Catch ex As Exception
                    MessageBox.Show("Error Sending Message" & vbNewLine & ex.Message.ToString(), "Error")
                End Try
            Else
                MessageBox.Show("No Cell Network detected", "Error")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Scales in 10% steps. It first grows while either side is below the form's size, then shrinks
    ''' while either side exceeds it, so the result fits the form with roughly the original aspect
    ''' ratio but need not fill it. Each product is rounded back to Integer. For example, a 240x180
    ''' image on a 240x320 form grows to 468x351, then shrinks to 223x167.
    ''' </summary>
    Private Function centerimage(ByVal image As PictureBox) As Drawing.Rectangle
        Dim newWidth As Integer = image.Width
        Dim newHeight As Integer = image.Height

        While newWidth < Me.Bounds.Width Or newHeight < Me.Bounds.Height
            newWidth = newWidth * 1.1
            newHeight = newHeight * 1.1
        End While
        While newWidth > Me.Bounds.Width Or newHeight > Me.Bounds.Height
            newWidth = newWidth * 0.9
            newHeight = newHeight * 0.9
        End While

        ' The rectangle is centred inside pnlBanner, although the size limits above come from the
        ' form's bounds. The halves are rounded back to Integer.
        Dim X As Integer = (pnlBanner.Bounds.Width - newWidth) / 2
        Dim y As Integer = (pnlBanner.Bounds.Height - newHeight) / 2
        Dim myRect As New Drawing.Rectangle(X, y, newWidth, newHeight)
        Return myRect

    End Function

#End Region

    Private Sub bLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLogin.Click


        ' The password is hashed with Globals.getMd5Hash before anything else. Only this hash goes
        ' to doLogin, which may keep it in m_strPass.
        Dim myPass As String = Globals.getMd5Hash(tbPass.Text)

        ' properLogin("login") rejects only an empty user name or password and shows its own
        ' error. Nothing else happens on failure.
        If properLogin("login") Then

            ' The input panel and the button are disabled and the caption is changed while doLogin
            ' runs, so the disabled button cannot start a second login.
            InputPanel1.Enabled = False
            bLogin.Enabled = False
            bLogin.Text = "Login..."

            If doLogin(tbUser.Text, myPass, cbRemember.Checked) Then

                ' The registry is written only when Remember is ticked, and only after a
                ' successful login.
                If cbRemember.Checked Then
                    UpdateRegistry(4)
                End If
                pnlLoginRegister.Visible = False
                InputPanel1.Enabled = False
                ' Calling the banner-off handler directly reuses its steps to show the player and
                ' the system menu once the login panel is hidden.
                BannerOffTimer_Tick(tmrBannerOff, Nothing)
            Else
                'if it's not login and no error returned then internet prob.

                Dim errorLines As Integer = 2
                Dim errorMSG As String
                ' The message prefers the server's error text. With none, an offline connection
                ' state gives the no-data-connection message, and anything else gives Unknown
                ' Error with errorLines reduced from 2 to 1.
                If Not (m_strResponseError = "") Then
                    errorMSG = m_strResponseError
                Else
                    If m_nConnState = connStates.OFFLINE Then
                        errorMSG = "No data connection detected. Maybe WiFi is turned off."
                    Else
                        errorMSG = "Unknown Error"
                        errorLines = 1
                    End If
                End If

                ' Both buttons are disabled around launch_Error. Only bLogin is enabled again
                ' here, and bRegister stays disabled until bErrorOK_Click re-enables it.
                bLogin.Enabled = False
                bRegister.Enabled = False
                launch_Error(errorMSG, errorLines, True, False, "Connectivity")
                bLogin.Enabled = True
                bLogin.Text = "Login"
            End If
        End If
    End Sub

    Private Sub bRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRegister.Click
        ' Every sign-up field is reset. The date fields get the placeholders yyyy, mm and dd,
        ' which their GotFocus handlers clear.
        InputPanel1.Enabled = False
        pnlLogin.Visible = False
        pnlSignUp.Visible = False
        pnlRConfirm.Visible = False
        tbRUser.Text = String.Empty
        tbRMail.Text = String.Empty
        tbRPass.Text = String.Empty
        tbRPassConfirm.Text = String.Empty
        cbCountry.Text = String.Empty
        tbRDOBYear.Text = "yyyy"
        tbRDOBMonth.Text = "mm"
        tbRDOBDay.Text = "dd"
        RadioButtonSex1.Checked = False
        RadioButtonSex2.Checked = False
        cbMails.Checked = False
        cbTerms.Checked = False
        pnlSignUpForm.Visible = True
        ' m_bHasKeyboard is refreshed before tbRUser.Focus, because that focus raises
        ' tbRUser_GotFocus, which reads the flag to decide whether to enable the soft input panel.
        m_bHasKeyboard = hasKeyboard()
        pnlSignUpForm.BringToFront()
        tbRUser.Focus()
    End Sub

    Private Sub bRRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRRegister.Click




        ' The confirmation step opens only when every registration check in properLogin passes.
        If properLogin("reg") Then


            launch_SignUpConfirmation()
        End If


    End Sub

    ''' <summary>
    ''' Returns to the login screen with the error panel hidden and focus in the user name box. That
    ''' box's GotFocus handler may bring up the input panel.
    ''' </summary>
    Private Sub bRCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRCancel.Click
        pnlSignUpForm.Visible = False
        pnlLogin.Visible = True
        pnlSignUp.Visible = True
        pnlLoginError.Visible = False
        tbUser.Focus()
    End Sub

    Private Sub bRTermsBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRTermsBack.Click
        pnlTerms.Visible = False
    End Sub

    Private Function properLogin(ByVal from As String) As Boolean

        ' Checks stop at the first failure, show one message through launch_Error and return
        ' False. A from value other than login or reg skips every check and returns True.
        If from.Equals("login") Then
            If tbUser.Text = "" Or tbPass.Text = "" Then
                launch_Error("Username or password do not match." & vbNewLine & "Please re-type them again.", 2, False, False, "Login")
                Return False
            End If
        ElseIf from.Equals("reg") Then
            If tbRUser.Text = "" Then
                launch_Error("Username is missing. Please re-type it again.", 2, False, False, "Sign up")
                Return False
            ElseIf tbRPass.Text = "" Then
                launch_Error("Password is missing. Please re-type it again.", 2, False, False, "Sign up")
                Return False
            ElseIf tbRPassConfirm.Text = "" Or tbRPassConfirm.Text <> tbRPass.Text Then
                launch_Error("Passwords do not match. Please verify them.", 2, False, False, "Sign up")
                Return False
            ElseIf Not validEmail(tbRMail.Text) Then
                launch_Error("E-mail address does not seem to be valid. Please re-type it again.", 3, False, False, "Sign up")
                Return False
            ElseIf cbCountry.SelectedItem = Nothing Then
                launch_Error("Please select your country.", 2, False, False, "Sign up")
                Return False
            ElseIf cbCountry.SelectedItem.ToString = "" Then
                launch_Error("Please select your country.", 2, False, False, "Sign up")
                Return False
            ElseIf Not validDOB(tbRDOBYear.Text, tbRDOBMonth.Text, tbRDOBDay.Text) Then
                launch_Error("Please check your birth date. (yyyy-mm-dd)", 2, False, False, "Sign up")
                Return False
            ElseIf RadioButtonSex1.Checked = False And RadioButtonSex2.Checked = False Then
                launch_Error("Please select your gender.", 2, False, False, "Sign up")
                Return False

            ElseIf Not cbTerms.Checked Then
                launch_Error("You must accept Terms of Use.", 2, False, False, "Sign up")
                Return False
            End If
            ' The error panel is hidden here only after a registration form passes all checks.
            pnlLoginError.Visible = False
        End If

        Return True
    End Function

    Private Function doLogin(ByVal user As String, ByVal pass As String, ByVal remember As Boolean) As Boolean
        ' The password hash is kept in m_strPass only when Remember is ticked. Otherwise any
        ' stored value is cleared.
        If remember Then
            m_strPass = pass
        Else
            m_strPass = ""
        End If

        ' Waits until m_bLocalizationEnd is set, pumping messages with DoEvents so the form keeps
        ' responding. It then aborts localizationThread if one was created.
        While Not m_bLocalizationEnd
            Application.DoEvents()
        End While
        If Not IsNothing(localizationThread) Then
            localizationThread.Abort()
        End If

        Dim res As Integer
        ' The user name is escaped with Uri.EscapeDataString, so characters such as & or = cannot
        ' break the u=...&p=... query. The hash is sent as it is.
        res = serverRequest(reqType.LOGIN, "u=" & Uri.EscapeDataString(user) & "&p=" & pass)

        ' A result of 0 means success and loads the channels through initChannels. Any other value
        ' copies m_strResponseError into tbErrorMessage, and bLogin_Click then builds its own
        ' message from m_strResponseError.
        Select Case res
            Case 0
                initChannels()
                Return True
            Case Else
                tbErrorMessage.Text = m_strResponseError
                Return False
        End Select

    End Function
    Private Sub tbUser_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbUser.GotFocus
        ' The soft input panel is enabled only when no hardware keyboard was detected.
        If m_bHasKeyboard = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbPass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPass.GotFocus
        If m_bHasKeyboard = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbRUser_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRUser.GotFocus
        ' Follows the same rule as the login boxes, but the panel is switched on only when it is
        ' not already enabled.
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbRPass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRPass.GotFocus
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub
    Private Sub tbRPassConfirm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRPassConfirm.GotFocus
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub
    Private Sub tbRHint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub
    Private Sub tbRMail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRMail.GotFocus
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbRDOBDay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRDOBDay.GotFocus
        ' The date placeholder is cleared when the box gains focus, so typing starts from an empty
        ' box. Text the user typed is kept.
        If tbRDOBDay.Text = "dd" Then
            tbRDOBDay.Text = String.Empty
        End If
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbRDOBMonth_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRDOBMonth.GotFocus
        If tbRDOBMonth.Text = "mm" Then
            tbRDOBMonth.Text = String.Empty
        End If
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub
    Private Sub tbRDOBYear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRDOBYear.GotFocus
        If tbRDOBYear.Text = "yyyy" Then
            tbRDOBYear.Text = String.Empty
        End If
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbMailLostPass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMailLostPass.GotFocus
        ' The placeholder must match the text in setLPMessage("info") and in the LostFocus handler
        ' below exactly. Focus clears it only while it is unchanged, and LostFocus puts it back
        ' when the box is left empty.
        If tbMailLostPass.Text = "Enter your e-mail" Then
            tbMailLostPass.Text = ""
        End If
        If m_bHasKeyboard = False And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbMailLostPass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMailLostPass.LostFocus
        ' Restores the placeholder, so an empty box still shows the hint.
        If tbMailLostPass.Text = "" Then
            tbMailLostPass.Text = "Enter your e-mail"
        End If
    End Sub

    Private Sub bErrorOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bErrorOK.Click
        ' Brings back the login and sign-up panels and re-enables the buttons that the login,
        ' register and error paths disable.
        pnlLoginError.Visible = False


        pnlLogin.Visible = True
        pnlLoginForm.BringToFront()
        pnlSignUp.Visible = True
        bLogin.Enabled = True
        bRRegister.Enabled = True
        bRegister.Enabled = True
        pnlRConfirm.Enabled = True

    End Sub

    Private Sub btnRetryYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetryYes.Click
        ' Replaces the retry prompt with Connecting... and re-enables the buttons before
        ' checkNetworkState and initLogin start the connection again.
        tbErrorMessage.Text = vbNewLine & "Connecting..."
        tbAdditionalCosts.Visible = False
        btnRetryYes.Visible = False
        btnRetryNo.Visible = False
        lErrorHeader.Visible = False
        bLogin.Enabled = True
        bRegister.Enabled = True
        pnlRConfirm.Enabled = True
        bRRegister.Enabled = True
        checkNetworkState(1, 1)
        initLogin()
    End Sub

    Private Sub btnRetryNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetryNo.Click
        ' Sets firstDispose, the flag Norraria_Closing checks to decide whether to run its full
        ' shutdown steps, before disposing the form.
        firstDispose = True
        Me.Dispose()
    End Sub

    Private Sub llLostPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llLostPass.Click
        launch_LostPass()
    End Sub

    Private Sub launch_LostPass()

        ' The info type resets the mail box to its placeholder, shows Cancel and labels the main
        ' button Send. llSendMail is hidden for this step.
        setLPMessage("To recover your password, please type your or e-mail", "info")
        llSendMail.Visible = False
        pnlLostPass.Visible = True
        pnlLostPass.BringToFront()

    End Sub


    Private Sub setLPMessage(ByVal msg As String, ByVal type As String)
        ' The label's height is stretched down to the next visible control, less 5. For ok that
        ' control is the Cancel button, because the mail box is hidden. For nok and info it is the
        ' mail box. Any other type leaves textHeight at 0, so the label gets zero height.
        Dim textHeight As Integer
        Select Case type
            Case "ok"
                textHeight = bLostPassCancel.Location.Y - lLostPassText.Location.Y - 5
                tbMailLostPass.Visible = False
                bLostPassCancel.Visible = False
                bLostPass.Text = "Ok"
            Case "nok"
                textHeight = tbMailLostPass.Location.Y - lLostPassText.Location.Y - 5
                bLostPassCancel.Visible = True
                tbMailLostPass.Visible = True
                bLostPass.Text = "Retry"
            Case "info"
                textHeight = tbMailLostPass.Location.Y - lLostPassText.Location.Y - 5
                tbMailLostPass.Text = "Enter your e-mail"
                bLostPassCancel.Visible = True
                tbMailLostPass.Visible = True
                bLostPass.Text = "Send"
        End Select

        ' Only the height changes, and the label keeps its location and width.
        lLostPassText.Bounds = New Rectangle(lLostPassText.Location.X, lLostPassText.Location.Y, lLostPassText.Width, textHeight)
        lLostPassText.Text = msg
    End Sub


End Class
