Option Explicit On
Imports Microsoft.WindowsCE.Forms

Public Class ChanNews
    ''' <summary>
    ''' Index of the highlighted menu button, from 0 to 5, where 0 is PBBetaArea, 1 PBNews, 2
    ''' PBHelpAbout, 3 PBProfile, 4 PBShare and 5 PBBack; it starts at 1 so the News button is
    ''' highlighted when the form opens.
    ''' </summary>
    Private m_nSelMenuItem As Integer = 1
    ''' <summary>
    ''' Holds a sharetype value for the chosen share method; until an option button is clicked it
    ''' keeps the Integer default 0, which equals sharetype.BEAM.
    ''' </summary>
    Private type As Integer

    Enum sharetype
        BEAM
        SMS
        MAIL
    End Enum

    Private Sub ChanNews_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Images are assigned before placeSelection so the highlight is positioned against buttons
        ' that already show their pictures; the checkbox is then loaded from the shared
        ' m_bRandomStart setting.
        setImages()
        placeSelection()
        cbOptionRandom.Checked = m_bRandomStart
    End Sub

    Private Sub ChanNews_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Left and Right step the highlight and stop at the ends: at index 5 Right does nothing,
        ' and at index 0 Left does nothing, so placeSelection never sees a value outside 0 to 5.
        If e.KeyCode = Keys.Left Then
            If m_nSelMenuItem > 0 Then
                m_nSelMenuItem -= 1
                placeSelection()
            End If
        End If

        If e.KeyCode = Keys.Right Then
            If m_nSelMenuItem < 5 Then
                m_nSelMenuItem += 1
                placeSelection()
            End If
        End If

        ' Enter goes first to whichever text box has focus (share, or one of the three profile
        ' edits, each of which asks for a Yes/No confirmation); only when none of them is focused
        ' does it act on the highlighted menu button.
        If e.KeyCode = Keys.Enter Then
            If tbTo.Focused Then
                bShare_Click(bShare, Nothing)
            ElseIf tbNewName.Focused Then
                showMessage("Change username to " & vbCrLf & tbNewName.Text & "?", "Username Change", 0)
            ElseIf tbNewPass.Focused Then
                showMessage("Change password to " & vbCrLf & tbNewPass.Text & "?", "Password Change", 0)
            ElseIf tbNewMail.Focused Then
                showMessage("Change e-mail to " & vbCrLf & tbNewMail.Text & "?", "E-mail Change", 0)
            Else
                ' Each case calls the same handler a mouse click would, so keyboard and touch take
                ' one path.
                Select Case m_nSelMenuItem
                    Case 0
                        PBBetaArea_Click(PBBetaArea, Nothing)
                    Case 1
                        PBNews_Click(PBNews, Nothing)
                    Case 2
                        PBHelpAbout_Click(PBHelpAbout, Nothing)
                    Case 3
                        PBProfile_Click(PBProfile, Nothing)
                    Case 4
                        PBShare_Click(PBShare, Nothing)
                    Case 5
                        PBBack_Click(PBBack, Nothing)
                End Select
            End If
        End If

    End Sub

    Private Sub setImages()
        ' PBBetaArea is the only menu button that gets no image here.
        PBNews.Image = Norraria.ilButtons.Images(buttonsImage.NEWS)
        PBHelpAbout.Image = Norraria.ilButtons.Images(buttonsImage.HELP)
        PBShare.Image = Norraria.ilButtons.Images(buttonsImage.SHARE)
        PBBack.Image = Norraria.ilButtons.Images(buttonsImage.BACK)
        PBProfile.Image = Norraria.ilButtons.Images(buttonsImage.PROFILE)
    End Sub

    ''' <summary>
    ''' Hides the share, profile and input panels and shows the browser panel; index 0 loads the
    ''' contact page, 1 the news page and 2 the help page, and any other index leaves the browser's
    ''' current page and caption unchanged.
    ''' </summary>
    Private Sub openURL(ByVal index As Integer)
        pnlShare.Visible = False
        pnlProfile.Visible = False
        pnlInput.Visible = False
        pnlBrowser.Visible = True
        pnlBrowser.BringToFront()

        ' When the connection state is OFFLINE, no URL is requested and the stored no-connection
        ' text is shown as the page instead.
        If m_nConnState <> connStates.OFFLINE Then
            Select Case index
                Case 0
                    lBrowser.Text = "Contact theNorraria"
                    Browser.Url = New System.Uri(m_strServerContactURL)
                Case 1
                    lBrowser.Text = "News"
                    Browser.Url = New System.Uri(m_strServerNewsURL)
                Case 2
                    lBrowser.Text = "Help"
                    Browser.Url = New System.Uri(m_strServerHelpURL)
            End Select
        Else
            Browser.DocumentText = m_strNoConnection
        End If
    End Sub

    Private Sub LaunchWebTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchWebTimer.Tick
        Try
            ' The timer is disabled before anything else so it fires only once; any exception in
            ' this handler is caught and discarded.
            LaunchWebTimer.Enabled = False

            If m_nConnState <> connStates.OFFLINE Then
                openURL(1)
            Else
                Browser.DocumentText = m_strNoConnection
            End If
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub LaunchWebTimer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchWebTimer2.Tick
        Try
            ' Polls on each tick until the browser stops loading, then turns itself off; while the
            ' browser is busy, nothing changes and the timer keeps running.
            If Not Browser.IsBusy Then
                LaunchWebTimer2.Enabled = False
                If m_nConnState = connStates.OFFLINE Then
                    Browser.DocumentText = m_strNoConnection
                End If
            End If
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub PBBetaArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBBetaArea.Click
    End Sub

    Private Sub PBNews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBNews.Click
        ' Setting the index before placeSelection keeps the highlight in step when the button is
        ' tapped rather than reached by the arrow keys.
        m_nSelMenuItem = 1
        placeSelection()
        pnlBrowser.BringToFront()
        openURL(1)
    End Sub

    Private Sub PBHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBHelpAbout.Click
        m_nSelMenuItem = 2
        placeSelection()
        pnlBrowser.BringToFront()
        openURL(2)
    End Sub

    Private Sub PBProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBProfile.Click
        m_nSelMenuItem = 3
        placeSelection()
        ' The profile and share buttons switch panels without touching the browser, so a page that
        ' is loading keeps loading behind them.
        showProfile()
    End Sub

    Private Sub PBShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBShare.Click
        m_nSelMenuItem = 4
        placeSelection()
        showShare()
    End Sub

    Private Sub PBBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBBack.Click
        ' Loading is stopped before the form is disposed; the other form is then brought forward
        ' and activated so focus returns to it.
        Browser.Stop()
        Me.Dispose()
        Norraria.BringToFront()
        Norraria.Activate()
    End Sub

    ''' <summary>
    ''' Moves the PBSelection highlight onto the button for m_nSelMenuItem, shifted 3 pixels right
    ''' and 3 up; for a button at (40, 200) the highlight goes to (43, 197).
    ''' </summary>
    Public Sub placeSelection()
        Dim offsetX As Integer = 3
        Dim offsetY As Integer = -3
        Dim button As PictureBox = Nothing

        ' No case covers values outside 0 to 5, so button stays Nothing and the Location line
        ' below would fail; every caller keeps the index in range.
        Select Case m_nSelMenuItem
            Case 0
                button = PBBetaArea
            Case 1
                button = PBNews
            Case 2
                button = PBHelpAbout
            Case 3
                button = PBProfile
            Case 4
                button = PBShare
            Case 5
                button = PBBack

        End Select

        PBSelection.Location = New Point(button.Location.X + offsetX, button.Location.Y + offsetY)
        PBSelection.Visible = True
        ' Sending the highlight to the back keeps it behind the buttons, so it shows only as a
        ' frame around the selected one.
        PBSelection.SendToBack()
    End Sub

