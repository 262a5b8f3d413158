''' <summary>
''' Pages a channel list through a fixed set of result panels, with key and click navigation, a
''' filter or search popup, favorite toggling and channel launch. On load the designer panel
''' ResPanel1 is cloned to fill the available height, the shared m_aChannels collection is built by
''' filterChannels or searchChannels through getPanelData, and setPanelData copies the current
''' page's slice into the panels. Navigation state is chanIndex (cursor panel), selectedIndex
''' (highlighted panel), currPage with maxPages, and selState, which sends arrow keys either to the
''' list or to the bottom menu. After any change to m_aChannels, calcMaxRes and setPanelData must
''' run before the panels match the list. Play and Back store the page and cursor in
''' m_nTvListCurrPage and m_nTvListChanIndex and dispose the form.
''' </summary>
Public Class ChanShow

#Region "Application Variables"
    ''' <summary>
    ''' Set by calcMaxRes from the panel heights; initPanels creates exactly this many panels, and
    ''' the page arithmetic in setPanelData and playPressed uses it as the page size.
    ''' </summary>
    Public maxRes As Integer '--> maximum of panels in a page
    ''' <summary>
    ''' 1-based position in resPanels, because VB Collection indexes start at 1; it is not a
    ''' position in the channel list.
    ''' </summary>
    Public chanIndex As Integer = 1 '--> Current selection index 
    ''' <summary>
    ''' Panel that carries the highlight colours; 0 means none. Favorite toggling and channel info
    ''' prefer it over chanIndex when it is set.
    ''' </summary>
    Public selectedIndex As Integer = 0 '--> Previous selection index
    ''' <summary>
    ''' Entry 1 is always the designer panel ResPanel1; entries 2 to maxRes are clones from
    ''' replicatepanel.
    ''' </summary>
    Public resPanels As New Collection '--> Collection of panels to be used in display results.
    Public currPage As Integer = 1 '--> Page in display
    ''' <summary>
    ''' Ceiling of the channel count divided by maxRes, so it is 0 when m_aChannels is empty.
    ''' </summary>
    Public maxPages As Integer  '--> maximum pages
    ''' <summary>
    ''' While True, getPanelData does nothing; every handler that needs a fresh list sets it back to
    ''' False first.
    ''' </summary>
    Private filtered As Boolean = False  '--> regels if  search has been performed with filters.
    ''' <summary>
    ''' Read only in ChanShow_Load, where it chooses showFavs over fillWithAllChannels.
    ''' </summary>
    Public myFavs As Boolean = False

    ''' <summary>
    ''' Chooses the search popup and icon over the filter ones, and makes getPanelData run
    ''' searchChannels instead of filterChannels.
    ''' </summary>
    Public search As Boolean = False
    ''' <summary>
    ''' Snapshot taken at load; PBBack_Click puts it back into m_aChannels before closing.
    ''' </summary>
    Private prevChanList As Collection  '--> Used to restore list to previus channnels after filtr
    Private prevCategoryIndicator As String '--> used to store category indicator
    Private selState As Integer = 0 '--> 0 channel list, 1 List Menu
    ''' <summary>
    ''' 0 to 5 in the order PBFilter, PBAddFav, PBChanInfo, PBPrevPage, PBNextPage, PBBack, shared
    ''' by placeSelection and the Enter dispatch.
    ''' </summary>
    Private selMenuItem As Integer = 0 '--> Selected menu item
    ''' <summary>
    ''' Used by both calcMaxRes and initPanels, so the computed panel count and the stacked layout
    ''' agree.
    ''' </summary>
    Private panelSeparationOffset As Integer = 4 '-->pixels between separation in results panels
    Private pnlSearchOriginalHeight As Integer = 151
#End Region


