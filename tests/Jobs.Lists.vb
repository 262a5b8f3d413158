' Favourites, the working list, the TV list, search, channel info.
Partial Public Class Jobs

    ''' <summary>
    ''' Tunes to the channel, waits until it plays and ticks the message timer, so the favourite
    ''' button acts on that channel and its OSD2 message can be read.
    ''' </summary>
    Private Sub addPlayingToFavorites(ByVal w As Global.Norraria.Norraria, ByVal name As String)
        TuneTo(w, name)
        Assert.IsTrue(Playing(w, name))
        Tick(w.tmrMessage)
        Tap(w.PBAddRemoveFav)
    End Sub

    <Test, Order(11)>
    Public Sub FavouritesAddPageAndPlay()
        Dim w = Started()
        addPlayingToFavorites(w, "Liga Total")
        Assert.AreEqual("Liga Total added to Favorites", w.OSD2.Text)
        ' The server logs every request URL, so the cfav query appears there with Liga Total's id,
        ' 3; the trailing & keeps ids such as 30 from matching.
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("ac=cfav&i=3&")))
        Press(w, Keys.Enter)
        Assert.IsTrue(w.pnlFavs.Visible)
        Assert.AreEqual("1/1", w.ResPagesLbl.Text)
        ' Three favourites fill tiles 0 to 2 of the single page, so tile 3 stays hidden.
        Assert.AreEqual("World Report", w.tbFav0.Text)
        Assert.IsTrue(w.tbFav2.Visible)
        Assert.IsFalse(w.tbFav3.Visible)
        Tap(w.PBBack)

        addPlayingToFavorites(w, "Canal Noticias")
        addPlayingToFavorites(w, "Goal Line")
        ' Five favourites at four tiles a page make two pages; four Rights reach the second page,
        ' which holds only Goal Line.
        Press(w, Keys.Enter)
        Assert.AreEqual("1/2", w.ResPagesLbl.Text)
        For i As Integer = 1 To 4
            Press(w, Keys.Right)
        Next
        Assert.AreEqual("2/2", w.ResPagesLbl.Text)
        Assert.AreEqual("Goal Line", w.tbFav0.Text)
        Assert.IsFalse(w.tbFav1.Visible)

        Press(w, Keys.Left)
        Assert.AreEqual("1/2", w.ResPagesLbl.Text)
        ' Enter plays the selected favourite from the favourites list, and the server counts a pf
        ' action for channel 1, which is Canal Noticias.
        Press(w, Keys.Enter)
        Assert.IsFalse(w.pnlFavs.Visible)
        Assert.AreEqual("FAV", Globals.m_strLastCategoryIndicator)
        Assert.IsTrue(Playing(w, "Canal Noticias"))
        StringAssert.Contains("pf channel 1:", ServerLog())

        ' Two Downs from the tiles reach the button row; after four Lefts, one Right selects the
        ' button that opens the TV list filtered to the five favourites.
        Press(w, Keys.Enter)
        Press(w, Keys.Down)
        Press(w, Keys.Down)
        For i As Integer = 1 To 4
            Press(w, Keys.Left)
        Next
        Press(w, Keys.Right)
        Press(w, Keys.Enter)
        Dim list = Opened(Of Global.Norraria.ChanShow)()
        Assert.AreEqual("FILTER ON: Favorites (5)", list.ResTitle.Text)
        Tap(list.PBBack)

        ' Tapping the button for the playing favourite removes it and sends crfav for id 1 to the
        ' server, leaving four favourites.
        Tick(w.tmrMessage)
        Tap(w.PBAddRemoveFav)
        Assert.AreEqual("Canal Noticias removed from Favorites", w.OSD2.Text)
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("ac=crfav&i=1&")))
        Assert.AreEqual(4, Globals.m_aFavList.Count)
    End Sub

    <Test, Order(12)>
    Public Sub ChooseTheWorkingList()
        Dim w = Started()
        Tap(w.pbMiniIcon)
        Assert.IsTrue(w.pnlListSelection.Visible)
        Tap(w.pbListSelect2)
        Assert.IsFalse(w.pnlListSelection.Visible)
        ' The favourites list becomes the working list, holding the four favourites left by the
        ' previous job.
        Assert.AreEqual("FAV", Globals.m_strLastCategoryIndicator)
        Assert.AreEqual(4, Globals.m_aChannels.Count)

        Tick(w.tmrMessage)
        Tap(w.pbMiniIcon)
        Tap(w.pbListSelect4)
        ' The search list and the filter list are refused while none exists, and the working list
        ' stays FAV.
        Assert.AreEqual("Do a search first", w.OSD2.Text)
        Tick(w.tmrMessage)
        Tap(w.pbMiniIcon)
        Tap(w.pbListSelect3)
        Assert.AreEqual("No filter selected", w.OSD2.Text)
        Assert.AreEqual("FAV", Globals.m_strLastCategoryIndicator)

        Tap(w.pbMiniIcon)
        Tap(w.pbListSelect1)
        Assert.AreEqual("ALL", Globals.m_strLastCategoryIndicator)
        Assert.AreEqual(11, Globals.m_aChannels.Count)
    End Sub

    <Test, Order(13)>
    Public Sub TvListPagesFiltersAndPlays()
        Dim w = Started()
        Tap(w.PBChanList)
        Dim list = Opened(Of Global.Norraria.ChanShow)()
        Assert.AreEqual("All Channels (11)", list.ResTitle.Text)
        ' With a maxRes of 4, 11 channels give 3 pages, and Right from page 3 wraps to (3 Mod 3) +
        ' 1 = 1.
        Dim pages As Integer = CInt(Math.Ceiling(11 / list.maxRes))
        Assert.AreEqual(list.currPage & "/" & pages, list.ResPagesLbl.Text)
        Dim page As Integer = list.currPage
        Press(list, Keys.Right)
        Assert.AreEqual((page Mod pages) + 1 & "/" & pages, list.ResPagesLbl.Text)

        Tap(list.PBFilter)
        Assert.IsTrue(list.pnlSearchFilter.Visible)
        list.cMenuCat.MenuItems.Cast(Of MenuItem)().First(Function(m) m.Text = "Sports").PerformClick()
        Tap(list.bFilterOk)
        ' The Sports filter leaves three channels on one page and sets the category to FILT.
        Assert.AreEqual("FILTER ON: Sports (3)", list.ResTitle.Text)
        Assert.AreEqual("1/1", list.ResPagesLbl.Text)
        Assert.AreEqual("FILT", Globals.m_strLastCategoryIndicator)

        Tap(list.PBBack)
        ' Going back without playing drops the filter and restores all 11 channels as the working
        ' list.
        Assert.IsTrue(list.IsDisposed)
        Assert.AreEqual("ALL", Globals.m_strLastCategoryIndicator)
        Assert.AreEqual(11, Globals.m_aChannels.Count)

        Tap(w.PBChanList)
        list = Opened(Of Global.Norraria.ChanShow)()
        Tap(list.PBFilter)
        list.cMenuCat.MenuItems.Cast(Of MenuItem)().First(Function(m) m.Text = "Sports").PerformClick()
        Tap(list.bFilterOk)
        Press(list, Keys.Down)
        ' Playing from the filtered list, unlike going back, keeps the three Sports channels as
        ' the working list.
        Press(list, Keys.Enter)
        Press(list, Keys.Enter)
        Assert.IsTrue(list.IsDisposed)
        Assert.IsTrue(Playing(w, "Goal Line"))
        Assert.AreEqual(3, Globals.m_aChannels.Count)
    End Sub

    <Test, Order(14)>
    Public Sub SearchFindsChannelsOrSaysNone()
        Dim w = Started()
        Tap(w.PBSearch)
        Dim list = Opened(Of Global.Norraria.ChanShow)()
        Assert.IsTrue(list.pnlSearchSelection.Visible)
        list.tbSearchTerms.Text = "zzz"
        Tap(list.bSearchOK)
        ' A search with no matches is reported on the list window; football matches two channels
        ' and sets the category to SEARCH.
        Assert.AreEqual("No channels found matching 'zzz'", list.Label3.Text)
        list.tbSearchTerms.Text = "football"
        Tap(list.bSearchOK)
        Assert.AreEqual("SEARCH |  football (2)", list.ResTitle.Text)
        Assert.IsFalse(list.pnlSearchFilter.Visible)
        Assert.AreEqual("SEARCH", Globals.m_strLastCategoryIndicator)
        Tap(list.PBBack)
    End Sub

    <Test, Order(16)>
    Public Sub ChannelInfoCommentsAndNavigation()
        Dim w = Started()
        ' Channel info opens on the playing channel, Goal Line, which TvListPagesFiltersAndPlays
        ' left playing; its meta line joins four fields with " | ".
        Tap(w.PBChanInfo)
        Dim info = Opened(Of Global.Norraria.ChanInfo)()
        Assert.AreEqual("Goal Line", info.lChanName.Text)
        Assert.AreEqual("Sports | sports | football | UK", info.lChanMetaData.Text)
        Assert.AreEqual("Premier football talk", info.tbChanInfo.Text)
        Assert.AreEqual("http://www.goalline.example", info.llWeb.Text)

        Tap(info.PBComment)
        Assert.IsTrue(info.pnlWriteComment.Visible)
        Tap(info.bSend)
        Assert.AreEqual("No comment written, please type your comment", info.tbErrorMessage.Text)
        Tap(info.bErrorOK)
        info.tbComment.Text = "Great show"
        Tap(info.bSend)
        Assert.IsFalse(info.pnlWriteComment.Visible)
        Assert.IsFalse(info.pnlError.Visible)
        ' The logged query holds the comment text and Goal Line's id, 4.
        Assert.IsTrue(WaitFor(Function() ServerLog().Contains("ac=ppos&t=Great show&cid=4&")))
        Tap(info.PBComment)
        ' Sent as they are, &, =, + and # would split the server's query parse or end the URL, so
        ' the comment comes back whole only when the program escapes them; commentsPage then
        ' HTML-encodes & as &amp;.
        info.tbComment.Text = "Tom & Jerry = 1+1 #2"
        Tap(info.bSend)
        Using page As New Net.WebClient()
            StringAssert.Contains("Tom &amp; Jerry = 1+1 #2", page.DownloadString("http://comments.example/do.php?ac=cmt&cid=4"))
        End Using

        Dim small As Integer = info.pnlShowComments.Height
        ' Up and Enter enlarge the comments panel, and a second Enter shrinks it.
        Press(info, Keys.Up)
        Press(info, Keys.Enter)
        Dim large As Integer = info.pnlShowComments.Height
        Assert.Greater(large, small)
        Press(info, Keys.Enter)
        Assert.Less(info.pnlShowComments.Height, large)

        Press(info, Keys.Right)
        Assert.AreEqual("Court Side", info.lChanName.Text)
        Tap(info.llWeb)
        Assert.AreEqual("www.courtside.example", info.tbUserComment.Text)
        Press(info, Keys.Left)
        Press(info, Keys.Left)
        Assert.AreEqual("Liga Total", info.lChanName.Text)
        ' Liga Total is a favourite here, so PBAddFav removes it, and id 3 is no longer found.
        Tap(info.PBAddFav)
        Assert.IsFalse(Globals.isFavorite("3"))
        Tap(info.PBPlay)
        Assert.IsTrue(info.IsDisposed)
        Assert.IsTrue(Playing(w, "Liga Total"))
    End Sub
End Class
