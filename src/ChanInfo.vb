''' <summary>
''' Info screen for one channel. The caller must fill Channel before Load, which reads it for
''' labels, images and the favourite state. Index 0 is the id used for favourites, comments and
''' playback. 1 is the name, 3, 9 to 12 and 4 make the categories line, 6 is the web link and 7 the
''' description.
''' </summary>
Public Class ChanInfo

    ' Channel array - defined by the channel launching the Info screen
    Public Channel(CHANLIST_FIELDS) As String

    ' Which menu place is selected - defined by keypad input
    Dim selMenuItem As Integer = 0

    ' on the Info screen, which part is currently selected
    ' 0 - the Channel Info is selected (in the Top list)
    ' 1 - the Web/Comments is selected (the one that opens by default)
    ' 2 - something in the bottom menu bar is selected
    Dim selState As Integer = 1

    ' Which channel is the info card showing
    Dim chanIndex As Integer

    ' Is the comments screen large?
    Dim commentLarge As Boolean = False

    ''' <summary>
    ''' Resize can fire before Load has filled the controls. This flag keeps ChanInfo_Resize from
    ''' calling setLayout until Load is done.
    ''' </summary>
    Dim chanInfoLoaded As Boolean = False

    ''' <summary>
    ''' setLayout rearranges only when checkOrientation returns a value other than this one. 3 is
    ''' outside the 0 to 2 cases that setLayout handles.
    ''' </summary>
    Dim prevOrientation As Int32 = 3
    ''' <summary>
    ''' Load the channel information
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ChanInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        setImages()
        setLabels()

        ' The comment page is not loaded here; the timer waits until the browser is idle.
        LaunchWebTimer2.Enabled = True
        pnlBrowserTitle.BackColor = Color.White
        highlightCommentBar(True)
        setLayout()
        ' Neighbouring channels are found from chanIndex, so it must match Channel(0) before any
        ' Left or Right key.
        chanIndex = GetChannelIndex(Channel(chanField.ID), m_aChannels)
        setfavimage(Channel(chanField.ID), PBAddFav)
        pnlShowComments.BringToFront()
        chanInfoLoaded = True
    End Sub

    ''' <summary>
    ''' The form has KeyPreview set, so this sees the arrow and Enter keys before the focused
    ''' control does.
    ''' </summary>
    Private Sub ChanInfo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Up Then
            If Not pnlWriteComment.Visible Then
                Select Case selState
                    Case 0
                        ' Nothing to do in the upper level
                    Case 1
                        ' While enlarged, the comments cover the info block, so Up stays here. The
                        ' key is marked handled either way.
                        If Not commentLarge Then
                            highlightCommentBar(False)
                            llWeb.Focus()
                            selState = 0
                        End If
                        e.Handled = True
                    Case 2
                        PBSelection.Visible = False
                        highlightCommentBar(True)
                        selState = 1
                End Select
            Else
                ' In the comment form, Up and Down from either button return focus to the text
                ' box.
                If bCancel.Focused = True Or bSend.Focused = True Then
                    tbComment.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Down Then
            If Not pnlWriteComment.Visible Then
                Select Case selState
                    Case 0
                        highlightCommentBar(True)
                        selState = 1
                    Case 1
                        highlightCommentBar(False)
                        ' placeSelection uses the last selMenuItem, so the marker returns to the
                        ' button chosen before.
                        placeSelection()
                        selState = 2
                    Case 2

                End Select
            Else
                If bCancel.Focused = True Or bSend.Focused = True Then
                    tbComment.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Left Then
            If Not pnlWriteComment.Visible Then
                Select Case selState
                    Case 0
                        If Not pnlWriteComment.Visible Then
                            selPrevChannel()


                        End If
                    Case 1
                        If Not pnlWriteComment.Visible Then
                            selPrevChannel()

                        End If
                    Case 2
                        If selMenuItem > 0 Then
                            selMenuItem = selMenuItem - 1
                            placeSelection()
                        End If
                End Select
            Else
                If bSend.Focused = True Then
                    bCancel.Focus()
                Else
                    If bCancel.Focused = True Then
                        bSend.Focus()
                    End If
                End If
            End If

        End If
        If e.KeyCode = Keys.Right Then
            If Not pnlWriteComment.Visible Then
                Select Case selState
                    Case 0
                        If Not pnlWriteComment.Visible Then
                            selNextChannel()
                        End If
                    Case 1
                        If Not pnlWriteComment.Visible Then
                            selNextChannel()

                        End If
                    Case 2
                        If selMenuItem < 5 Then
                            selMenuItem = selMenuItem + 1
                            placeSelection()
                        End If
                End Select
            Else
                If bSend.Focused = True Then
                    bCancel.Focus()
                Else
                    If bCancel.Focused = True Then
                        bSend.Focus()
                    End If
                End If
            End If


        End If
        If e.KeyCode = Keys.Enter Then
            If Not pnlWriteComment.Visible Then
                Select Case selState
                    Case 1
                        toggleBrowserSize()
                    Case 2
                        If Not pnlWriteComment.Visible Then
                            Select Case selMenuItem
                                Case 0
                                    PBPlay_Click(PBPlay, Nothing)
                                Case 1
                                    PBAddFav_Click(PBAddFav, Nothing)
                                Case 2
                                    PBComment_Click(PBComment, Nothing)
                                Case 3
                                    PBPrevChannel_Click(PBPrevChannel, Nothing)
                                Case 4
                                    PBNextChannel_Click(PBNextChannel, Nothing)
                                Case 5
                                    PBBack_Click(PBBack, Nothing)
                            End Select
                        End If
                End Select
            Else
                ' Enter in the text box is marked handled and moves focus to Send instead of going
                ' into the box.
                If tbComment.Focused Then
                    e.Handled = True
                    bSend.Focus()
                Else
                    If Not bSend.Focus() Then
                        bCancel.Focus()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set the images programmatically
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setImages()
        ' Set the button and comment image
        setfavimage(Channel(chanField.ID), PBAddFav)
        pbFav.Image = My.Forms.Norraria.ilIconsRect.Images(5)
        pbFavW.Image = My.Forms.Norraria.ilIconsRect.Images(5)
        PBPlay.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.CHANPLAY)
        PBComment.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.COMMENT)
        PBPrevChannel.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.LEFT)
        PBNextChannel.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.RIGHT)
        PBBack.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.BACK)
    End Sub
    ''' <summary>
    ''' Set the label contents programmatically
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setLabels()
        'Add the User comments
        tbUserComment.Text = "User comments"
        ' Fill the Label fields
        lChanName.Text = Channel(chanField.NAME)
        lblWritecommentChannel.Text = Channel(chanField.NAME)
        lChanMetaData.Text = Channel(chanField.CATEGORY)
        Dim cont As Integer = chanField.TAG1
        Try

            ' And does not short-circuit, so every operand is read even when cont reaches 13. A
            ' Nothing entry, or an array shorter than 14, throws here. The Catch then only ends
            ' the category list and the rest of setLabels still runs. At most indexes 9 to 12 are
            ' appended.
            While Not Channel(cont).Equals("empty") And cont < chanField.STATUS And Not Channel(cont).Equals("0")
                lChanMetaData.Text = lChanMetaData.Text & " | " & Channel(cont)
                cont = cont + 1
            End While

        Catch ex As Exception

        End Try
        ' Example: Channel(3) "cat1", Channel(9) "News", Channel(10) "empty" and Channel(4) "ES"
        ' give "cat1 | News | ES".
        lChanMetaData.Text = lChanMetaData.Text & " | " & Channel(chanField.COUNTRY)
        tbChanInfo.Text = Channel(chanField.COMMENT).TrimStart(" "c)
        llWeb.Text = Channel(chanField.WEBSITE)
        ' Lets the new texts paint before the callers start the slower browser navigation.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Show a "+" on the Favorites button depedingon whether the channel is a favourite
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="pb"></param>
    ''' <remarks></remarks>
    Private Sub setfavimage(ByVal id As String, ByVal pb As PictureBox)
        ' Set the picture for the favourites button
        If isFavorite(id) Then
            ' pb only gets the button image; the favourite markers are always this form's pbFav
            ' and pbFavW.
            pb.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.REMOVEFAV)
            pbFav.Visible = True
            pbFav.BringToFront()
            pbFavW.Visible = True
            pbFavW.BringToFront()
        Else
            pb.Image = My.Forms.Norraria.ilButtons.Images(buttonsImage.ADDFAV)
            pbFav.Visible = False
            pbFavW.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Colour the comment bar to show it is the one 
    ''' </summary>
    ''' <param name="light">if light is on or not</param>
    ''' <remarks></remarks>
    Private Sub highlightCommentBar(ByVal light As Boolean)
        ' highlight comments
        If light Then
            tbUserComment.BackColor = m_colorNorrariaColor
            pnlBrowserTitle.BackColor = m_colorNorrariaColor
        Else
            tbUserComment.BackColor = Color.White
            pnlBrowserTitle.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Move to the previous channel and update all information
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub selPrevChannel()
        If (chanIndex - 1) > 0 Then ' If current channel is not the first, move to the Left
            chanIndex = chanIndex - 1
        Else
            ' chanIndex runs from 1 to m_aChannels.Count. From 2 this moves to 1; from 1 it wraps
            ' to the last entry, e.g. 10 in a list of 10.
            chanIndex = m_aChannels.Count ' otherwise, move to the last on the array
        End If
        Channel = m_aChannels.Item(chanIndex) ' Load the new value
        setLabels() 'Reload labels
        setfavimage(Channel(chanField.ID), PBAddFav) '  Recheck it fav
        setBrowserURL() ' Replace URL in the bottom-left Web browser
    End Sub

    ''' <summary>
    ''' Move to the next channel and update all information
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub selNextChannel()
        chanIndex = chanIndex + 1
        If chanIndex > m_aChannels.Count Then ' if current channel is the last
            chanIndex = 1 ' go to the 1st
            ' After the reset, index 1 names the first channel of the full list, not of the search
            ' or filter result. Wrapping backwards in selPrevChannel keeps the current list.
            If m_strLastCategoryIndicator.Equals("SEARCH") Or m_strLastCategoryIndicator.Equals("FILT") Then
                ' If we are in any other category than ALL, then we re-set it; otherwise, it will just run indefinitely inside the current category without showing anithing else
                m_strLastCategoryIndicator = "ALL"
                m_aChannels = copyCol(m_aAllChannels)
            End If
        End If
        Channel = m_aChannels.Item(chanIndex)
        setLabels() 'Reload labels
        setfavimage(Channel(chanField.ID), PBAddFav)
        setBrowserURL() ' Replace URL in the bottom-left Web browser
    End Sub
    ''' <summary>
    ''' Highlight a button or the screen as is seletec
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub placeSelection()
        ' Place the selection point - the small orange rectangle
        ' on top of the item selected by the arrows
        Dim pb As PictureBox = Nothing
        Dim offsetX As Integer = 3
        Dim offsetY As Integer = -3
        ' Indexes follow the buttons from left to right, so Left and Right in KeyDown move
        ' visually. Any other value leaves pb as Nothing and the Location line throws; KeyDown
        ' keeps selMenuItem within 0 to 5.
        Select Case selMenuItem
            Case 0
                pb = PBPlay
            Case 1
                pb = PBAddFav
            Case 2
                pb = PBComment
            Case 3
                pb = PBPrevChannel
            Case 4
                pb = PBNextChannel
            Case 5
                pb = PBBack
        End Select
        ' Example: PBAddFav at (42, 4) puts the 4 px marker at (45, 1).
        Me.PBSelection.Location = New Point(pb.Location.X + offsetX, pb.Location.Y + offsetY)
        Me.PBSelection.Visible = True
        ' The marker overlaps the top row of the button, and sending it back keeps the button
        ' drawn over it.
        Me.PBSelection.SendToBack()

        highlightCommentBar(False)
    End Sub
    ''' <summary>
    ''' Get the URL for the bottom-left browser
    ''' </summary>
    ''' <remarks>Done programmatically to improve the Zoom control by avoiding LinkLabels</remarks>
    Private Sub setBrowserURL()

        Select Case m_nConnState

            ' Only ONLINE loads the comments; any other connection state shows the built-in
            ' offline page.
            Case connStates.ONLINE
                tbUserComment.Text = "User comments"
                If Browser.Url IsNot Nothing AndAlso Browser.Url.Equals("http://comments.example/do.php?ac=cmt&page=0&cid=" & Channel(chanField.ID) & "&sid=" & m_strSid) Then
                    ' This is in case one does Comment after comment. This way, it wont matter we ar in the same URL
                    Browser.Refresh()
                Else
                    Browser.Navigate(New Uri("http://comments.example/do.php?ac=cmt&page=0&cid=" & Channel(chanField.ID) & "&sid=" & m_strSid))
                End If
            Case Else
                Browser.DocumentText = m_strNoConnection

        End Select
    End Sub
    ''' <summary>
    ''' If the LinkLabel for the web address is clicked, open the web address in the comments browser
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub llWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llWeb.Click
        tbUserComment.Text = llWeb.Text
        enlargeCommentPanel()
        Browser.Navigate(llWeb.Text)

    End Sub

    ''' <summary>
    ''' This timer will allow some time for "Browser.busy" to be updated correctly in case of Start=InfoActive, and the web not showing
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LaunchWebTimer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchWebTimer2.Tick

        Try
            ' Polls every 500 ms until the browser is idle, then loads once. The timer is turned
            ' off before navigating, so a failing Navigate is not retried; an exception from
            ' IsBusy leaves it ticking.
            If Not Browser.IsBusy Then
                LaunchWebTimer2.Enabled = False
                ' Only ONLINE loads the comment page; every other value shows the offline page.
                Select Case m_nConnState
                    Case connStates.ONLINE
                        Browser.Navigate(New Uri("http://comments.example/do.php?ac=cmt&page=0&cid=" & Channel(chanField.ID) & "&sid=" & m_strSid))
                    Case Else
                        Browser.DocumentText = m_strNoConnection

                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Launch the Channel
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PBPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBPlay.Click
        selState = 2
        selMenuItem = 0
        placeSelection()
        ' Channel(0) is read before Dispose. setIndex receives m_aChannels, which selNextChannel
        ' may have replaced with the full list.
        My.Forms.Norraria.Launch_Channel(Channel(chanField.ID), True)
        My.Forms.Norraria.setIndex(m_aChannels)
        ' After Dispose only the main form is used.
        Me.Dispose()
        My.Forms.Norraria.BringToFront()
    End Sub

    ''' <summary>
    ''' ADD channel top the Favorites
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PBAddFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBAddFav.Click
        selState = 2
        selMenuItem = 1
        placeSelection()
        ' Add/remove from favourites
        Dim channelid As String = Channel(chanField.ID)

        If isFavorite(channelid) Then
            removeFromFavorites(channelid, 2)
        Else
            addToFavorites(channelid, 2)
        End If
        setfavimage(channelid, PBAddFav)
    End Sub
    ''' <summary>
    ''' Open the form to input the comment
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PBComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBComment.Click
        selState = 2
        selMenuItem = 2
        placeSelection()
        'This opens the screen to write the comment
        showCommentForm()
    End Sub

    ''' <summary>
    ''' Go to the previous channel
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PBPrevChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBPrevChannel.Click
        selState = 2
        selMenuItem = 3
        placeSelection()
        selPrevChannel()
    End Sub

    ''' <summary>
    ''' Go to the netx channel, or back to the 1st one if we are in the last one
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PBNextChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBNextChannel.Click
        selState = 2
        selMenuItem = 4
        placeSelection()

        selNextChannel()
    End Sub

    ''' <summary>
    ''' Get out of the Info Window
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PBBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBBack.Click

        selState = 2

        ' Stops any page load still running before the browser is disposed with the form.
        Browser.Stop()
        Me.Dispose()
        My.Forms.Norraria.BringToFront()
        My.Forms.Norraria.Activate()
        InputPanel1.Enabled = False
    End Sub

    'THIS IS FOR BOTH COMMENT BARS...