#Region " Share code "
    ''' <summary>
    ''' Resets the share panel to its neutral state: all three option buttons unselected, address,
    ''' name and Share button hidden, and the prompt asking the user to pick an option.
    ''' </summary>
    Private Sub showShare()
        pnlBrowser.Visible = False
        pnlProfile.Visible = False
        pnlInput.Visible = False
        bBeam.BackColor = Color.White
        bSMS.BackColor = Color.White
        bMail.BackColor = Color.White
        bBeam.ForeColor = Color.Black
        bSMS.ForeColor = Color.Black
        bMail.ForeColor = Color.Black
        tbTo.Visible = False
        tbFriendName.Visible = False
        lShare.Text = "Select one of the options above to share theNorraria"

        bShare.Visible = False
        placeSelection()
        ' The keyboard check is refreshed each time the panel opens; the GotFocus handlers read
        ' m_bHasKeyboard to decide whether to bring up the on-screen input panel.
        m_bHasKeyboard = CBool(hasKeyboard())
        pnlShare.Visible = True
        pnlShare.BringToFront()
    End Sub

    ''' <summary>
    ''' Clears all three option buttons first, then inverts the colours of the one that matches
    ''' type, so only one ever looks selected.
    ''' </summary>
    Private Sub setlabel()
        bBeam.BackColor = Color.White
        bBeam.ForeColor = Color.Black
        bSMS.BackColor = Color.White
        bSMS.ForeColor = Color.Black
        bMail.BackColor = Color.White
        bMail.ForeColor = Color.Black

        Select Case type
            Case sharetype.BEAM
                bBeam.BackColor = Color.Black
                bBeam.ForeColor = Color.White
                lShare.Text = "You can beam theNorraria through IR or Bluetooth. This will send the setup file to your friend. Just enable IR or Blueetooth and click 'Share'"
                tbFriendName.Visible = False
                tbTo.Visible = False
            Case sharetype.SMS
                bSMS.BackColor = Color.Black
                bSMS.ForeColor = Color.White
                lShare.Text = "You can send an SMS to a friend to let him/her know how" & _
                " to get theNorraria. Simply type your friend number and click 'Share'"
                ' These placeholder strings must stay identical to the ones tested in
                ' tbTo_GotFocus, tbTo_LostFocus and bShare_Click, which decide from the exact text
                ' whether the user has typed anything.
                tbTo.Text = "Phone number"
                tbTo.Visible = True
                tbFriendName.Visible = True
            Case sharetype.MAIL
                bMail.BackColor = Color.Black
                bMail.ForeColor = Color.White
                lShare.Text = "To share theNorraria by e-mail, enter your friend's name" & _
                " and e-mail address and click 'Share'"
                tbTo.Text = "Friend's e-mail address"
                tbTo.Visible = True
                tbFriendName.Visible = True
        End Select

        lShare.Visible = True
        bShare.Visible = True
    End Sub

    Private Sub bBeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBeam.Click
        type = sharetype.BEAM
        setlabel()
    End Sub

    Private Sub bSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSMS.Click
        type = sharetype.SMS
        setlabel()
    End Sub

    Private Sub bMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMail.Click
        type = sharetype.MAIL
        setlabel()
    End Sub

    ''' <summary>
    ''' The button reads "Sending..." and is disabled for the whole call; every branch, including
    ''' the warning paths, falls through to the two lines at the end that re-enable it.
    ''' </summary>
    Private Sub bShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShare.Click
        bShare.Text = "Sending..."
        bShare.Enabled = False

        Select Case type
            Case sharetype.BEAM
                ' Starts Beam.exe with the attachment path and does not wait for it; disposing the
                ' Process object only releases the handle and does not stop the program.
                If isBTAvailable() Then
                    Dim Process As New System.Diagnostics.Process()
                    Dim command As String = "\Windows\Beam.exe"
                    Dim arguments As String = m_strAttachFile

                    Process.StartInfo = New System.Diagnostics.ProcessStartInfo(command, arguments)
                    Process.StartInfo.UseShellExecute = False
                    Process.Start()
                    Process.Dispose()

                    ' The server is told about the share only after the beam program has been
                    ' started.
                    aServerRequest(reqType.SPREAD, "bt")
                    'Beam file by Bluetooth
                Else
                    showMessage("Bluetooth deactivated or not available." & vbCrLf & _
                                "Please turn it on at Connection Manager", _
                                "Warning", 1)
                End If

            Case sharetype.SMS
                If correctFriendName() Then
                    ' The number must differ from the placeholder and must not be empty; any other
                    ' text passes this check and is handed to SendSMS unchanged.
                    If tbTo.Text <> "Phone number" And tbTo.Text <> "" Then
                        If isCellAvailable() Then
                            Try
                                ' A failure from SendSMS is shown as an error message, and
                                ' aServerRequest is then skipped because it comes after the send
                                ' inside the Try.
                                SendSMS(tbTo.Text, "Hi " & tbFriendName.Text & ", " & m_strUser & _
                                        " has invited you to theNorraria. Go To http://www.mobiletv.example" & _
                                        " and get the next killer app.")
                                aServerRequest(reqType.SPREAD, "sms")
                            Catch ex As Exception
                                showMessage("Error sending message" & vbCrLf & ex.Message, "Error", 1)
                            End Try
                        Else
                            showMessage("No cell network detected", "Error", 1)
                        End If
                    Else
                        showMessage("Incorrect phone number", "Warning", 1)
                    End If
                End If
            Case sharetype.MAIL
                If correctFriendName() Then
                    ' The friend name and user name are URL-escaped before being appended to the
                    ' request, while the address goes in as typed once validEmail accepts it.
                    If validEmail(tbTo.Text) Then
                        aServerRequest(reqType.SPREAD, "mail&e=" & tbTo.Text & "&dest=" _
                                                & Uri.EscapeDataString(tbFriendName.Text) & "&from=" & Uri.EscapeDataString(m_strUser))
                        ' The confirmation and field reset follow the request directly; no result
                        ' from aServerRequest is read here.
                        showMessage("Mail sent", "Share", 1)
                        tbTo.Text = "Friend's e-mail address"
                        tbFriendName.Text = "Your friend's name"
                    Else
                        showMessage("Incorrect e-mail address", "Warning", 1)
                    End If
                End If
        End Select

            ' Runs on every path through the Select, so the button always comes back enabled with
            ' its normal text.
            bShare.Text = "Share"
            bShare.Enabled = True

    End Sub

    ''' <summary>
    ''' Clears the placeholder only if it matches the current share type; for BEAM the box is
    ''' hidden, so neither case applies.
    ''' </summary>
    Private Sub tbTo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTo.GotFocus
        Select Case type
            Case sharetype.SMS
                If tbTo.Text = "Phone number" Then
                    tbTo.Text = ""
                End If
            Case sharetype.MAIL
                If tbTo.Text = "Friend's e-mail address" Then
                    tbTo.Text = ""
                End If
        End Select

        ' The soft input panel is enabled only when there is no hardware keyboard and it is not
        ' already on; enabling it raises InputPanel1_EnabledChanged, which resizes the panels.
        If Not m_bHasKeyboard And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If

        ' The menu highlight is hidden while typing and shown again when focus leaves the box.
        PBSelection.Visible = False
    End Sub

    Private Sub tbTo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTo.LostFocus
        ' Puts the placeholder back if the box was left empty, then closes the input panel and
        ' restores the highlight; for BEAM nothing happens.
        Select Case type
            Case sharetype.SMS
                If tbTo.Text = "" Then
                    tbTo.Text = "Phone number"
                End If
                InputPanel1.Enabled = False
                PBSelection.Visible = True
            Case sharetype.MAIL
                If tbTo.Text = "" Then
                    tbTo.Text = "Friend's e-mail address"
                End If
                InputPanel1.Enabled = False
                PBSelection.Visible = True
        End Select
    End Sub

    Private Sub tbFriendName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFriendName.GotFocus
        If tbFriendName.Text = "Your friend's name" Then
            tbFriendName.Text = ""
        End If

        If Not m_bHasKeyboard And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If

        PBSelection.Visible = False
    End Sub

    Private Sub tbFriendName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFriendName.LostFocus
        If tbFriendName.Text = "" Then
            tbFriendName.Text = "Your friend's name"
        End If
        PBSelection.Visible = True
    End Sub

    ''' <summary>
    ''' Returns False and shows a warning when the name is empty or still the placeholder, so the
    ''' SMS and mail branches stop before any send.
    ''' </summary>
    Public Function correctFriendName() As Boolean
        If tbFriendName.Text = "Your friend's name" Or tbFriendName.Text = "" Then
            showMessage("Please enter your friend's name", "Warning", 1)
            Return False
        End If

        Return True
    End Function
