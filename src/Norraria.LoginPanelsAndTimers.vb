Imports Microsoft.WindowsCE.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsMobile.Status
Imports WMPLib

Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by tmrTimeout_Tick when a timed-out stream is stopped, together with the play
    ''' image on PBDummyPlayStop.
    ''' </summary>
    Dim stopped As Boolean                  'Flag to activate the PlayStop button
    ''' <summary>
    ''' Player that the timers poll. If it is Nothing, the Try blocks in the tick handlers swallow
    ''' the resulting exception, so those ticks do nothing.
    ''' </summary>
    Friend CurrentAxWMP As AxWMPLib.AxWindowsMediaPlayer    'Current WMP which is playing
    ''' <summary>
    ''' Passed to checkNetworkState by t_CheckNetworkState.
    ''' </summary>
    Dim connectionsCount As Integer

    ''' <summary>
    ''' Resets the login screen: hides any error box, shows the login and sign-up panels, and puts
    ''' the caret in the user box. pnlLoginRegister is brought to front after pnlInput, so it ends
    ''' up on top.
    ''' </summary>
    Private Sub showLoginForm()
        Me.pnlLoginError.Visible = False
        Me.pnlSignUp.Visible = True
        Me.pnlLogin.Visible = True
        Me.tbUser.Focus()


        Me.pnlInput.Visible = True
        Me.pnlInput.BringToFront()
        Me.pnlLoginRegister.Visible = True
        Me.pnlLoginRegister.BringToFront()
    End Sub

    ''' <summary>
    ''' Shows the error box sized to the text. lines is the number of text lines to make room for.
    ''' reconnect picks Yes/No buttons instead of a single OK, and the chosen button takes focus.
    ''' </summary>
    Private Sub launch_Error(ByVal text As String, ByVal lines As Integer, ByVal login As Boolean, ByVal reconnect As Boolean, ByVal title As String)
        Me.tbErrorMessage.Text = text
        Me.lErrorHeader.Text = title
        Me.lErrorHeader.Visible = True
        ' Always hidden here. launchConnectivityError shows it again after this call returns.
        Me.tbAdditionalCosts.Visible = False

        Dim controlHeight As Integer
        Dim finalHeight As Integer
        Dim height As Integer
        controlHeight = Screen.PrimaryScreen.Bounds.Height()
        ' Allows 16 pixels per line on a 320-pixel-high screen, scaled to the real height, plus
        ' one spare line. For example, a 320-high screen with lines = 4 gives 1 * 16 * 5 = 80. A
        ' 640-high screen with lines = 2 gives 2 * 16 * 3 = 96.
        Me.tbErrorMessage.Height = controlHeight / 320 * 16 * (lines + 1)
        Me.tbErrorMessage.ForeColor = Color.Black
        finalHeight = Me.tbAdditionalCosts.Height / 1.5 + Me.tbErrorMessage.Height
        ' Centres the box vertically inside pnlLoginRegister. For example, a 240-high panel and a
        ' finalHeight of 110 give a top of 65.
        height = (Me.pnlLoginRegister.Height - finalHeight) / 2
        Me.pnlLoginError.Bounds = New Rectangle(Me.pnlLoginError.Location.X, height, Me.pnlLoginError.Width, finalHeight)
        If reconnect Then
            Me.btnRetryYes.Visible = True
            Me.btnRetryNo.Visible = True
            Me.bErrorOK.Visible = False
            Me.btnRetryYes.Focus()
        Else
            Me.btnRetryYes.Visible = False
            Me.btnRetryNo.Visible = False
            Me.bErrorOK.Visible = True
            Me.bErrorOK.Focus()
        End If
        Me.pnlLoginError.Visible = True
        Me.pnlLoginError.BringToFront()
    End Sub
    ''' <summary>
    ''' Shows the entered sign-up data for the user to approve. The birthday is year-month-day, the
    ''' same order bRConfirmYes_Click sends to the server.
    ''' </summary>
    Private Sub launch_SignUpConfirmation()
        Me.tbRConfirm.Text = "User: " & Me.tbRUser.Text & vbNewLine
        Me.tbRConfirm.Text &= "e-mail: " & Me.tbRMail.Text & vbNewLine
        Me.tbRConfirm.Text &= "Country: " & Me.cbCountry.Text & vbNewLine
        Me.tbRConfirm.Text &= "Birthday: "
        Me.tbRConfirm.Text &= String.Format("{0}-{1}-{2}", Me.tbRDOBYear.Text, Me.tbRDOBMonth.Text, Me.tbRDOBDay.Text)
        Me.lbRConfirm.Text = "Is this Ok?"
        ' Vertical centring is applied only in landscape, when the form is wider than tall.
        If Me.Width > Me.Height() Then
            Me.pnlRConfirm.Top = (Me.Height - Me.pnlRConfirm.Height) / 2
        End If
        ' Register and Cancel stay disabled until bRConfirmNo_Click re-enables them.
        Me.bRRegister.Enabled = False
        Me.bRCancel.Enabled = False
        Me.pnlRConfirm.Visible = True
        Me.pnlRConfirm.BringToFront()
        Me.bRConfirmYes.Focus()
    End Sub