#Region "COMMENTS"
    Private Sub tbUserComment_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUserComment.GotFocus
        'DO an enlarge/smalll
        toggleBrowserSize()
    End Sub
    ''' <summary>
    ''' Wired to Click, not GotFocus, so tapping the title bar also toggles the size.
    ''' </summary>
    Private Sub pnlBrowserTitle_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlBrowserTitle.Click
        ' Do an enlarge/small
        toggleBrowserSize()
    End Sub
    Private Sub tbChanInfo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbChanInfo.GotFocus
        ' Focus is moved off at once, so the description box never keeps the caret and cannot be
        ' typed into.
        PBPrevChannel.Focus()
    End Sub
    ''' <summary>
    ''' Decides if the comment Panel is small/large and switches it
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub toggleBrowserSize()
        ' Toggle the size of teh Comment browser
        If commentLarge Then
            reduceCommentPanel()
        Else

            enlargeCommentPanel()
        End If
        ' Focus leaves tbUserComment here so the next tap on the title raises GotFocus again. If
        ' focus stayed there, a second tap would not toggle the size back.
        PBPrevChannel.Focus()
    End Sub
    ''' <summary>
    ''' Make a comment bar large
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub enlargeCommentPanel()
        ' Stretches the comment panel from the bottom of the channel name down to the menu. This
        ' covers categories, description and link but keeps the name visible. lChanName.Bottom is
        ' measured inside pnlInfo and works as a form coordinate only because pnlInfo sits at 0,0.
        ' With the designer sizes the panel runs from 23 to 241, a height of 218.
        pnlShowComments.Bounds = New Rectangle(0, lChanName.Bottom, pnlShowComments.Width, pnlMenu.Top - lChanName.Bottom)
        pnlShowComments.BringToFront()
        commentLarge = True
    End Sub
    ''' <summary>
    ''' Make a comment bar small
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub reduceCommentPanel()

        ' Puts the panel back under the whole info block, e.g. from 112 to 241, a height of 129.
        pnlShowComments.Bounds = New Rectangle(0, pnlInfo.Bottom, pnlShowComments.Width, pnlMenu.Top - pnlInfo.Bottom)
        commentLarge = False

    End Sub


#End Region
#Region "POST a COMMENT"
    ''' <summary>
    ''' Shows the form to write a comment
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub showCommentForm()

        pnlInfo.Visible = False
        Me.pnlShowComments.Visible = False
        lNamePost.Text = m_strUser & ", post your comment"
        tbComment.Text = ""
        ' Must be set before tbComment.Focus below, because tbComment_GotFocus reads this flag to
        ' decide whether to show the soft keyboard.
        m_bHasKeyboard = CBool(hasKeyboard())
        Me.pnlWriteComment.Visible = True
        pnlWriteComment.BringToFront()
        tbComment.Focus()

    End Sub
    ''' <summary>
    ''' Hides the form to input a comment
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub hideCommentForm()

        pnlWriteComment.Visible = False
        InputPanel1.Enabled = False
        Me.pnlShowComments.Visible = True
        pnlInfo.Visible = True
        ' Each BringToFront puts its panel on top. This order leaves the menu uppermost and the
        ' comments over the info block.
        pnlInfo.BringToFront()
        pnlShowComments.BringToFront()
        pnlMenu.BringToFront()
    End Sub
    ''' <summary>
    ''' When you are writingin it, show the keypad
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbComment_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbComment.GotFocus
        ' The soft keyboard appears only when showCommentForm found no hardware keyboard.
        If Not m_bHasKeyboard Then InputPanel1.Enabled = True

    End Sub
    Private Sub tbComment_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbComment.LostFocus

    End Sub
    ''' <summary>
    ''' To keep track of the number of characters left
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tbComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbComment.TextChanged
        ' Example: 35 characters typed shows 165. MaxLength stops input at 200, so the count does
        ' not go below 0.
        lCharCount.Text = CStr(tbComment.MaxLength - tbComment.TextLength)

    End Sub
    ''' <summary>
    ''' Sends the comment to the comment server and hides the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSend.Click

        Dim result As Integer
        ' Only an exact empty string is rejected; a comment of spaces alone is sent.
        If Not tbComment.Text.Equals(String.Empty) Then
            ' The cid variable is a placeholder to make it fit to the general subroutine
            ' but it does not mean anything in this case

            result = serverRequest(reqType.SENDCOMMENT, "&t=" & Uri.EscapeDataString(tbComment.Text) & "&cid=" & Channel(chanField.ID))

            hideCommentForm()
        Else
            showMessage("No comment written, please type your comment")
        End If
        InputPanel1.Enabled = False
        ' This will prevent the Form to block in case that the comment was empty
        ' and the keyboard is on because it was left on or something
        Select Case result
            Case 0
                Browser.Refresh()
            Case 1 ' There was a comm. error

                showMessage("Comment couldn't be entered, please try again")
            Case Else

                showMessage("Comment couldn't be entered, please try again")

        End Select


    End Sub
    ''' <summary>
    ''' Exits the comment without sending it and hides the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        hideCommentForm()
    End Sub
    ''' <summary>
    ''' Flash an error message - no Msgbox
    ''' </summary>
    ''' <param name="errorMessage"></param>
    ''' <remarks></remarks>
    Private Sub showMessage(ByVal errorMessage As String)
        tbErrorMessage.Text = errorMessage
        pnlError.Visible = True
        pnlError.BringToFront()

    End Sub
    ''' <summary>
    ''' Hide the error message
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bErrorOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bErrorOK.Click
        pnlError.Visible = False
        ' Returns focus to Send so the keypad can carry on from the buttons.
        bSend.Focus()
    End Sub
    ''' <summary>
    ''' to resize the writing form so the keypad doesnt cover teh OK/Cancel buttons
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        Try
            If InputPanel1.Enabled Then
                ' Shrinks the writing panel to end 5 px above the soft keyboard so Send and Cancel
                ' stay reachable. Example: a visible desktop 200 px high with Panel2.Top at 5
                ' gives 190.
                Panel2.Height = InputPanel1.VisibleDesktop.Height - Panel2.Top - 5
            Else
                ' Without the soft keyboard the panel fills down to the Key bar, e.g. 294 − 27 −
                ' 10 = 257.
                Panel2.Height = Me.Height - pnlInput.Height - 10
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' To show the keyboard when pressing the "KEY" button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bKey_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bKey.Click
        ' Toggling raises EnabledChanged, which resizes Panel2.
        InputPanel1.Enabled = Not InputPanel1.Enabled
    End Sub