#End Region

#Region " Profile code "
    ''' <summary>
    ''' Fills the profile view from m_strUser and m_strMail and hides the three edit boxes, so only
    ''' the current values are visible until a change link is pressed.
    ''' </summary>
    Private Sub showProfile()
        pnlBrowser.Visible = False
        pnlShare.Visible = False
        pnlInput.Visible = False

        lProfileName.Text = m_strUser & " profile"
        lCurrentName.Text = m_strUser
        ' The password is never shown; the label always holds the same mask.
        lCurrentPass.Text = "*******"
        lCurrentMail.Text = m_strMail

        tbNewName.Text = m_strUser
        tbNewMail.Text = m_strMail

        lCurrentName.BringToFront()
        lCurrentMail.BringToFront()
        lCurrentPass.BringToFront()
        tbNewName.Visible = False
        tbNewPass.Visible = False
        tbNewMail.Visible = False

        pnlProfile.Visible = True
        pnlProfile.BringToFront()
    End Sub

    ''' <summary>
    ''' Two-step edit: the first click reveals an empty edit box, and a click while it is visible
    ''' asks for confirmation, whose Yes button then saves the value.
    ''' </summary>
    Private Sub llChangeName_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llChangeName.Click
        If tbNewName.Visible Then
            ' The caption must start with "Username"; bMessageYes_Click picks the field to save
            ' from the first word of the caption.
            showMessage("Change username to " & vbCrLf & tbNewName.Text & "?", "Username Change", 0)
        Else
            showToChange(tbNewName)
        End If
    End Sub

    Private Sub llChangePass_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llChangePass.Click
        If tbNewPass.Visible Then
            showMessage("Change password to " & vbCrLf & tbNewPass.Text & "?", "Password Change", 0)
        Else
            showToChange(tbNewPass)
        End If
    End Sub

    Private Sub llChangeMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llChangeMail.Click
        If tbNewMail.Visible Then
            showMessage("Change e-mail to " & vbCrLf & tbNewMail.Text & "?", "E-mail Change", 0)
        Else
            showToChange(tbNewMail)
        End If
    End Sub

    Private Sub tbNewMail_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewMail.GotFocus
        If Not m_bHasKeyboard And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbNewName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewName.GotFocus
        If Not m_bHasKeyboard And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    Private Sub tbNewPass_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNewPass.GotFocus
        If Not m_bHasKeyboard And InputPanel1.Enabled = False Then
            InputPanel1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Hides the edit box and saves the value chosen by the control's Name; serverRequest returning
    ''' 0 counts as success and any other value shows m_strResponseError.
    ''' </summary>
    Private Sub setData(ByVal data As TextBox)
        data.Visible = False
        Dim nResult As Integer

        Select Case data.Name
            Case "tbNewName"
                nResult = serverRequest(reqType.CHANGEDATA, "&name=" & Uri.EscapeDataString(tbNewName.Text))
                Select Case nResult
                    Case 0
                        ' Only the labels are updated on success; m_strUser itself is not assigned
                        ' here.
                        lCurrentName.Text = tbNewName.Text
                        showMessage("Username changed", "Success", 1)
                        lProfileName.Text = tbNewName.Text & " profile"
                    Case Else
                        showMessage(m_strResponseError, "Sorry", 1)
                End Select

            Case "tbNewPass"
                ' Only the getMd5Hash result of the new password is sent, never the typed text.
                Dim strMd5 As Object = getMd5Hash(tbNewPass.Text)
                nResult = serverRequest(reqType.CHANGEDATA, "&pass=" & strMd5)
                Select Case nResult
                    Case 0
                        showMessage("Password changed", "Success", 1)
                    Case Else
                        showMessage(m_strResponseError, "Sorry", 1)
                End Select

            Case "tbNewMail"
                ' The address is checked locally first, so an invalid one never reaches the
                ' server.
                If validEmail(tbNewMail.Text) Then
                    nResult = serverRequest(reqType.CHANGEDATA, "&mail=" & tbNewMail.Text)
                    Select Case nResult
                        Case 0
                            lCurrentMail.Text = tbNewMail.Text
                            showMessage("E-mail changed", "Success", 1)
                        Case Else
                            showMessage(m_strResponseError, "Sorry", 1)
                    End Select
                Else
                    showMessage("Incorrect e-mail address", "Warning", 1)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Clears the box instead of keeping the value loaded by showProfile; taking focus runs the
    ''' box's GotFocus handler, which may open the input panel.
    ''' </summary>
    Private Sub showToChange(ByVal who As TextBox)
        who.Visible = True
        who.BringToFront()
        who.Text = String.Empty
        who.Focus()
    End Sub
