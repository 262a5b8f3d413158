' The rules and error paths that the jobs rest on, run on the program's window after the jobs.
Partial Public Class Jobs

    ''' <summary>
    ''' Runs after every job, whose Order values stay below 30, so it works on the window and lists
    ''' those jobs leave behind; that is why it takes Main instead of calling Started.
    ''' </summary>
    <Test, Order(30)>
    Public Sub SignUpChecksItsFieldsInOrder()
        Dim w = Main
        ' expect taps Register, checks that the error box begins with the given message and closes
        ' it with OK, so every attempt starts with no error shown.
        Dim expect = Sub(message As String)
                         Tap(w.bRRegister)
                         StringAssert.StartsWith(message, w.tbErrorMessage.Text)
                         Tap(w.bErrorOK)
                     End Sub
        ' Each step fixes the field the last message named and breaks the next one, so the
        ' messages must come in this order: user name, password, confirmation, mail, country,
        ' birth date, gender, terms.
        w.tbRUser.Text = ""
        expect("Username is missing.")
        w.tbRUser.Text = "someone"
        w.tbRPass.Text = ""
        expect("Password is missing.")
        w.tbRPass.Text = "abc"
        w.tbRPassConfirm.Text = "abd"
        expect("Passwords do not match.")
        w.tbRPassConfirm.Text = "abc"
        w.tbRMail.Text = "someone"
        expect("E-mail address does not seem to be valid.")
        w.tbRMail.Text = "someone@mobiletv.example"
        w.cbCountry.SelectedIndex = -1
        expect("Please select your country.")
        w.cbCountry.SelectedItem = "Spain"
        ' Only the year changes before the next step, so 1880 is what makes 1 January 1880 a
        ' refused birth date while 1990 passes.
        w.tbRDOBYear.Text = "1880"
        w.tbRDOBMonth.Text = "1"
        w.tbRDOBDay.Text = "1"
        expect("Please check your birth date.")
        w.tbRDOBYear.Text = "1990"
        w.RadioButtonSex1.Checked = False
        w.RadioButtonSex2.Checked = False
        expect("Please select your gender.")
        w.RadioButtonSex1.Checked = True
        w.cbTerms.Checked = False
        expect("You must accept Terms of Use.")
        w.cbTerms.Checked = True
        ' With every field valid, Register asks for confirmation showing the mail, and it stays
        ' disabled until No answers it.
        Tap(w.bRRegister)
        StringAssert.Contains("e-mail: someone@mobiletv.example", w.tbRConfirm.Text)
        Assert.IsFalse(w.bRRegister.Enabled)
        Tap(w.bRConfirmNo)
        Assert.IsTrue(w.bRRegister.Enabled)

        ' An e-mail that another user has is refused by the server.
        w.tbRMail.Text = "maria@mobiletv.example"
        ' Yes sends the sign-up; the server's reg action refuses a mail that findUser already
        ' matches, and the window turns that refusal into its own message.
        Tap(w.bRRegister)
        Tap(w.bRConfirmYes)
        StringAssert.StartsWith("This e-mail is already in our database", w.tbErrorMessage.Text)
        Assert.AreEqual("", w.tbRMail.Text)
        Tap(w.bErrorOK)
        Tap(w.bRCancel)

        ' Only digits reach the birth date boxes.
        w.tbRDOBYear.Text = "19a"
        ' Setting 19a over 1990 leaves 1990: the whole new text is refused, rather than only its
        ' letter being dropped.
        Assert.AreEqual("1990", w.tbRDOBYear.Text)
    End Sub

    <Test, Order(31)>
    Public Sub ServerRefusalsReachTheUser()
        Dim w = Main
        ' A mail that no user has makes the server answer NO|Mail Does Not Exist, which the window
        ' words in its own sentence with the mail quoted.
        w.tbMailLostPass.Text = "nobody@mobiletv.example"
        Tap(w.bLostPass)
        Assert.AreEqual("Mail 'nobody@mobiletv.example' does not correspond to any user in theNorraria", w.lLostPassText.Text)

        ' The server cannot write its mail.
        Dim outbox As String = Environment.GetEnvironmentVariable("NORRARIA_OUTBOX")
        ' With a directory at the outbox path, File.AppendAllText in the server throws, so its
        ' mail function returns False and the server answers NO|Error Sending Mail; Finally puts
        ' the file back for the later reads of Outbox.
        IO.File.Move(outbox, outbox & ".kept")
        IO.Directory.CreateDirectory(outbox)
        Try
            w.tbMailLostPass.Text = "demo.viewer@mobiletv.example"
            Tap(w.bLostPass)
            Assert.AreEqual("Error sending mail", w.lLostPassText.Text)
        Finally
            IO.Directory.Delete(outbox)
            IO.File.Move(outbox & ".kept", outbox)
        End Try

        ' serverRequest is called directly with the connection state set by hand; OFFLINE and
        ' SERVERDOWN each give -1 with their own message, and the saved state is restored
        ' afterwards.
        Dim state As Integer = Globals.m_nConnState
        Globals.m_nConnState = Globals.connStates.OFFLINE
        Assert.AreEqual(-1, Globals.serverRequest(Globals.reqType.LOGIN, "u=demo&p=x"))
        Assert.AreEqual("Insufficient broadband connection available", Globals.m_strResponseError)
        Globals.m_nConnState = Globals.connStates.SERVERDOWN
        Assert.AreEqual(-1, Globals.serverRequest(Globals.reqType.LOGIN, "u=demo&p=x"))
        Assert.AreEqual("Server may be down, our engineers are repairing this", Globals.m_strResponseError)
        Globals.m_nConnState = state
    End Sub

    <Test, Order(32)>
    Public Sub FavouriteTilesMoveOnATwoByTwoGrid()
        Dim w = Main
        Assert.IsTrue(WaitFor(Function() w.CurrentAxWMP.playState = WMPLib.WMPPlayState.wmppsPlaying))
        ' Three favourites remain: the four that FavouritesAddPageAndPlay leaves, less Liga Total,
        ' which ChannelInfoCommentsAndNavigation removes.
        Assert.AreEqual(3, Globals.m_aFavList.Count)
        Press(w, Keys.Enter)
        Assert.AreEqual(0, Field(w, "selFavIndex"))
        ' The tiles sit as 0 1 over 2 3, so Down from 0 reaches 2, and Right from 2 stays because
        ' tile 3 is empty.
        Press(w, Keys.Down)
        Assert.AreEqual(2, Field(w, "selFavIndex"))
        Press(w, Keys.Right)
        Assert.AreEqual(2, Field(w, "selFavIndex"), "no tile 3 with three favourites")
        Press(w, Keys.Up)
        Press(w, Keys.Right)
        Assert.AreEqual(1, Field(w, "selFavIndex"))
        Press(w, Keys.Down)
        Assert.AreEqual(1, Field(w, "selFavState"), "below tile 1 there is only the button row")
        Assert.IsTrue(w.PBSelectionFav.Visible)
        ' Two Rights move along the button row; Up then returns to the tiles in the right column,
        ' which is tile 1.
        Press(w, Keys.Right)
        Press(w, Keys.Right)
        Press(w, Keys.Up)
        Assert.AreEqual(0, Field(w, "selFavState"))
        Assert.AreEqual(1, Field(w, "selFavIndex"), "from the right of the row back to the right column")
        Tap(w.PBBack)
        Assert.IsFalse(w.pnlFavs.Visible)
    End Sub

    <Test, Order(33)>
    Public Sub WithNoFavouritesEnterSaysSo()
        Dim w = Main
        ' The names are copied with ToList first, because each tap removes the playing channel
        ' from m_aFavList, the list the loop would otherwise be walking.
        For Each name As String In Globals.m_aFavList.Cast(Of String()).Select(Function(c) c(1)).ToList()
            TuneTo(w, name)
            Assert.IsTrue(Playing(w, name))
            Tap(w.PBAddRemoveFav)
        Next
        Assert.AreEqual(0, Globals.m_aFavList.Count)
        ' The message timer is ticked before Enter, as it is before every action whose OSD2 text
        ' is read.
        Tick(w.tmrMessage)
        Press(w, Keys.Enter)
        Assert.AreEqual("No Favorites added yet", w.OSD2.Text)
        Assert.IsFalse(w.pnlFavs.Visible)
        Tap(w.PBShowFavs)
        Assert.IsTrue(w.lblNoFavs.Visible)
        Tap(w.PBBack)
    End Sub

    <Test, Order(34)>
    Public Sub TvListPagesWrapAndTheLastPageHoldsTheRest()
        Dim w = Main
        ' The all-channels list is chosen first, so the TV list holds 11 channels; with a maxRes
        ' of 4 that makes 3 pages, the last holding 11 - 2 * 4 = 3.
        Tap(w.pbMiniIcon)
        Tap(w.pbListSelect1)
        Tap(w.PBChanList)
        Dim list = Opened(Of Global.Norraria.ChanShow)()
        Dim pages As Integer = list.maxPages
        Assert.AreEqual(CInt(Math.Ceiling(11 / list.maxRes)), pages)
        ' Right wraps from the last page to the first, so this loop ends on page 1 from any start.
        While list.currPage <> 1
            Press(list, Keys.Right)
        End While
        For i As Integer = 1 To list.maxRes
            Press(list, Keys.Down)
        Next
        ' The Downs and the Up leave a row low on page 1 selected; Left wraps to the shorter last
        ' page, where the selection is limited to its rest rows.
        Press(list, Keys.Up)
        Dim index As Integer = list.chanIndex
        Press(list, Keys.Left)
        Assert.AreEqual(pages & "/" & pages, list.ResPagesLbl.Text)
        Dim rest As Integer = 11 - (pages - 1) * list.maxRes
        Assert.AreEqual(Math.Min(index, rest), list.chanIndex)
        Assert.AreEqual(rest, list.resPanels.Cast(Of Panel)().Count(Function(p) p.Visible))
        Press(list, Keys.Right)
        Assert.AreEqual("1/" & pages, list.ResPagesLbl.Text)
        Tap(list.PBBack)
    End Sub

    <Test, Order(35)>
    Public Sub TheFavouritesListFollowsItsRemovals()
        Dim w = Main
        Tap(w.PBChanList)
        Dim list = Opened(Of Global.Norraria.ChanShow)()
        While list.currPage <> 1
            Press(list, Keys.Right)
        End While
        For i As Integer = 1 To list.maxRes
            Press(list, Keys.Up)
        Next
        ' Every row of page 1 is added, then the first selection on page 2, which gives maxRes + 1
        ' favourites.
        For i As Integer = 1 To list.maxRes
            Tap(list.PBAddFav)
            If i < list.maxRes Then Press(list, Keys.Down)
        Next
        Press(list, Keys.Right)
        Tap(list.PBAddFav)
        Tap(list.PBBack)
        Dim favourites As Integer = list.maxRes + 1
        Assert.AreEqual(favourites, Globals.m_aFavList.Count)

        Tap(w.PBShowFavs)
        Tap(w.PBManage)
        list = Opened(Of Global.Norraria.ChanShow)()
        Assert.AreEqual("FILTER ON: Favorites (" & favourites & ")", list.ResTitle.Text)
        ' With maxRes + 1 favourites the filtered list has two pages, the second holding one;
        ' removing that favourite leaves a single page.
        Do
            Press(list, Keys.Right)
        Loop Until list.currPage = 2
        Tap(list.PBAddFav)
        Assert.AreEqual("1/1", list.ResPagesLbl.Text, "the second page went with its only favourite")
        Assert.IsTrue(list.resPanels(1).Visible)

        Tap(list.PBAddFav)
        Dim last As Integer = Globals.m_aFavList.Count
        ' Down once per favourite passes the last one, and the selection moves on to the menu,
        ' leaving chanIndex equal to the count.
        For i As Integer = 1 To last
            Press(list, Keys.Down)
        Next
        Assert.AreEqual(last, list.chanIndex, "Down on the last favourite goes to the menu")
        Assert.IsTrue(list.PBSelection.Visible)

        Press(list, Keys.Up)
        ' Up returns to the last favourite; each tap removes the selected one until none are left,
        ' and an empty list shows -/- as its page label.
        For i As Integer = 1 To last
            Tap(list.PBAddFav)
        Next
        Assert.AreEqual(0, Globals.m_aFavList.Count)
        Tap(list.PBPrevPage)
        Assert.AreEqual("-/-", list.ResPagesLbl.Text)
        Tap(list.PBBack)
    End Sub
End Class