#Region "Buttons"
    ''' <summary>
    ''' Reuses launch_Error in Yes/No mode, then re-shows the cost notice that launch_Error hides.
    ''' The buttons are raised above the notice so they stay clickable.
    ''' </summary>
    Private Sub launchConnectivityError()
        Me.launch_Error("No Internet connection detected." & vbNewLine & "Connect through your operator?", 4, False, True, "Connectivity")
        Me.tbAdditionalCosts.Visible = True
        Me.tbAdditionalCosts.BringToFront()
        Me.btnRetryNo.BringToFront()
        Me.btnRetryYes.BringToFront()
        Me.btnRetryYes.Focus()
        Me.tbUser.Enabled = False
        Me.tbPass.Enabled = False
        ' Turning the keyboard off raises EnabledChanged, which hides pnlInput.
        Me.InputPanel1.Enabled = False
    End Sub
    Private Sub bLostPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLostPass.Click
        Dim resp As Integer
        Dim additionalMessage As String

        ' While the button reads "Ok", a click only hides the panel and sends no request.
        If Me.bLostPass.Text = "Ok" Then
            Me.pnlLostPass.SendToBack()
            Exit Sub
        End If
        If Globals.validEmail(Me.tbMailLostPass.Text) Then
            ' Reply codes: 0 is success, 1 means no user has that mail, 2 means the mail failed.
            ' Any other code shows Globals.m_strResponseError. The query ends in "&sm=0", while
            ' llSendMail_Click sends the same request with "&sm=1".
            resp = Globals.serverRequest(reqType.PASSWORDRECOVERY, Me.tbMailLostPass.Text & "&sm=0")
            Select Case resp
                Case 0      'OK from server
                    ' When the server returned a hint, the hint is shown instead of the mail
                    ' notice.
                    If Not Globals.m_strHint.Equals(String.Empty) Then
                        additionalMessage = String.Format("Your password hint is: {1} '{0}'", Globals.m_strHint, vbNewLine)
                        setLPMessage(additionalMessage, "ok")
                    Else
                        additionalMessage = String.Format("Instructions to recover your password have been sent to your e-mail", Globals.m_strHint, vbNewLine)
                        setLPMessage(additionalMessage, "ok")
                    End If
                Case 1 'Error in server; no such user with that mail
                    additionalMessage = ("Mail '" & Me.tbMailLostPass.Text & "' does not correspond to any user in theNorraria")
                    setLPMessage(additionalMessage, "nok")
                Case 2 'error sending mail
                    additionalMessage = ("Error sending mail")
                    setLPMessage(additionalMessage, "nok")
                Case Else
                    setLPMessage(Globals.m_strResponseError, "nok")
            End Select
        Else
            setLPMessage("e-mail does not seem to be valid", "info")
            Me.tbMailLostPass.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The panel is sent behind the others rather than made invisible, the same way the "Ok" path
    ''' closes it.
    ''' </summary>
    Private Sub bLostPassCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bLostPassCancel.Click
        Me.pnlLostPass.SendToBack()
    End Sub
    Private Sub llTerms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llTerms.Click
        ' Hides the keyboard so the terms page can use the whole panel.
        Me.InputPanel1.Enabled = False
        Me.pnlTerms.Visible = True
        Me.Label10.Text = "Legal conditions"
        Me.Browser.Url = New System.Uri("http://legal.example/do.php?ac=legal")
        Me.pnlTerms.BringToFront()
    End Sub


    Private Sub llSendMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles llSendMail.Click
        Dim resp As Integer
        Dim additionalMessage As String
        ' Every non-zero reply is reported as a mail error.
        resp = Globals.serverRequest(reqType.PASSWORDRECOVERY, Me.tbMailLostPass.Text & "&sm=1")
        Select Case resp
            Case 0  'OK from server
                additionalMessage = String.Format("A new password has been sent to your e-mail", Globals.m_strHint, vbNewLine)
                setLPMessage(additionalMessage, "ok")
            Case Else 'Error in server
                additionalMessage = ("Error sending mail")
                setLPMessage(additionalMessage, "nok")
        End Select
        ' The link is hidden after one attempt, whatever the result.
        Me.llSendMail.Visible = False

    End Sub
    ''' <summary>
    ''' Shared by the three birthday boxes. Tag holds the last digits-only text. Any text containing
    ''' a non-digit is replaced by that saved text, so a typed letter is undone. An empty box
    ''' matches nothing and is accepted. The restore raises TextChanged again, and that second pass
    ''' only re-saves Tag.
    ''' </summary>
    Private Sub checkNumberOnly(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRDOBYear.TextChanged, tbRDOBDay.TextChanged, tbRDOBMonth.TextChanged
        Dim typeBox As TextBox = sender
        With typeBox
            If .Text Like "*[!0-9]*" Then
                .Text = .Tag
            Else
                .Tag = .Text
            End If
        End With
    End Sub
    Private Sub bRConfirmYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRConfirmYes.Click
        Dim codedPass, strDOB, sex As String
        Dim nResult As Integer
        Me.InputPanel1.Enabled = False
        ' Only the MD5 hash of the password is sent.
        codedPass = Globals.getMd5Hash(Me.tbRPass.Text)
        strDOB = String.Format("{0}-{1}-{2}", Me.tbRDOBYear.Text, Me.tbRDOBMonth.Text, Me.tbRDOBDay.Text)
        If Me.RadioButtonSex1.Checked = True Then
            sex = "male"
        Else
            sex = "female"
        End If

        'Execute signIn
        nResult = Globals.serverRequest(reqType.REGISTER, "u=" & Uri.EscapeDataString(Me.tbRUser.Text) & "&p=" & codedPass & "&e=" & Me.tbRMail.Text & "&a=" & strDOB & "&s=" & sex & "&c=" & Me.cbCountry.SelectedItem.ToString() & "&m=" & Me.cbMails.Checked.ToString)
        ' Code 0 returns to the login panels with cleared fields. Codes 1 and 2 clear the clashing
        ' field and leave Register disabled. Any other code shows a generic error.
        Select Case nResult
            Case 0      ' OK from server!
                Me.pnlSignUpForm.Visible = False
                Me.pnlLogin.Visible = True
                Me.pnlSignUp.Visible = True 'restore SignUp process
                Me.tbUser.Text = String.Empty
                Me.tbPass.Text = String.Empty
            Case 1 'error. user in use
                Me.bRRegister.Enabled = False
                Me.pnlRConfirm.Enabled = False
                Me.launch_Error(Globals.m_strResponseError & vbNewLine & "Please try another username", 2, False, False, "Sign up")
                Me.tbRUser.Text = ""
                Me.tbRUser.Focus()
            Case 2 'error. e-mail in use
                Me.bRRegister.Enabled = False
                Me.pnlRConfirm.Enabled = False
                Me.launch_Error(Globals.m_strResponseError & vbNewLine & "If you are already registered, please login. " & vbNewLine & "If not, try another e-mail", 4, False, False, "Sign up")
                Me.tbRMail.Text = ""
                Me.tbRMail.Focus()
            Case Else 'other kind of error
                Me.launch_Error("Unknown error", 1, False, False, "Sign up")
        End Select
        ' The confirmation panel closes whatever the result.
        Me.pnlRConfirm.Visible = False
    End Sub
    Private Sub bRConfirmNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRConfirmNo.Click
        Me.bRRegister.Enabled = True
        Me.bRCancel.Enabled = True
        Me.pnlRConfirm.Visible = False
    End Sub
    Private Sub tbErrorMessage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbErrorMessage.GotFocus 'to avoid scrolling text
        Me.btnRetryNo.Focus()
    End Sub
    Private Sub tbAdditionalCosts_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAdditionalCosts.GotFocus 'to avoid scrolling text
        Me.btnRetryYes.Focus()
    End Sub
    ''' <summary>
    ''' EnabledChanged is raised only when Enabled actually changes. Both branches set the same
    ''' height expression, but VisibleDesktop is read after the change, so it is the working area
    ''' less the keyboard's height when the keyboard is on and the full working area when it is off.
    ''' Exceptions are ignored.
    ''' </summary>
    Private Sub InputPanel1_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        Try
            If Me.InputPanel1.Enabled Then
                If Me.pnlLoginRegister.Visible Then
                    Me.pnlLoginRegister.Height = Me.InputPanel1.VisibleDesktop.Height
                End If
                Me.pnlInput.Visible = True
                Me.pnlInput.BringToFront()
            Else
                If Me.pnlLoginRegister.Visible Then
                    Me.pnlLoginRegister.Height = Me.InputPanel1.VisibleDesktop.Height
                End If
                Me.pnlInput.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bKey.Click
        Me.InputPanel1.Enabled = False

    End Sub

#End Region

    Private Sub tmrNetwork_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNetwork.Tick
    End Sub
    ''' <summary>
    ''' Watches a playing stream for stalls. Each tick that sees Playing resets waitingCounter,
    ''' which keeps tmrTimeout from firing.
    ''' </summary>
    Private Sub tmrFramerate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFramerate.Tick

        Try
            If Me.CurrentAxWMP.playState = WMPPlayState.wmppsPlaying Then
                Me.waitingCounter = 0

                Dim actualFramerate As Integer
                Try
                    ' If the rate cannot be read, -1 is used, which counts as a low rate.
                    actualFramerate = Me.CurrentAxWMP.network.frameRate
                Catch ex As Exception
                    actualFramerate = -1
                End Try

                ' A rate of 3 or less counts as low. Only more than five low ticks in a row raise
                ' lowFramerate. For example, rates 2,2,2,2,2,2 reach a count of 6 on the sixth
                ' tick and set the flag, while one good rate in between resets the count.
                If actualFramerate <= 3 Then
                    Me.frZeroCounter += 1
                    If Me.frZeroCounter > 5 Then
                        Me.lowFramerate = True
                        Me.tmrLowFramerateOSD.Enabled = True
                    End If
                Else
                    ' Once the rate recovers, the low-rate OSD is hidden, and only if it had been
                    ' raised.
                    If Me.lowFramerate Then
                        Me.OSD2.Visible = False
                    End If
                    Me.lowFramerate = False
                    Me.frZeroCounter = 0
                End If
                autoOSDview()
                ' With no channel change pending, playback has been reached, so the timeout timer
                ' is no longer needed.
                If Me.futureChannel(chanField.URL) = "" Then Me.tmrTimeout.Enabled = False
            Else
                Me.lowFramerate = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Counts ticks with no playback progress. tmrFramerate_Tick resets the count, so it only
    ''' exceeds 45 after 46 ticks in a row without seeing Playing.
    ''' </summary>
    Private Sub tmrTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeout.Tick
        Try
            Me.waitingCounter += 1
            If Me.waitingCounter > 45 Then
                ' If the current player never started, it is stopped and the play button is
                ' restored. Otherwise the current stream is playing and the player from OtherAxWMP
                ' is stopped instead.
                If Not Me.CurrentAxWMP.playState.Equals(WMPPlayState.wmppsPlaying) Then
                    Me.tmrFramerate.Enabled = False
                    Me.CurrentAxWMP.Ctlcontrols.stop()
                    Me.PBDummyPlayStop.Image = Me.ilButtons.Images(buttonsImage.CHANPLAY) 'bmp_play_up
                    Me.stopped = True
                Else
                    OtherAxWMP().Ctlcontrols.stop()
                End If
                Me.tmrOSD2Animation.Enabled = False
                If Not (Me.futureChannel(chanField.URL) = "" And Me.CurrentAxWMP.playState.Equals(WMPPlayState.wmppsPlaying)) Then 'Avoid display of timeout if we are in playing state and the next channel is not playing (initial playing)
                    setOSD(OSDtype.OSDerror, Me.futureChannel(chanField.NAME) & " timed out")
                    ' Reports the stop of the present channel's ID.
                    aServerRequest(reqType.CHANSTOP, Me.presentChannel(chanField.ID))
                End If
                ' The timer disables itself and clears the count, so a later enable starts from
                ' zero.
                Me.tmrTimeout.Enabled = False
                Me.waitingCounter = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Nothing happens until m_bAppStarted. The version check runs once, after the login panel is
    ''' hidden. m_bVersionChecked is set before the thread starts, so later ticks skip it. While the
    ''' channel list is empty, each tick retries the download. Once the list has channels, the timer
    ''' turns itself off.
    ''' </summary>
    Private Sub CheckUpdatesTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckUpdates.Tick
        If m_bAppStarted Then
            If Not Me.pnlLoginRegister.Visible And Not m_bVersionChecked Then
                m_bVersionChecked = True

                Me.versionThread = New Thread(AddressOf Globals.checkVersion)
                Me.versionThread.IsBackground = True
                Me.versionThread.Start()
            ElseIf m_aAllChannels.Count = 0 Then
                Dim response As Integer
                response = Globals.checkChanlist(chanlist.INIT)
                Select Case response
                    Case 0
                        setOSD(OSDtype.OSDmessage, "Channels downloaded successfully")
                        initFavs()
                    Case Else
                        setOSD(OSDtype.OSDmessage, m_strResponseError)
                End Select
            Else
                Me.tmrCheckUpdates.Enabled = False
            End If
        End If
    End Sub
    Private Sub tmrStats_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStats.Tick
        Try
            ' Each tick during playback starts a new background thread that reports a view of the
            ' present channel. A background thread does not keep the process alive on exit.
            If Me.CurrentAxWMP.playState = WMPPlayState.wmppsPlaying Then
                Me.statsThread = New Thread(AddressOf t_statRequest)
                Me.statsThread.IsBackground = True
                Me.statsThread.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs checkNetworkState with connectionsCount and ignores any exception it throws.
    ''' </summary>
    Private Sub t_CheckNetworkState()
        Try
            checkNetworkState(connectionsCount)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub t_statRequest()
        ' Runs on the thread started by tmrStats_Tick.
        Globals.aServerRequest(reqType.CHANVIEW, Me.presentChannel(chanField.ID))
    End Sub
End Class