#End Region

#Region " Messages "
    Private Sub bErrorOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMessageOK.Click
        pnlMessage.Visible = False
    End Sub
    ''' <summary>
    ''' The message panel is not hidden here; every branch of setData calls showMessage in OK mode,
    ''' which replaces the question with the result or a warning.
    ''' </summary>
    Private Sub bMessageYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMessageYes.Click
        ' Every Yes/No message uses a caption starting with Password, Username or E-mail, so one
        ' of these branches always matches when Yes is visible.
        If lErrorHeader.Text.StartsWith("Password") Then
            setData(tbNewPass)
        ElseIf lErrorHeader.Text.StartsWith("Username") Then
            setData(tbNewName)
        ElseIf lErrorHeader.Text.StartsWith("E-mail") Then
            setData(tbNewMail)
        End If
    End Sub

    ''' <summary>
    ''' Declining hides all three edit boxes, so the next change link starts the two-step edit again
    ''' from the beginning.
    ''' </summary>
    Private Sub bMessageNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMessageNo.Click
        pnlMessage.Visible = False
        tbNewName.Visible = False
        tbNewPass.Visible = False
        tbNewMail.Visible = False
    End Sub


    ''' <summary>
    ''' Mode 0 shows Yes and No, and mode 1 shows OK only; any other mode leaves the buttons as they
    ''' were and moves focus nowhere.
    ''' </summary>
    Private Sub showMessage(ByVal text As String, ByVal caption As String, ByVal mode As Integer)

        Select Case mode
            Case 0
                bMessageYes.Visible = True
                bMessageNo.Visible = True
                bMessageOK.Visible = False
            Case 1
                bMessageYes.Visible = False
                bMessageNo.Visible = False
                bMessageOK.Visible = True

        End Select

        lErrorHeader.Text = caption
        tbErrorMessage.Text = text

        pnlMessage.Visible = True
        pnlMessage.BringToFront()

        ' Focus is given after the panel is made visible and brought to front, since a hidden
        ' control cannot take focus; the default button can then be pressed at once.
        Select Case mode
            Case 0
                bMessageYes.Focus()
            Case 1
                bMessageOK.Focus()
        End Select

    End Sub