#Region "App handlers"

    ''' <summary>
    ''' Runs on both ways out of the form, since playPressed and PBBack_Click each end with
    ''' Me.Dispose.
    ''' </summary>
    Private Sub ChanShow_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        setMiniIcon()
        Norraria.Activate()
    End Sub

    ''' <summary>
    ''' While the popup is hidden the arrows and Enter drive the list or the menu depending on
    ''' selState; while it is shown only Enter is handled, as a submit. The favorite icon is
    ''' refreshed after every key.
    ''' </summary>
    Private Sub ChanShow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not pnlSearchFilter.Visible = True Then
            ' In the list Right keeps the cursor's panel number and turns the page; nextPage
            ' clamps the cursor if the next page is shorter. In the menu it moves the bar one
            ' button right, stopping at item 5.
            If e.KeyCode = Keys.Right Then
                Select Case selState
                    Case 0 'channel list
                        Dim pick As Panel = resPanels(chanIndex)
                        unSelect()
                        highlightSelection(0)
                        nextPage()
                    Case 1 'list menu
                        If selMenuItem < 5 Then
                            selMenuItem = selMenuItem + 1
                            placeSelection()
                        End If
                End Select
                e.Handled = True
            End If

            ' Mirrors Right: previous page with wrap-around in the list, one button left stopping
            ' at item 0 in the menu.
            If e.KeyCode = Keys.Left Then
                Select Case selState
                    Case 0 'channel list
                        unSelect()
                        highlightSelection(0)
                        prevpage()
                    Case 1 'list menu
                        If selMenuItem > 0 Then
                            selMenuItem = selMenuItem - 1
                            placeSelection()
                        End If
                End Select
                e.Handled = True
            End If

            ' Down moves the cursor one panel down while the next panel exists and is visible;
            ' from the last visible panel it drops into the menu instead. Example: maxRes 6 with 4
            ' channels on the page, cursor on 4: setPanelData hid panel 5, so selState becomes 1
            ' and the bar appears at selMenuItem.
            If e.KeyCode = Keys.Down Then
                Select Case selState
                    Case 0 'channel list
                        Dim pnlCheck As Panel
                        ' Guards the lookup so the last panel never reads past the end of the
                        ' collection; in that case the chanIndex test below sends focus to the
                        ' menu.
                        If (chanIndex + 1) <= resPanels.Count Then
                            pnlCheck = resPanels(chanIndex + 1)
                        Else
                            pnlCheck = resPanels(chanIndex)
                        End If

                        If chanIndex < resPanels.Count And pnlCheck.Visible Then
                            chanIndex = chanIndex + 1
                            Dim pick As Panel = resPanels(chanIndex)
                            highlightresult(pick, 1)
                            pick.Focus()
                            selState = 0
                        Else
                            Dim pick As Panel = resPanels(chanIndex)
                            highlightresult(pick, 1)
                            selState = 1
                            placeSelection()
                        End If
                    Case 1 'list menu

                End Select
                e.Handled = True
            End If

            ' Up from the menu returns to the list on the cursor's panel and hides the bar; in the
            ' list it stops at panel 1.
            If e.KeyCode = Keys.Up Then
                Select Case selState
                    Case 0 'channel list
                        If chanIndex > 1 Then
                            chanIndex = chanIndex - 1
                            Dim pick As Panel = resPanels(chanIndex)
                            highlightresult(pick, 1)
                            pick.Focus()
                        End If
                    Case 1 'list menu
                        Dim pick As Panel = resPanels(chanIndex)
                        highlightresult(pick, 1)
                        pick.Focus()
                        PBSelection.Visible = False
                        selState = 0
                End Select
                e.Handled = True
            End If

            ' In the list the first Enter on a panel only selects it; a second Enter on the
            ' already selected panel plays it. playPressed reads the index from the last character
            ' of its sender's name, hence the throwaway PictureBox named "pb" plus the index.
            If e.KeyCode = Keys.Enter Then
                Select Case selState
                    Case 0 'channel list
                        If selectedIndex = chanIndex Then
                            Dim play As New PictureBox
                            play.Name = "pb" & selectedIndex
                            playPressed(play, Nothing)
                        Else
                            highlightSelection(1)
                        End If
                    ' Menu Enter calls the same click handlers as the buttons, so keyboard and
                    ' touch share one code path.
                    Case 1 'list menu
                        Select Case selMenuItem
                            Case 0
                                PBfilter_Click(PBFilter, Nothing)
                            Case 1
                                PBAddFav_Click(PBAddFav, Nothing)
                            Case 2
                                PBChanInfo_Click(PBChanInfo, Nothing)
                            Case 3
                                PBPrevPage_Click(PBPrevPage, Nothing)
                            Case 4
                                PBNextPage_Click(PBNextPage, Nothing)
                            Case 5
                                PBBack_Click(PBBack, Nothing)
                        End Select
                End Select
            End If

        Else
            ' With the popup open, Enter submits when the search text box has focus or the search
            ' panel is shown.
            If e.KeyCode = Keys.Enter Then
                If tbSearchTerms.Focused = True Then
                    bSearchOK_Click(bSearchOK, Nothing)
                End If
                If pnlSearchSelection.Visible = True Then
                    bSearchOK_Click(bSearchOK, Nothing)
                End If

            End If
        End If

        Try
            checkFav()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Order matters: the menus are filled before showFavs or fillWithAllChannels, whose
    ''' resetFilters reads each menu's first item; the list snapshot is taken before either replaces
    ''' m_aChannels; initPanels must exist before setPanelData walks resPanels.
    ''' </summary>
    Private Sub ChanShow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        setImages()
        fillCBSelection()
        prevChanList = copyCol(m_aChannels)
        prevCategoryIndicator = m_strLastCategoryIndicator
        ' The link labels always end in "..."; every reader strips trailing dots with TrimEnd(".")
        ' to get the plain value.
        llFilterCou.Text = m_strLastCouLabel & "..."
        llFilterCat.Text = m_strLastCatLabel & "..."
        llFilterLan.Text = m_strLastLanLabel & "..."
        initPanels()
        If myFavs = True Then
            showFavs()
        Else
            fillWithAllChannels()
        End If

        ' The search popup opens over an already filled list, so cancelling it leaves the full
        ' list showing.
        If search = True Then
            showSearchFilterPopup("search")
        End If

        ' Resets m_strLastCategoryIndicator from the search text and filter labels that the fill
        ' just set.
        checkFilter()
    End Sub

    ''' <summary>
    ''' ResFav1 and ResPlay1 get the unhighlighted icons, the same ones highlightresult mode 3 uses,
    ''' and replicatepanel copies these images into every clone.
    ''' </summary>
    Public Sub setImages()
        If search = True Then
            PBFilter.Image = Norraria.ilButtons.Images(buttonsImage.SEARCH)
        Else
            PBFilter.Image = Norraria.ilButtons.Images(buttonsImage.FILTEROFF)
        End If

        PBPrevPage.Image = Norraria.ilButtons.Images(buttonsImage.LEFT)
        PBChanInfo.Image = Norraria.ilButtons.Images(buttonsImage.INFO)
        PBAddFav.Image = Norraria.ilButtons.Images(buttonsImage.ADDFAV)
        PBNextPage.Image = Norraria.ilButtons.Images(buttonsImage.RIGHT)
        PBBack.Image = Norraria.ilButtons.Images(buttonsImage.BACK)
        ResFav1.Image = Norraria.ilIconsRect.Images(5)
        ResPlay1.Image = Norraria.ilIconsSquare.Images(1)

    End Sub

    ''' <summary>
    ''' Hides the previous panels, restarts the collection with ResPanel1 and stacks maxRes minus 1
    ''' clones below it. Example: ResPanel1 at Top 20, Height 30, offset 4 places panel 3 at 20 + 34
    ''' * 2 = 88.
    ''' </summary>
    Public Sub initPanels()

        ' Must run first, since the clone loop is bounded by maxRes.
        calcMaxRes()

        ' Keeps the results area and the menu strip above the clones being added.
        FilterResPanel.BringToFront()
        ListMenuPanel.BringToFront()

        'Clean up.
        Dim pick As Panel
        Dim i As Integer

        For Each pick In resPanels
            pick.Visible = False
        Next

        resPanels.Clear()

        'Set flag.
        resPanels.Add(ResPanel1)

        'Create the rest of the panels.
        Application.DoEvents()
        ' With maxRes 1 or less the loop body never runs and only ResPanel1 remains.
        For i = 2 To maxRes
            pick = replicatepanel(ResPanel1, i.ToString)
            FilterResPanel.Controls.Add(pick)
            pick.Top = ResPanel1.Top + (ResPanel1.Height + panelSeparationOffset) * (i - 1)
            ' A clone is shown only if the template currently is; setPanelData decides visibility
            ' per page later.
            pick.Visible = ResPanel1.Visible
            resPanels.Add(pick)
        Next i

        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Collects the distinct values of one column over m_aAllChannels and returns them sorted.
    ''' Example: categories News, Sports, News give the collection News, Sports.
    ''' </summary>
    Public Function parseMetaData(ByVal data As String) As Collection
        Dim retCollection As Collection
        Dim retArray() As String
        Dim channel() As String
        Dim type As Integer
        Dim alreadyListed As Boolean
        Dim i, j As Integer

        'Determine the meta data to be processed and set return collection
        Select Case data
            ' The category, country and language columns of a channel array are read for these
            ' three lists. Any other name leaves type at 0.
            Case "Categories"
                retCollection = m_aCategories
                type = chanField.CATEGORY
            Case "Countries"
                retCollection = m_aCountries
                type = chanField.COUNTRY
            Case "Languages"
                retCollection = m_aLanguages
                type = chanField.LANGUAGE
        End Select

        'Clean up
        retCollection = New Collection
        retCollection.Clear()

        'check unrequired values in data.
        channel = New String(CHANLIST_FIELDS) {}
        alreadyListed = False

        ' Duplicate check is a linear scan of the values found so far, so the first occurrence of
        ' each value wins.
        If m_aAllChannels.Count > 0 Then
            For i = 1 To m_aAllChannels.Count
                alreadyListed = False
                channel = m_aAllChannels(i) 'get channel
                If retCollection.Count > 0 Then
                    For j = 1 To retCollection.Count
                        If channel(type) = retCollection(j) Then
                            'Not required
                            alreadyListed = True
                            Exit For
                        End If
                    Next
                End If
                'the contents is required
                If alreadyListed = False Then
                    retCollection.Add(channel(type)) '--adds the required info to collection.
                End If
            Next
        End If

        'Sort output array alphabetically.
        retArray = New String(retCollection.Count) {}
        ' The array has one slot more than the collection; that extra slot stays Nothing.
        retArray.Initialize()

        For i = 1 To retCollection.Count
            retArray(i - 1) = retCollection(i)
        Next

        ' String sorting orders Nothing before any string, so the empty slot lands at index 0:
        ' Nothing, News, Sports.
        System.Array.Sort(retArray)

        retCollection.Clear()

        ' Starting at 1 drops that leading Nothing, giving back exactly the distinct values in
        ' sorted order.
        For i = 1 To retArray.Length - 1
            retCollection.Add(retArray(i).ToString)
        Next

        Return retCollection
    End Function

    ''' <summary>
    ''' Appends one menu item per category, country and language to the three context menus, each
    ''' wired to the handler that copies its text into the matching filter link. Called once from
    ''' ChanShow_Load; a second call would add the items again.
    ''' </summary>
    Public Sub fillCBSelection()
        Dim i As Integer

        For i = 1 To m_aCategories.Count
            Dim item As New MenuItem
            item.Text = m_aCategories.Item(i).ToString()
            AddHandler item.Click, AddressOf MenuItemCat_Click
            cMenuCat.MenuItems.Add(item)
        Next

        For i = 1 To m_aCountries.Count
            Dim item As New MenuItem
            item.Text = m_aCountries.Item(i).ToString()
            AddHandler item.Click, AddressOf MenuItemCou_Click
            cMenuCou.MenuItems.Add(item)
        Next

        For i = 1 To m_aLanguages.Count
            Dim item As New MenuItem
            item.Text = m_aLanguages.Item(i).ToString()
            AddHandler item.Click, AddressOf MenuItemLan_Click
            cMenuLan.MenuItems.Add(item)
        Next

    End Sub

    ''' <summary>
    ''' Advances one page and wraps to page 1 after the last. Example: 23 channels with maxRes 6
    ''' gives maxPages 4; on page 4, 4 * 6 = 24 is not below 23, so the page becomes 1.
    ''' </summary>
    Private Sub nextPage()

        'update current page
        If currPage * maxRes < m_aChannels.Count Then
            currPage = currPage + 1
        Else
            currPage = 1
        End If
        ResPagesLbl.Text = currPage & "/" & maxPages

        'set panel data
        setPanelData()

        'Reset chanindex on the panel
        If currPage = maxPages Then 'just on last page
            ' Number of channels on the last page: 23 Mod 6 = 5, so a cursor on panel 6 moves to
            ' panel 5. A remainder of 0 means the last page is full.
            Dim lastIndex = m_aChannels.Count Mod maxRes
            If lastIndex = 0 Then lastIndex = maxRes
            If chanIndex > lastIndex Then chanIndex = lastIndex
        End If

        'Focus pushed panel
        Dim pick As Panel = resPanels(chanIndex)
        highlightresult(pick, 1)

        'Check favorite
        checkFav()
    End Sub

    ''' <summary>
    ''' Steps back one page and wraps from page 1 to maxPages; with maxPages 0 the page stays where
    ''' it is. The cursor clamp works as in nextPage.
    ''' </summary>
    Public Sub prevpage()

        'update current page
        If currPage > 1 Then
            currPage = currPage - 1
        ElseIf maxPages > 0 Then
            currPage = maxPages
        End If
        ResPagesLbl.Text = currPage & "/" & maxPages

        'set panel data
        setPanelData()

        'Reset chanindex on the panel
        If currPage = maxPages Then 'just on last page
            Dim lastIndex = m_aChannels.Count Mod maxRes
            If lastIndex = 0 Then lastIndex = maxRes
            If chanIndex > lastIndex Then chanIndex = lastIndex
        End If

        'Focus pushed panel
        Dim pick As Panel = resPanels(chanIndex)
        highlightresult(pick, 1)

        'check Favorite
        checkFav()

    End Sub

    ''' <summary>
    ''' Only the designer panel needs a Handles clause; clones get panelPressed through AddHandler
    ''' in replicatepanel.
    ''' </summary>
    Private Sub ResPanel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResPanel1.Click
        panelPressed(sender, e)
    End Sub

    Private Sub ResPlay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResPlay1.Click
        playPressed(sender, e)
    End Sub

    ''' <summary>
    ''' A click selects the panel at once, unlike Enter, which needs a second press to play, and it
    ''' leaves menu mode.
    ''' </summary>
    Private Sub panelPressed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim pressedPanel As Panel = sender
        Dim Index As Integer

        Dim pick As Panel = resPanels(chanIndex)

        ' The index is the single last character of the name, which matches the suffix
        ' replicatepanel appends for panels 1 to 9.
        Index = CType(pressedPanel.Name.Substring(pressedPanel.Name.Length - 1, 1), Integer)
        chanIndex = Index
        highlightSelection(1)
        PBSelection.Visible = False
        pressedPanel.Focus()
        selState = 0

        'Check Favorite
        checkFav()

    End Sub

    ''' <summary>
    ''' Selects the panel, saves page and cursor for the next visit, launches the channel whose ID
    ''' sits in the panel's hidden label, then closes the form.
    ''' </summary>
    Private Sub playPressed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim pressedPlay As PictureBox = sender
        Dim Index As Integer
        Index = CType(pressedPlay.Name.Substring(pressedPlay.Name.Length - 1, 1), Integer)
        chanIndex = Index
        highlightSelection(1)
        Dim playPanel As Panel = resPanels(Index)

        ' fillWithAllChannels and showFavs read these to reopen on the same page and panel.
        m_nTvListCurrPage = currPage
        m_nTvListChanIndex = chanIndex

        For Each ctrl As Control In playPanel.Controls
            Dim ctrlName As String = ctrl.Name
            Select Case ctrlName
                ' The absolute channel number is the page offset plus the panel index: page 2,
                ' maxRes 6, panel 3 gives (2 - 1) * 6 + 3 = 9.
                Case "ResChanIDLbl" & Index
                    'Next line mulyiplies current page*rees to find out exact channel number
                    Norraria.CurrentChannel = ((currPage - 1) * maxRes) + Index
                    'Norraria_Launch form norraria.vb
                    Norraria.Launch_Channel(ctrl.Text, True)
                    Exit For
            End Select
        Next

        ' Disposing runs ChanShow_Disposed, which calls setMiniIcon and activates Norraria.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' "filter" shows the three filter links, "search" shows the text input; pnlSearch is then
    ''' placed and the popup raised.
    ''' </summary>
    Private Sub showSearchFilterPopup(ByVal id As String)
        Dim scrHeight, scrWidth As Integer
        scrHeight = Screen.PrimaryScreen.Bounds.Height
        scrWidth = Screen.PrimaryScreen.Bounds.Width

        Select Case id
            Case "filter"
                pnlInput.Visible = False
                pnlFilterSelection.Visible = True
                pnlSearchSelection.Visible = False

            Case "search"
                pnlInput.Visible = True
                Label3.Text = "You can enter text separated by blanks. theNorraria will search in main channel info."
                pnlFilterSelection.Visible = False
                pnlSearchSelection.Visible = True

        End Select


        ' 33 pixels from the top on screens taller than 240, otherwise 5.
        If scrHeight > 240 Then
            'for desktop
            pnlSearch.Top = 33
        Else
            pnlSearch.Top = 5
        End If

        ' Centres horizontally: a 480-wide screen and a 400-wide panel give Left 40.
        pnlSearch.Left = (scrWidth - pnlSearch.Width) / 2
        pnlSearchFilter.Visible = True
        pnlSearchFilter.BringToFront()

        ' Opening the filter popup runs resetFilters, which rewrites the three m_strLast labels
        ' before OK or Cancel is chosen.
        Select Case id
            Case "filter"
                resetFilters()
                llFilterCat.Focus()
            Case "search"
                tbSearchTerms.Text = ""
                tbSearchTerms.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Also switches off the soft keyboard that the search box may have raised.
    ''' </summary>
    Private Sub hideSearchFilterPopup()
        pnlSearchFilter.Visible = False
        InputPanel1.Enabled = False
    End Sub


#End Region

#Region "Channels panel Handling"
    ''' <summary>
    ''' Page size is the usable height divided by one panel plus its gap, rounded down. Example: 300
    ''' - 20 - 20 - 10 = 250, and 250 / (36 + 4) = 6.25 gives 6; 23 channels then give Ceiling(23 /
    ''' 6) = 4 pages.
    ''' </summary>
    Private Sub calcMaxRes()
        Dim rsInit As Integer = ResPanel1.Height
        Dim rsMax As Integer
        rsMax = FilterResPanel.Height - ResTitle.Height - ResPagesLbl.Height - 10
        maxRes = System.Math.Floor(rsMax / (rsInit + panelSeparationOffset))
        maxPages = System.Math.Ceiling(m_aChannels.Count / maxRes)
    End Sub

    ''' <summary>
    ''' Builds a new panel with the master's geometry and copies of its TextBox, PictureBox and
    ''' Label children. Each copy is renamed by dropping the master name's last character and
    ''' appending id, so "ResItemLbl1" with id "7" becomes "ResItemLbl7", the naming setPanelData
    ''' and the favorite code look up.
    ''' </summary>
    Private Function replicatepanel(ByVal master As Panel, ByVal id As String) As Object
        Dim p As New Panel

        Dim lblx As Label
        Dim pbx As PictureBox
        Dim txbx As TextBox
        Dim ctrlcpy As Control
        Dim lblcpy As Label
        Dim pbcpy As PictureBox
        Dim txbcpy As TextBox
        ctrlcpy = Nothing

        p.Name = "ResPanel" & id
        p.Width = master.Width
        p.Height = master.Height
        p.Top = master.Top
        p.Left = master.Left
        p.Anchor = master.Anchor
        ' Clones get the same click behaviour as ResPanel1 through this handler.
        AddHandler p.Click, AddressOf panelPressed

        For Each ctrl As Control In master.Controls
            Select Case ctrl.GetType.ToString
                Case "System.Windows.Forms.TextBox"
                    txbcpy = New TextBox
                    txbx = ctrl
                    txbcpy.Font = ctrl.Font
                    txbcpy.BackColor = ctrl.BackColor
                    txbcpy.BorderStyle = txbx.BorderStyle
                    txbcpy.Multiline = txbx.Multiline
                    txbcpy.TextAlign = txbx.TextAlign
                    txbcpy.Enabled = txbx.Enabled
                    txbcpy.Text = ctrl.Text
                    ctrlcpy = txbcpy
                Case "System.Windows.Forms.PictureBox"
                    pbcpy = New PictureBox
                    pbx = ctrl
                    pbcpy.Image = pbx.Image()
                    pbcpy.SizeMode = pbx.SizeMode()
                    pbcpy.Size = pbx.Size
                    pbcpy.Anchor = pbx.Anchor
                    ctrlcpy = pbcpy
                Case "System.Windows.Forms.Label"
                    lblcpy = New Label
                    lblx = ctrl
                    lblcpy.Visible = lblx.Visible
                    lblcpy.Font = lblx.Font
                    lblcpy.Text = lblx.Text
                    lblcpy.TextAlign = lblx.TextAlign
                    lblcpy.Anchor = lblx.Anchor
                    ctrlcpy = lblcpy
                Case Else
                    ' Any other child type is reported and not copied.
                    MessageBox.Show("Cannot replicate:" & ctrl.GetType.ToString)
            End Select

            If Not ctrlcpy Is Nothing Then
                'Add to INSTANCE control
                ctrlcpy.Name = ctrl.Name.Remove(ctrl.Name.Length - 1, 1) & id
                ' Position and size are set after adding to the panel and override those copied
                ' above.
                p.Controls.Add(ctrlcpy)
                ctrlcpy.Top = ctrl.Top
                ctrlcpy.Left = ctrl.Left
                ctrlcpy.Width = ctrl.Width
                ctrlcpy.Height = ctrl.Height
                ctrlcpy.Anchor = ctrl.Anchor
            End If

            'Add event handlers as required.
            If ctrlcpy.Name.StartsWith("ResPlay") Then
                ' Only play pictures get a handler; the test runs on the renamed copy.
                AddHandler ctrlcpy.Click, AddressOf playPressed
            End If
            ctrlcpy = Nothing
        Next
        Return p
    End Function

    ''' <summary>
    ''' Shows the remove icon when the selected panel, or the cursor panel if none is selected,
    ''' holds a favorite channel, otherwise the add icon. Any exception, such as an index beyond
    ''' resPanels, is ignored and the icon stays as it was.
    ''' </summary>
    Private Sub checkFav()

        Try
            Dim index As Integer

            'Get index
            If selectedIndex > 0 Then
                index = selectedIndex
            Else
                index = chanIndex
            End If

            If resPanels.Count > 0 Then
                Dim pickPanel As Panel = resPanels(index)
                Dim chanID As String = ""

                ' The channel ID is read from the hidden ResChanIDLbl label that setPanelData
                ' filled.
                For Each ctrl As Control In pickPanel.Controls
                    Dim ctrlName As String = ctrl.Name
                    Select Case ctrlName
                        Case "ResChanIDLbl" & index
                            chanID = ctrl.Text
                            Exit For
                    End Select
                Next
                If isFavorite(chanID) = True Then
                    PBAddFav.Image = Norraria.ilButtons.Images(buttonsImage.REMOVEFAV)
                Else
                    PBAddFav.Image = Norraria.ilButtons.Images(buttonsImage.ADDFAV)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Has an effect only in menu mode, so callers may call it unconditionally.
    ''' </summary>
    Public Sub placeSelection()
        'Implements the selection bar next to a menu item

        If selState = 1 Then

            ' Places the bar 3 pixels right of and 3 pixels above the chosen button.
            Dim offsetX = 3
            Dim offsetY = -3
            Dim menuButton As PictureBox

            ' Case Else covers item 5 and any out-of-range value, both mapping to PBBack.
            Select Case selMenuItem
                Case 0
                    menuButton = PBFilter
                Case 1
                    menuButton = PBAddFav
                Case 2
                    menuButton = PBChanInfo
                Case 3
                    menuButton = PBPrevPage
                Case 4
                    menuButton = PBNextPage
                Case Else
                    menuButton = PBBack
            End Select

            PBSelection.Location = New Point(menuButton.Location.X + offsetX, menuButton.Location.Y + offsetY)
            PBSelection.Visible = True
            PBSelection.BringToFront()

        End If
    End Sub

    ''' <summary>
    ''' Hides the menu bar; does not touch panel highlights.
    ''' </summary>
    Public Sub unSelect()
        PBSelection.Visible = False
        ResTitle.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Mode 3 restores white background, black text and idle icons; mode 2 applies the highlight
    ''' colour, white text and active icons; mode 1 only moves the two guide panels to frame p.
    ''' </summary>
    Public Sub highlightresult(ByVal p As Panel, ByVal mode As Integer)
        'highlights current selection and assures only one seleccion in place.
        Dim ctrl As Control
        Dim deHighlightColor As Color
        Dim HighlightColor As Color
        Dim pb As PictureBox

        Select Case mode
            Case 3 'unhighlight

                deHighlightColor = Color.Black
                HighlightColor = Color.White
                p.BackColor = HighlightColor
                For Each ctrl In p.Controls
                    ' Hidden controls such as the ID label keep their colour.
                    If ctrl.Visible Then
                        ctrl.ForeColor = deHighlightColor
                    End If
                    ' Every child name must be at least six characters long, or Substring throws.
                    Select Case ctrl.Name.Substring(0, 6)
                        Case "ResFav"
                            pb = ctrl
                            pb.Image = Norraria.ilIconsRect.Images(5)
                        Case "ResPla"
                            pb = ctrl
                            pb.Image = Norraria.ilIconsSquare.Images(1)
                    End Select
                Next
            Case 2 'highlight

                deHighlightColor = Color.White
                HighlightColor = m_colorNorrariaColor
                p.BackColor = HighlightColor
                For Each ctrl In p.Controls
                    If ctrl.Visible Then
                        ctrl.ForeColor = deHighlightColor
                    End If
                    Select Case ctrl.Name.Substring(0, 6)
                        Case "ResFav"
                            pb = ctrl
                            pb.Image = Norraria.ilIconsRect.Images(4)
                        Case "ResPla"
                            pb = ctrl
                            pb.Image = Norraria.ilIconsSquare.Images(0)
                    End Select
                Next
            Case 1 'used to move selection panel
                panelNavigTop.Top = p.Top
                ' The bottom line sits 2 pixels above the panel's lower edge: Top 100, Height 30
                ' gives 128.
                panelNavigBottom.Top = p.Top + p.Height - 2
        End Select

    End Sub

    ''' <summary>
    ''' Mode 0 only clears the current selection; mode 1 clears it and then selects the cursor
    ''' panel.
    ''' </summary>
    Public Sub highlightSelection(ByVal mode As Integer)
        'highlights current selection and assures only one seleccion in place.
        Select Case mode
            Case 0
                ' selectedIndex 0 means no panel is selected.
                If selectedIndex > 0 Then
                    Dim p As Panel = resPanels(selectedIndex)
                    highlightresult(p, 3)
                    selectedIndex = 0
                End If
            Case 1
                'Switch off any other selection
                Dim p As Panel
                If selectedIndex > 0 Then
                    p = resPanels(selectedIndex)
                    highlightresult(p, 3)
                    selectedIndex = 0
                End If

                'switch on selected
                If chanIndex > 0 Then
                    p = resPanels(chanIndex)
                    highlightresult(p, 2)
                    ' Colours and guide lines both follow the selection. selectedIndex records it so
                    ' the next call can undo it, which keeps at most one panel selected.
                    highlightresult(p, 1)
                    selectedIndex = chanIndex
                End If
        End Select
    End Sub

#End Region

#Region "Search Filtr control"

    ''' <summary>
    ''' Closes the popup without touching the list.
    ''' </summary>
    Private Sub bSearchCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSearchCancel.Click
        hideSearchFilterPopup()
    End Sub

    ''' <summary>
    ''' Drops all filters and shows the full list before closing.
    ''' </summary>
    Private Sub bSearchListAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSearchListAll.Click
        fillWithAllChannels()
        hideSearchFilterPopup()
    End Sub

    ''' <summary>
    ''' Clears the flag so getPanelData really recomputes; on no match the popup stays open with a
    ''' message, otherwise the view jumps to page 1, panel 1.
    ''' </summary>
    Private Sub bSearchOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSearchOK.Click
        filtered = False
        getPanelData(search)
        If m_aChannels.Count = 0 Then
            Label3.Text = "No channels found matching '" & tbSearchTerms.Text & "'"
            tbSearchTerms.Focus()
        Else
            ' Hides the menu bar since the selection is moved back to the first panel.
            unSelect()
            currPage = 1
            chanIndex = 1
            setPanelData()
            checkFilter()
            checkFav()

            hideSearchFilterPopup()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while filtered is True, so callers must clear that flag when they want fresh
    ''' results.
    ''' </summary>
    Private Sub getPanelData(ByVal lsearch As Boolean)
        If Not filtered Then
            If lsearch Then
                searchChannels()
            Else
                filterChannels()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills each panel with channel number i + (currPage - 1) * maxRes and hides panels past the
    ''' end of the list. Example: page 2, maxRes 6, panel 3 shows channel 9; with 10 channels panels
    ''' 5 and 6 are hidden.
    ''' </summary>
    Private Sub setPanelData()
        Dim info() As String
        Dim i As Integer
        Dim ctrl As Control
        Dim testPanel As Panel
        i = 1
        info = New String(CHANLIST_FIELDS) {}

        'Set pageinfo
        If m_aChannels.Count > 0 Then
            ResPagesLbl.Text = currPage & "/" & maxPages
        Else
            ResPagesLbl.Text = "-/-"
        End If

        Dim favImage As PictureBox
        Dim isFav As Boolean

        ' Panels are walked in collection order, so panel i gets suffix i and the name cases below
        ' match.
        For Each testPanel In resPanels
            isFav = False
            favImage = Nothing

            If i + ((currPage - 1) * maxRes) <= m_aChannels.Count Then
                testPanel.Visible = True

                info = m_aChannels(i + ((currPage - 1) * maxRes))

                For Each ctrl In testPanel.Controls
                    ' All children are shown first; the cases below hide the ID, tag and favorite
                    ' controls again.
                    ctrl.Visible = True
                    Select Case ctrl.Name
                        Case "ResItemLbl" & i
                            ctrl.Text = info(chanField.NAME)
                        Case "ResChanIDLbl" & i
                            ctrl.Visible = False
                            ctrl.Text = info(chanField.ID)

                            ' Only records the favorite state; the icon is shown after the loop,
                            ' once the picture box has been found.
                            If isFavorite(ctrl.Text) = True Then
                                isFav = True
                            End If
                        Case "ResFav" & i
                            ctrl.Visible = False
                            favImage = ctrl
                        Case "ResTagsLbl" & i
                            ctrl.Visible = False
                            ctrl.Text = info(chanField.CATEGORY)
                        Case "ResDescLbl" & i
                            ctrl.Text = info(chanField.CATEGORY) & " | " & info(chanField.COUNTRY) & " | " & info(chanField.LANGUAGE)
                        ' The play picture is matched only to leave it visible.
                        Case "ResPlay" & i
                    End Select
                Next
                If isFav And Not favImage.Equals(Nothing) Then
                    favImage.Visible = True
                End If

                ' Counts only panels that got a channel; once past the end every remaining panel
                ' is past it too.
                i += 1

            Else 'beyond channels list
                testPanel.Visible = False
            End If
        Next
        'Finally panel index to default value
        highlightresult(resPanels(chanIndex), 1)

        ' Lets the form repaint the new panel contents before returning.
        Application.DoEvents()
    End Sub

#End Region

#Region "FilterAndSearchProcedures"
    ''' <summary>
    ''' Narrows the list in three stages, category then language then country, each stage copying
    ''' the survivors through m_aFilteredChannels back into m_aChannels. It then builds the title,
    ''' recalculates pages and sets filtered.
    ''' </summary>
    Public Sub filterChannels()

        'Clean up
        m_aChannels.Clear()
        Dim i As Integer
        Dim couFilter As String
        Dim found As Boolean

        'Set lowest level filter
        Select Case m_strLastCatLabel
            Case "All Categories" 'no need to do anything
                m_aChannels = copyCol(m_aAllChannels)
            ' Favorites skips category matching and starts from the favorite list, to which the
            ' language and country stages still apply.
            Case "Favorites"
                m_aChannels = copyCol(m_aFavList)
            Case Else 'filter by all categories
                m_aFilteredChannels.Clear()
                For i = 1 To m_aAllChannels.Count
                    If GetChannelinfo(i, chanField.CATEGORY, m_aAllChannels) = m_strLastCatLabel Then
                        m_aFilteredChannels.Add(m_aAllChannels(i))
                    End If
                Next
                m_aChannels = copyCol(m_aFilteredChannels)
        End Select


        'Filter for language
        If Not m_strLastLanLabel = "All Languages" Then
            m_aFilteredChannels.Clear()
            For i = 1 To m_aChannels.Count
                If GetChannelinfo(i, chanField.LANGUAGE, m_aChannels) = m_strLastLanLabel Then
                    m_aFilteredChannels.Add(m_aChannels(i))
                End If
            Next
            m_aChannels = copyCol(m_aFilteredChannels)
        End If

        'Filter for counry
        If Not m_strLastCouLabel = "All Countries" Then
            m_aFilteredChannels.Clear()
            For i = 1 To m_aChannels.Count
                couFilter = GetChannelinfo(i, chanField.COUNTRY, m_aChannels)
                ' Trailing dots are trimmed from the channel's country so it compares against a
                ' label that had its dots stripped.
                couFilter = couFilter.TrimEnd(".")
                If couFilter = m_strLastCouLabel Then
                    m_aFilteredChannels.Add(m_aChannels(i))
                End If
            Next
            m_aChannels = copyCol(m_aFilteredChannels)
        End If


        ' With all three at their "All" values the title is simply "All Channels".
        If (m_strLastCatLabel = "All Categories") And _
            (m_strLastLanLabel = "All Languages") And _
            (m_strLastCouLabel = "All Countries") Then
            ResTitle.Text = "All Channels"
            m_strLastCategoryIndicator = "ALL"
        Else
            'filter on: cat lan cou
            'look channels list.
            'no do a filter.
            found = False
            ' Otherwise only the active parts are joined, so category Sports and language French
            ' give "FILTER ON: Sports | French", then " (12)" is appended below.
            ResTitle.Text = ""

            If Not m_strLastCatLabel = "All Categories" Then
                ResTitle.Text = m_strLastCatLabel
                found = True
            End If

            If Not m_strLastLanLabel = "All Languages" Then
                If Not found Then
                    ResTitle.Text = m_strLastLanLabel
                    found = True
                Else
                    ResTitle.Text += " | " + m_strLastLanLabel
                End If
            End If

            If Not m_strLastCouLabel = "All Countries" Then
                If Not found Then
                    ResTitle.Text = m_strLastCouLabel
                    found = True
                Else
                    ResTitle.Text += " | " + m_strLastCouLabel
                End If
            End If

            ResTitle.Text = "FILTER ON: " & ResTitle.Text

            m_strLastCategoryIndicator = "FILT"
        End If
        'set max pages
        ResTitle.Text += " (" & m_aChannels.Count & ")"
        ' Page count must follow the new list size before setPanelData runs.
        calcMaxRes()

        filtered = True
    End Sub

    ''' <summary>
    ''' Case-insensitive substring search for each space-separated term over columns 0 to 12 except
    ''' 2 and 6. A hit moves the channel from a working copy into the results, so each channel
    ''' appears once, grouped by the column and term that first matched it.
    ''' </summary>
    Public Sub searchChannels()
        'Search for terms
        Dim i, j, k As Integer
        Dim atleastOne As Boolean = False
        Dim searchArray() As String
        Dim sFilter As String = ""
        Dim channelsBackup As Collection

        'populate array from string 
        searchArray = tbSearchTerms.Text.Trim(" ").Split(" ")

        'Validate
        For i = 0 To searchArray.Length - 1
            ' Empty pieces from repeated spaces are skipped; sFilter keeps the terms in their
            ' typed case for the title while the array holds them lower-cased.
            If Not searchArray(i) = "" Then
                sFilter += " " & searchArray(i)
                searchArray(i) = searchArray(i).ToLower
                atleastOne = True
            End If
        Next

        channelsBackup = copyCol(m_aAllChannels)
        ' Both lists are emptied, so with no usable term or no match m_aChannels stays empty and
        ' the title is not changed.
        m_aChannelSearch.Clear()
        m_aChannels.Clear()

        'If there is info to search.
        If atleastOne Then
            'Search in channel collection.
            'Backup
            For j = 0 To 12
                i = 0
                If Not (j = 2 Or j = 6) Then
                    While i < searchArray.Length
                        If Not searchArray(i) = "" Then
                            k = 1
                            While k <= channelsBackup.Count
                                If GetChannelinfo(k, j, channelsBackup).ToString.ToLower.IndexOf(searchArray(i)) > -1 Then
                                    m_aChannelSearch.Add(channelsBackup(k))
                                    ' Removing shifts later items down one place, so k is stepped
                                    ' back to test the item that moved into position k. Example:
                                    ' removing item 3 puts the former item 4 at 3, and k stays 3.
                                    channelsBackup.Remove(k)
                                    k -= 1
                                End If
                                k += 1
                            End While
                        End If
                        i += 1
                    End While
                End If
            Next
        End If

        If m_aChannelSearch.Count > 0 Then
            m_aChannels.Clear()
            m_aChannels = copyCol(m_aChannelSearch)
            ResTitle.Text = "SEARCH | " & sFilter & " (" & m_aChannels.Count & ")"
            m_strLastCategoryIndicator = "SEARCH"
        End If

        ' Recomputes pages for the new result count, which is 0 pages when nothing matched.
        calcMaxRes()
        filtered = True

    End Sub

    ''' <summary>
    ''' Shows the unfiltered list and restores the page and cursor saved by a previous play or Back
    ''' when that page still exists; otherwise page 1 with the cursor as it was.
    ''' </summary>
    Public Sub fillWithAllChannels()
        filtered = False
        resetFilters()
        ' With filtered just cleared and search False this always runs filterChannels on the reset
        ' labels.
        getPanelData(False)

        If m_nTvListCurrPage > maxPages Then
            currPage = 1
        Else
            currPage = m_nTvListCurrPage
            chanIndex = m_nTvListChanIndex
        End If

        setPanelData()

        ResTitle.Text = "All Channels (" & m_aChannels.Count & ")"
        m_strLastCategoryIndicator = "ALL"
        ' If the restored cursor is beyond the current panels the lookup throws and the message is
        ' shown.
        Try
            Dim pick As Panel = resPanels(chanIndex)
            highlightresult(pick, 1)
            pick.Focus()
            checkFav()

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Like fillWithAllChannels, but the category label is forced to Favorites after the reset, so
    ''' filterChannels starts from m_aFavList.
    ''' </summary>
    Private Sub showFavs()
        filtered = False
        resetFilters()

        'cleaup filters to avoid search on current values
        m_strLastCatLabel = "Favorites"

        'force searchFilter trigger
        getPanelData(False)

        If m_nTvListCurrPage > maxPages Then
            currPage = 1
        Else
            currPage = m_nTvListCurrPage
            chanIndex = m_nTvListChanIndex
        End If

        setPanelData()


        ResTitle.Text = "FILTER ON: Favorites (" & m_aChannels.Count & ")"
        m_strLastCategoryIndicator = "FAV"
        Try
            Dim pick As Panel = resPanels(chanIndex)
            highlightresult(pick, 1)
            pick.Focus()
            checkFav()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

        'Set Icon Filter Correctly
        If Not search = True Then
            ' Resets the filter icon; in search mode setImages already set the search icon.
            PBFilter.Image = Norraria.ilButtons.Images(buttonsImage.FILTEROFF)
        End If

    End Sub

    ''' <summary>
    ''' Pops up the soft keyboard when the device has no hardware keyboard.
    ''' </summary>
    Private Sub tbSearchTerms_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearchTerms.GotFocus
        'Added to display automatically keyboard when not available hardware
        If Not m_bHasKeyboard = True Then
            InputPanel1.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Enter in the box submits the search directly.
    ''' </summary>
    Private Sub tbSearchTerms_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearchTerms.KeyDown
        If e.KeyCode = Keys.Enter Then
            bSearchOK_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Hides the soft keyboard as soon as the text box loses focus.
    ''' </summary>
    Private Sub tbSearchterms_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearchTerms.LostFocus
        InputPanel1.Enabled = False

    End Sub

    Private Sub bFilterCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFilterCancel.Click
        hideSearchFilterPopup()
    End Sub

    ''' <summary>
    ''' Only resets the links and the stored labels; the list changes when OK is pressed.
    ''' </summary>
    Private Sub bFilterListAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFilterListAll.Click
        resetFilters()
    End Sub

    ''' <summary>
    ''' Applies the chosen filter links: clears any selection, stores the labels without their
    ''' trailing dots, resets to page 1, panel 1 and list mode, then recomputes and redraws.
    ''' </summary>
    Private Sub bFilterOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFilterOk.Click

        Dim pick As Panel
        ' Guide lines and the first panel are made visible again in case an earlier empty result
        ' hid them.
        panelNavigBottom.Visible = True
        panelNavigTop.Visible = True
        ResPanel1.Visible = True
        filtered = False
        unSelect()
        'Switch off any other selection
        If selectedIndex > 0 Then
            pick = resPanels(selectedIndex)
            highlightresult(pick, 3)
            selectedIndex = 0
        End If

        'Cleanup label for trailing dots
        m_strLastCouLabel = llFilterCou.Text.TrimEnd(".")
        ' The labels are stored before getPanelData below, since filterChannels reads them.
        m_strLastLanLabel = llFilterLan.Text.TrimEnd(".")
        m_strLastCatLabel = llFilterCat.Text.TrimEnd(".")


        currPage = 1
        chanIndex = 1
        selState = 0
        checkFilter()
        hideSearchFilterPopup()

        ' Uses the current search flag, so in search mode this reruns the search instead of the
        ' filter.
        getPanelData(search)
        setPanelData()
        checkFav()
    End Sub

    ''' <summary>
    ''' Sets each link to its menu's first item plus "...", and the stored labels to that text.
    ''' TrimEnd(".") removes every trailing dot, including any belonging to the item text itself.
    ''' </summary>
    Private Sub resetFilters()
        llFilterCat.Text = cMenuCat.MenuItems(0).Text & "..."
        llFilterCou.Text = cMenuCou.MenuItems(0).Text & "..."
        llFilterLan.Text = cMenuLan.MenuItems(0).Text & "..."
        m_strLastCouLabel = llFilterCou.Text.TrimEnd(".")
        m_strLastLanLabel = llFilterLan.Text.TrimEnd(".")
        m_strLastCatLabel = llFilterCat.Text.TrimEnd(".")
    End Sub

    Private Sub checkFilter()
        Try
            ' Search text takes priority over the filter labels; otherwise the three labels select
            ' ALL, FAV or FILT.
            If Not tbSearchTerms.Text = "" Then
                'Something to search:.
                m_strLastCategoryIndicator = "SEARCH"
            Else
                If (m_strLastCatLabel = "All Categories") And _
                    (m_strLastLanLabel = "All Languages") And _
                    (m_strLastCouLabel = "All Countries") Then
                    m_strLastCategoryIndicator = "ALL"
                ElseIf m_strLastCatLabel = "Favorites" Then
                    m_strLastCategoryIndicator = "FAV"
                Else
                    m_strLastCategoryIndicator = "FILT"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Filter Events"
    ''' <summary>
    ''' Each link opens its context menu at the link's top-left corner.
    ''' </summary>
    Private Sub llFilterCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llFilterCat.Click
        cMenuCat.Show(llFilterCat, New Point(0, 0))
    End Sub

    Private Sub llFilterCou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llFilterCou.Click
        cMenuCou.Show(llFilterCou, New Point(0, 0))
    End Sub

    Private Sub llFilterLan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llFilterLan.Click
        cMenuLan.Show(llFilterLan, New Point(0, 0))
    End Sub

    ''' <summary>
    ''' Shared by the designer items and the items added in fillCBSelection; only the link text
    ''' changes until OK.
    ''' </summary>
    Private Sub MenuItemCat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemAllCat.Click, mnuItemFav.Click
        Dim sMenu As MenuItem = sender

        llFilterCat.Text = sMenu.Text & "..."
    End Sub

    Private Sub MenuItemCou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemAllCou.Click
        Dim sMenu As MenuItem = sender

        llFilterCou.Text = sMenu.Text & "..."
    End Sub

    Private Sub MenuItemLan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemAllLan.Click
        Dim sMenu As MenuItem = sender
        llFilterLan.Text = sMenu.Text & "..."
    End Sub
#End Region

#Region "ListMenu Handling"

    ''' <summary>
    ''' Also reached from Enter in the menu; the popup kind follows the search flag.
    ''' </summary>
    Private Sub PBfilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBFilter.Click
        selMenuItem = 0 'Setting exact location for PBSelection
        placeSelection()
        If search Then
            showSearchFilterPopup("search")
        Else
            showSearchFilterPopup("filter")
        End If

    End Sub

    ''' <summary>
    ''' Toggles the favorite state of the selected panel, or the cursor panel if none is selected. A
    ''' selected panel is drawn highlighted, so it gets the highlighted icon; otherwise the idle
    ''' icon.
    ''' </summary>
    Private Sub PBAddFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBAddFav.Click
        selMenuItem = 1 'Setting exact location for PBSelection
        placeSelection()


        Dim index As Integer
        Dim newImage As Image

        'Get index
        If selectedIndex > 0 Then
            index = selectedIndex
            newImage = Norraria.ilIconsRect.Images(4)
        Else
            index = chanIndex
            newImage = Norraria.ilIconsRect.Images(5)
        End If

        ' The channel ID comes from the hidden label, as in checkFav.
        Dim pickPanel As Panel = resPanels(index)
        Dim chanID As String = ""

        For Each ctrl As Control In pickPanel.Controls
            Dim ctrlName As String = ctrl.Name
            Select Case ctrlName
                Case "ResChanIDLbl" & index
                    chanID = ctrl.Text
                    Exit For
            End Select
        Next
        If Not isFavorite(chanID) = True Then
            ' After adding, the panel's favorite icon is shown at once without redrawing the page.
            addToFavorites(chanID, 2)
            For Each ctrl As Control In pickPanel.Controls
                Dim ctrlName As String = ctrl.Name
                Select Case ctrlName
                    Case "ResFav" & index
                        Dim favImage As PictureBox = ctrl
                        favImage.Image = newImage
                        ctrl.Visible = True
                        Exit For
                End Select
            Next
        Else
            removeFromFavorites(chanID, 2)
            ' Removal also clears the panel's highlight colours.
            highlightresult(pickPanel, 3)
            'Hide element.
            For Each ctrl As Control In pickPanel.Controls
                Dim ctrlName As String = ctrl.Name
                Select Case ctrlName
                    Case "ResFav" & index
                        ctrl.Visible = False
                        Exit For
                End Select
            Next

            ' In the Favorites view a removed channel must drop out, so the list is rebuilt and
            ' the cursor returns to the first panel of the first page.
            If m_strLastCatLabel = "Favorites" Then
                m_aChannels = copyCol(m_aFavList)
                ResTitle.Text = "FILTER ON: Favorites (" & m_aChannels.Count & ")"
                currPage = 1
                chanIndex = 1
                selectedIndex = 0
                ' filterChannels re-applies the language and country filters to the favorites and
                ' rewrites the title and page count before the redraw.
                filterChannels()
                setPanelData()
            End If

        End If
        checkFav()
    End Sub

    ''' <summary>
    ''' Opens the info form for the selected panel, or the cursor panel if none is selected, looking
    ''' the channel up by the ID in its hidden label.
    ''' </summary>
    Private Sub PBChanInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBChanInfo.Click

        selMenuItem = 2 'Setting exact location for PBSelection
        placeSelection()

        'Get correct selected channel index.
        Dim index As Integer
        If selectedIndex > 0 Then
            index = selectedIndex
        Else
            index = chanIndex
        End If

        If m_aChannels.Count > 0 Then
            Dim pickPanel As Panel = resPanels(index)
            Dim chanID As String = ""
            ' Uses the same last-character rule as panelPressed.
            Dim i As Integer = CInt(pickPanel.Name.Substring(pickPanel.Name.Length - 1, 1))

            For Each ctrl As Control In pickPanel.Controls
                Dim ctrlName As String = ctrl.Name
                Select Case ctrlName
                    Case "ResChanIDLbl" & i
                        chanID = ctrl.Text
                        Exit For
                End Select
            Next

            Dim idx As Integer = GetChannelIndex(chanID, m_aChannels)

            ' A non-zero index converts to True, so a lookup result of 0 opens nothing.
            If idx Then
                Dim info() As String = New String(CHANLIST_FIELDS) {}
                info = m_aChannels(idx)
                Dim ci As New ChanInfo
                ci.Channel = info
                ci.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' unSelect hides the bar and clears the title colour, the page turns, and the second
    ''' placeSelection puts the bar back when still in menu mode.
    ''' </summary>
    Private Sub PBPrevPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBPrevPage.Click
        selMenuItem = 3
        placeSelection()
        unSelect()
        highlightSelection(0)

        prevpage()
        placeSelection()
    End Sub

    ''' <summary>
    ''' Same sequence as PBPrevPage_Click, moving forward.
    ''' </summary>
    Private Sub PBNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBNextPage.Click
        selMenuItem = 4
        placeSelection()
        unSelect()
        highlightSelection(0)

        nextPage()
        placeSelection()
    End Sub


    ''' <summary>
    ''' Restores the list and indicator captured at load, saves the page and cursor for the next
    ''' visit, then closes.
    ''' </summary>
    Private Sub PBBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PBBack.Click
        selMenuItem = 5 'Setting exact location for PBSelection
        placeSelection()
        m_aChannels = copyCol(prevChanList)
        m_strLastCategoryIndicator = prevCategoryIndicator
        m_nTvListCurrPage = currPage
        m_nTvListChanIndex = chanIndex
        setMiniIcon()
        Me.Dispose()
    End Sub

#Region "Keyboard control"
    Private Sub InputPanel1_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged

    End Sub

    ''' <summary>
    ''' Toggles the soft keyboard by hand.
    ''' </summary>
    Private Sub bKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bKey.Click
        InputPanel1.Enabled = Not InputPanel1.Enabled
    End Sub

#End Region

#End Region

End Class