#End Region
#Region "OTHER ROUTINES"
    ''' <summary>
    ''' Adapt to Portrait/Landscape orientation with the Resize event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ChanInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If chanInfoLoaded Then setLayout()

    End Sub
    ''' <summary>
    ''' Adapt controls to Portrait/Landscape orientation
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setLayout()
        Dim tempOrientation As Integer = checkOrientation(Me)
        If Not prevOrientation.Equals(tempOrientation) Then
            prevOrientation = tempOrientation
            ' Values other than 0, 1 and 2 keep the current description height but still restack
            ' the controls below it.
            Select Case tempOrientation
                Case 0
                    tbChanInfo.Height = 15
                Case 1
                    tbChanInfo.Height = 15
                Case 2
                    tbChanInfo.Height = 30
            End Select
            ' Stacks the link and the comments 10 px apart under the description. With height 30
            ' the description spans 42 to 72, the link 82 to 100, and the comments start at 110.
            ' llWeb.Bottom is in pnlInfo coordinates but is used as a form coordinate, which holds
            ' only while pnlInfo is at 0,0.
            llWeb.Top = tbChanInfo.Bottom + 10
            pnlShowComments.Top = llWeb.Bottom + 10
            ' On rotation with the comment form open, focus returns to the text box and the soft
            ' keyboard is shown.
            If pnlWriteComment.Visible Then
                tbComment.Focus()
                If Not InputPanel1.Enabled Then InputPanel1.Enabled = True
            End If
        End If
        ' Runs on every call, even when the orientation is unchanged, so the comment panel always
        ' reaches down to the menu bar.
        pnlShowComments.Height = pnlMenu.Top - pnlShowComments.Top

    End Sub
#End Region
End Class