#End Region

#Region " Others "
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        Try
            ' With the soft keyboard on, the three content panels shrink to the visible desktop
            ' height so fields are not covered; with it off, they fill the form below pnlMenu.
            ' Exceptions here are caught and discarded.
            If InputPanel1.Enabled Then
                pnlProfile.Height = InputPanel1.VisibleDesktop.Height
                pnlShare.Height = InputPanel1.VisibleDesktop.Height
                pnlBrowser.Height = InputPanel1.VisibleDesktop.Height
                pnlInput.Visible = True
                pnlInput.BringToFront()
            Else
                pnlProfile.Height = Me.Height - pnlMenu.Height
                pnlShare.Height = Me.Height - pnlMenu.Height
                pnlBrowser.Height = Me.Height - pnlMenu.Height
                pnlInput.Visible = False
            End If
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub bKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bKey.Click
        ' Turning the input panel off raises EnabledChanged, which restores the full panel heights
        ' and hides pnlInput.
        InputPanel1.Enabled = False
    End Sub

    Private Sub cbOptionRandom_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOptionRandom.CheckStateChanged
        ' Keeps the shared m_bRandomStart setting in step with the checkbox; the Load handler sets
        ' the box from the same value.
        m_bRandomStart = cbOptionRandom.Checked
    End Sub

#End Region

End Class
