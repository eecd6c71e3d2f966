Imports System.Drawing.Drawing2D

Public Class Table


    'Draw the background round the screen with a linear gradient colour fill
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        'fill the background with A simple Linear blend
        ' The gradient runs across the form's width, tilted by the 23 pixel drop, and fills the
        ' whole client area.
        Dim lgb As New LinearGradientBrush(New System.Drawing.Point(0, 0), New System.Drawing.Point(Me.Width, 23), Color.DarkGreen, Color.MediumSpringGreen)

        e.Graphics.FillRectangle(lgb, Me.ClientRectangle)
        lgb.Dispose()

    End Sub

    Private Sub Table_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case MessageBox.Show(My.Settings.PlayerName + " are you sure you want to leave the game?", "Minnesota Whist", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes

                End

            Case Windows.Forms.DialogResult.No
                ' Cancelling the close keeps the form and the game open.
                e.Cancel = True
        End Select
    End Sub

    Public Sub SortDeck()

        Dim CardLeft As Short
        Dim CardTop As Short
        CardTop = 270
        CardLeft = 370

        ' All deck cards are hidden before any of them move, so the restack is not seen card by
        ' card.
        For i = 1 To 52
            If Cards(i).Position = Players.TheDeck Then
                TheCards(i).Visible = False
            End If
        Next

        For i = 1 To 52
            If Cards(i).Position = Players.TheDeck Then
                ''change all the images to show their back
                TheCards(i).Image = My.Resources.CardBack

                TheCards(i).Width = 72
                TheCards(i).Height = 96

                ' Update forces a repaint now rather than when the message loop next runs.
                TheCards(i).Update()

                'place the cards back in the normal deck position offsetting each card a little
                'to make them look more realistic

                TheCards(i).Location = New Point(CardLeft, CardTop)
                ' Later indices go on top, so the pile grows toward the bottom right.
                TheCards(i).BringToFront()
                ' CardLeft is a Short, so 370 + 0.75 = 370.75 is rounded back to 371; each card in
                ' the pile ends up one whole pixel right of and below the one before.
                CardLeft = CardLeft + 0.75
                CardTop = CardTop + 0.75
                TheCards(i).Visible = True
            End If
        Next

        'Always put the delay back to normal
        DelayMS = 150
    End Sub

    Private Sub Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Check the register settings to see if the programme has been registered
        If My.Settings.Registered = False Then
            ' The dialog is modal; once it closes, loading carries on whatever the result.
            Register.ShowDialog()
        End If

        LblSname.Text = My.Settings.PlayerName
        lblWname.Text = My.Settings.WestName
        LblEName.Text = My.Settings.EastName
        LbNName.Text = My.Settings.PartnerName

        GetThePicCard()
        NameCards()
        ' SortPlacePack creates the 52 picture boxes in TheCards and puts every card in the deck.
        ' SortDeck below relies on both, so this call must come first.
        SortPlacePack()

        'Shuffles all the cards
        PlayShuffle()
        SortDeck()

        'Clear the Playing area
        StatusArea.Clear()

        'Randomize generator
        Randomize()
        'Choose a dealer
        Dealer = CType(CInt(Int(Rnd() * 4)), Players)

        'Allow to set it a slow speed
        DelayMS = My.Settings.Speed

        LblInfo.Text = My.Settings.PlayerName + " welcome to another session of Minnesota Whist. Just press F2 for new game or use the Menu."


    End Sub

    Private Sub ViewCardsPlayedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCardsPlayedToolStripMenuItem.Click

        ''Bring the playing area to the front for viewing
        StatusArea.Visible = True
        StatusArea.BringToFront()

    End Sub

    Private Sub RemoveViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ''Hide the playing area
        StatusArea.Visible = False
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        AboutBox1.Visible = True
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Help1.ShowDialog()
    End Sub

    ''' <summary>
    ''' WhiteSpace is the number of line breaks added after the text. Zero or less adds none.
    ''' </summary>
    Public Sub UpdateStatus(ByVal s As String, Optional ByVal WhiteSpace As Integer = 1)
        StatusArea.AppendText(s)
        If WhiteSpace > 0 Then
            For i As Integer = 1 To WhiteSpace
                StatusArea.AppendText(vbCrLf)
            Next
        End If

        ' Repaint at once so the log stays current while play continues in the same call.
        StatusArea.Update()
    End Sub

    ''' <summary>
    ''' Manage the card click, its just being clicked, it may not be south in which case just ignore it
    ''' and return
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub card_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicks outside the player's turn do nothing.
        If Not PlayersTurn Then
            Exit Sub
        End If

        ''This card has been clicked, lets see what to do with it
        Dim nI As Integer = CInt(sender.Tag)

        ''Confirm that this is indeed the players card
        If Cards(nI).Position <> Players.South Then
            Exit Sub
        End If

        If PlayerIsBidding Then

            ''Raise up the card so the players knows its his bid
            TheCards(nI).Top = TheCards(nI).Top - 60

            ''Player wants to score points playing to win, everything has to go
            ''through his suit.
            If Cards(nI).TheSuit = Suits.Spades Or Cards(nI).TheSuit = Suits.Clubs Then
                ' East leads the first trick as the seat to the right of South, the bid winner.
                PlayerLeading = Players.East
                MessageBox.Show(My.Settings.PlayerName + " has bid to play high and " + My.Settings.EastName + " will now lead a card for first trick as player to right of Bid Winner.", "Playing High", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SortHandE()
                SortHandW()
                SortHandN()
                SortHandS()
                ActionCompleted = True
                PlayerIsBidding = False
                PlayingToWin = True
                LblLowHigh.Text = "Playing to Win"
                LblSname.Text = My.Settings.PlayerName + "Bid High"
                PlayTrick(Players.East, True)
            Else
                ''Player has just made his bid no need to raise up cards
                ActionCompleted = True
                PlayerIsBidding = False
                PlayingToWin = False

            End If

        ElseIf PlayerLeading = Players.South Then

            ' The slot number depends on who led, in seat order West, North, East, South. If South
            ' leads, South plays card 1. If East leads, South plays 2nd, after North South plays
            ' 3rd, and after West South plays 4th.
            FirstCard = nI
            TheCards(FirstCard).Visible = False

            SortHandS()
            PlayEm(Players.South, 1)

            ''Lets indicate that we have completed our bit
            ActionCompleted = True

        Else


            ''Is this player leading on the first card of the game or hand
            If PlayerLeading = Players.West Then
                ''Make sure that player has the suit
                If CheckHasSuit(Players.South, Cards(FirstCard).TheSuit) Then
                    ''Make sure it is the right suit
                    If Cards(nI).TheSuit <> Cards(FirstCard).TheSuit Then
                        LblInfo.Text = My.Settings.PlayerName + " sorry, you must follow suit. Please try again."
                        ' Leaving here leaves ActionCompleted unset, so play waits for another
                        ' click.
                        Exit Sub
                    End If
                End If

                FourthCard = nI
                TheCards(FourthCard).Visible = False
                ''Resort the players cards
                SortHandS()

                LblInfo.Text = ""
                PlayEm(Players.South, 4)

                ActionCompleted = True

            ElseIf PlayerLeading = Players.North Then

                ''Make sure that player has the suit
                If CheckHasSuit(Players.South, Cards(FirstCard).TheSuit) Then
                    ''Make sure it is the right suit
                    If Cards(nI).TheSuit <> Cards(FirstCard).TheSuit Then
                        LblInfo.Text = My.Settings.PlayerName + " sorry, you must follow suit. Please try again."
                        Exit Sub
                    End If
                End If

                ThirdCard = nI
                TheCards(ThirdCard).Visible = False
                ''Resort the players cards
                SortHandS()

                LblInfo.Text = ""

                PlayEm(Players.South, 3)

                ActionCompleted = True


            Else
                ''Make sure that player has the suit
                If CheckHasSuit(Players.South, Cards(FirstCard).TheSuit) Then
                    ''Make sure it is the right suit
                    If Cards(nI).TheSuit <> Cards(FirstCard).TheSuit Then
                        LblInfo.Text = My.Settings.PlayerName + " sorry, you must follow suit. Please try again."
                        Exit Sub
                    End If
                End If

                SecondCard = nI
                TheCards(SecondCard).Visible = False
                ''Resort the players cards
                SortHandS()

                LblInfo.Text = ""
                PlayEm(Players.South, 2)

                ActionCompleted = True

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sort the initial pack out on the screen so that they pack is under the player and scattered out ready
    ''' for dealing hands.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SortPlacePack()

        Dim CardLeft As Short
        Dim CardTop As Short
        CardTop = 270
        CardLeft = 370

        For i = 1 To 52

            ' Each call creates 52 new picture boxes parented to the form.
            Card = New PictureBox()

            ''All the cards start in the pack on the table
            Cards(i).Position = Players.TheDeck

            'place the cards in the normal deck position offsetting each card a little
            'to make them look more realistic
            Card.Location = New Point(CardLeft, CardTop)
            ' The same rounding applies here: 370 - 0.75 = 369.25 becomes 369, so this pile steps
            ' up and left by one pixel per card.
            CardLeft = CardLeft - 0.75
            CardTop = CardTop - 0.75
            Card.Image = My.Resources.CardBack
            Card.BorderStyle = BorderStyle.None
            Card.Padding = New Padding(2, 2, 2, 2)
            Card.BackColor = Color.Black
            Card.SizeMode = PictureBoxSizeMode.AutoSize
            Card.Size = New Size(71, 96)
            Card.Tag = i

            ' Setting Parent adds the picture box to the form's controls, which makes it visible
            ' on the table.
            Card.Parent = Me
            ' Make sure that the CardClicked subroutine is called when 
            ' the Playing Card is Clicked
            AddHandler Card.Click, AddressOf card_Click
            TheCards(i) = Card
            ' Cards are brought forward in index order, so card 52 ends up on top of the pile.
            TheCards(i).BringToFront()
        Next

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click

        Select Case MessageBox.Show(My.Settings.PlayerName + " are you sure you want to leave the game?", "Minnesota Whist", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes

                End

            Case Windows.Forms.DialogResult.No

                Exit Sub

        End Select
    End Sub

    ''' <summary>
    ''' Print the units won so far to the top done screen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PrintUnits()

        ' TeamPoints(1) is the player's team and TeamPoints(2) the opponents'.
        LblSUnits.Text = " Your Points:  " + CStr(TeamPoints(1))
        LblWUnits.Text = "Their Points: " + CStr(TeamPoints(2))

        LblSname.Text = My.Settings.PlayerName
        LbNName.Text = My.Settings.PartnerName
        LblEName.Text = My.Settings.EastName
        lblWname.Text = My.Settings.WestName

    End Sub

    Private Sub EnterYourNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterYourNameToolStripMenuItem.Click

        ' InputBox returns an empty string on Cancel, and then the stored name is kept.
        Dim TheName As String = InputBox("Please enter your name.")
        If TheName = "" Then Exit Sub

        My.Settings.PlayerName = TheName
        My.Settings.Save()
        ' PrintUnits also rewrites the four name labels, which is how the new name appears on the
        ' table.
        PrintUnits()
    End Sub

    Private Sub EnterWestNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterWestNameToolStripMenuItem.Click
        Dim TheName As String = InputBox("Please enter West's name.")
        If TheName = "" Then Exit Sub

        My.Settings.WestName = TheName
        My.Settings.Save()
        PrintUnits()
    End Sub

    Private Sub EnterNorthNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterNorthNameToolStripMenuItem.Click
        Dim TheName As String = InputBox("Please enter partner's name.")
        If TheName = "" Then Exit Sub

        My.Settings.PartnerName = TheName
        My.Settings.Save()
        PrintUnits()
    End Sub

    Private Sub EnterEastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterEastNameToolStripMenuItem.Click

        Dim TheName As String = InputBox("Please enter East's name.")
        If TheName = "" Then Exit Sub

        My.Settings.EastName = TheName
        My.Settings.Save()

        PrintUnits()

    End Sub

    Public Sub SetPlayerCursorToHand(ByVal SetHand As Boolean)
        If PlayersTurn Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Generate a random number between two number
    ''' </summary>
    ''' <param name="MaxNumber">The maximum number to use</param>
    ''' <param name="MinNumber">The minimum value to return, default 1</param>
    ''' <returns>A random number</returns>
    Private Function RandomNumber(ByVal MaxNumber As Integer, Optional ByVal MinNumber As Integer = 1) As Integer
        ' The seed is the current millisecond, so calls within the same millisecond return the
        ' same number.
        Dim rndNum As New Random(Date.Now.Millisecond)
        Dim itemp As Integer
        ' Reversed bounds are swapped rather than rejected.
        If MinNumber > MaxNumber Then
            itemp = MinNumber
            MinNumber = MaxNumber
            MaxNumber = itemp
        End If
        ' Random.Next excludes the upper bound, so RandomNumber(52) returns 1 to 51.
        Return rndNum.Next(MinNumber, MaxNumber)
    End Function

    ''' <summary>
    ''' Pick a single card from all the cards on the table and make sure it has not already been selected.
    ''' </summary>
    ''' <returns>Single card selected.</returns>
    ''' <remarks></remarks>
    Private Function GetSingleCard() As Short
        Dim SingleCard As Short
        Dim RandomCard As Integer
        Dim rndChecked As Boolean = False

        ' The loop repeats until it hits a card still in the deck. Call it only while at least one
        ' card has Position TheDeck, or it never ends.
        Do Until rndChecked = True
            RandomNumber(52)
            'get single card as a random number 
            RandomCard = CInt(Rnd() * 52)
            If RandomCard <> 0 Then
                If Cards(RandomCard).Position = Players.TheDeck Then
                    'use the card value rather than the name
                    SingleCard = RandomCard
                    rndChecked = True
                End If
            End If
        Loop

        Return SingleCard

    End Function

    ''' <summary>
    ''' Arrange the deck north cards
    ''' sort the hand first before they are displayed onscreen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SortHandN()
        ''where to start drawing hand on screen
        Dim CardLeft As Short
        ' North's hand is laid left to right 20 pixels apart at y = 43. Thirteen cards span x =
        ' 133 to 133 + 12 × 20 = 373.
        CardLeft = 133
        For i = 1 To 52
            If Cards(i).Position = Players.North Then
                TheCards(i).Image = My.Resources.CardBackN
                TheCards(i).Location = New Point(CardLeft, 43)
                TheCards(i).Visible = True
                TheCards(i).BringToFront()
                CardLeft = CardLeft + 20
            End If
        Next i
        'graphic related delay
        DelayMS = 125
    End Sub

    ''' <summary>
    ''' Arrange the deck East Cards
    ''' sort the hand first before they are displayed onscreen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SortHandE()
        ''where to start drawing hand on screen
        Dim CardLeft As Short
        ' Here CardLeft is the top coordinate. East's cards stack downward 20 pixels apart at x =
        ' 473, from y = 138 to 378.
        CardLeft = 138
        For i = 1 To 52
            If Cards(i).Position = Players.East Then
                TheCards(i).Location = New Point(473, CardLeft)
                TheCards(i).Image = My.Resources.CardBackEast
                TheCards(i).Visible = True
                TheCards(i).BringToFront()
                CardLeft = CardLeft + 20
            End If
        Next i
        'graphic related delay
        DelayMS = 125
    End Sub

    ''' <summary>
    ''' Arrange the deck West cards
    ''' sort the hand first before they are displayed onscreen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SortHandW()
        ''where to start drawing hand on screen
        Dim CardLeft As Short
        CardLeft = 138
        For i = 1 To 52
            If Cards(i).Position = Players.West Then
                ' West's cards stack down the left edge at x = 10, with the same vertical spacing
                ' as East.
                TheCards(i).Location = New Point(10, CardLeft)
                TheCards(i).Image = My.Resources.CardBackWest
                TheCards(i).Visible = True
                TheCards(i).BringToFront()
                CardLeft = CardLeft + 20
            End If
        Next i
        'graphic related delay
        DelayMS = 125
    End Sub

    ''' <summary>
    ''' Arrange the deck South Cards
    ''' sort the hand first before they are displayed onscreen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SortHandS()

        ''where to start drawing hand on screen

        Dim CardLeft As Short
        ' South's cards show their faces, so they are spaced 35 pixels apart: 85 to 85 + 12 × 35 =
        ' 505.
        CardLeft = 85

        For i = 1 To 52
            If Cards(i).Position = Players.South Then
                TheCards(i).Location = New Point(CardLeft, 537)
                ' Only South's hand shows face images. The other hands use back images.
                TheCards(i).Image = Cards(i).CardImage
                TheCards(i).Visible = True
                TheCards(i).BringToFront()
                CardLeft = CardLeft + 35

            End If
        Next i
        'graphic related delay
        DelayMS = 125
    End Sub

    ''' <summary>
    ''' Each dealt card is drawn at random from the deck, moved through two points on the table,
    ''' then added to South's hand.
    ''' </summary>
    Private Sub MoveCardSouth()
        DelayMS = 15
        Dim ShuffledCard As Short
        ShuffledCard = GetSingleCard()
        ' The card leaves the deck before the next draw, so GetSingleCard cannot pick it again. It
        ' also joins South before SortHandS runs, so the re-laid hand includes it.
        Cards(ShuffledCard).Position = Players.South
        'Put back of card on top of pile and then move it 
        TheCards(ShuffledCard).Image = My.Resources.CardBack
        TheCards(ShuffledCard).Location = New Point(269, 254)
        TheCards(ShuffledCard).BringToFront()
        TheCards(ShuffledCard).Visible = True
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(233, 397)
        TheCards(ShuffledCard).BringToFront()
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(174, 460)
        TheCards(ShuffledCard).BringToFront()
        CardSndSlow()
        'change image to original reverse image and arrange cards
        SortHandS()
        ' SortHandS has just set DelayMS to 125, so by now it no longer holds the 15 set at the
        ' start.
        PauseIt()
        ' DelayMS goes back to the saved speed after each dealt card.
        DelayMS = My.Settings.Speed
    End Sub

    Private Sub MoveCardEast()
        DelayMS = 15
        Dim ShuffledCard As Short
        ShuffledCard = GetSingleCard()
        Cards(ShuffledCard).Position = Players.East
        'Put back of card on top of pile and then move it 
        TheCards(ShuffledCard).Image = My.Resources.CardBackEast
        TheCards(ShuffledCard).Location = New Point(269, 254)
        TheCards(ShuffledCard).BringToFront()
        TheCards(ShuffledCard).Visible = True
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(346, 217)
        TheCards(ShuffledCard).BringToFront()
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(399, 185)
        TheCards(ShuffledCard).BringToFront()
        CardSndSlow()
        'change image to original reverse image and arrange cards
        SortHandE()
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    Private Sub MoveCardNorth()
        DelayMS = 15
        Dim ShuffledCard As Short
        ShuffledCard = GetSingleCard()
        Cards(ShuffledCard).Position = Players.North
        'Put back of card on top of pile and then move it 
        TheCards(ShuffledCard).Image = My.Resources.CardBackN
        TheCards(ShuffledCard).Location = New Point(269, 254)
        TheCards(ShuffledCard).BringToFront()
        TheCards(ShuffledCard).Visible = True
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(233, 143)
        TheCards(ShuffledCard).BringToFront()
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(191, 62)
        TheCards(ShuffledCard).BringToFront()
        CardSndSlow()
        'change image to original reverse image and arrange cards
        SortHandN()
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    Private Sub MoveCardWest()
        DelayMS = 15
        Dim ShuffledCard As Short
        ShuffledCard = GetSingleCard()
        Cards(ShuffledCard).Position = Players.West
        'Put back of card on top of pile and then move it 
        TheCards(ShuffledCard).Image = My.Resources.CardBackWest
        TheCards(ShuffledCard).Location = New Point(269, 254)
        TheCards(ShuffledCard).BringToFront()
        TheCards(ShuffledCard).Visible = True
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(191, 219)
        TheCards(ShuffledCard).BringToFront()
        PauseIt()
        TheCards(ShuffledCard).Location = New Point(75, 169)
        TheCards(ShuffledCard).BringToFront()
        CardSndSlow()
        'change image to original reverse image and arrange cards
        SortHandW()
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Cards are dealt one at a time from the deck to each seat, with animation, before bidding
    ''' starts.
    ''' </summary>
    Public Sub DealTheCards()

        'Deal the cards out

        Select Case Dealer
            Case Players.South
                'Sort the cards and give them to the correct player
                For i As Byte = 1 To 13
                    MoveCardWest()
                    MoveCardNorth()
                    MoveCardEast()
                    MoveCardSouth()
                Next
            Case Players.West
                'Sort the cards and give them to the correct player
                For i As Byte = 1 To 13
                    MoveCardNorth()
                    MoveCardEast()
                    MoveCardSouth()
                    MoveCardWest()
                Next

            Case Players.North
                'Sort the cards and give them to the correct player
                For i As Byte = 1 To 13
                    MoveCardEast()
                    MoveCardSouth()
                    MoveCardWest()
                    MoveCardNorth()
                Next
            Case Players.East
                'Sort the cards and give them to the correct player
                For i As Byte = 1 To 13
                    MoveCardSouth()
                    MoveCardWest()
                    MoveCardNorth()
                    MoveCardEast()
                Next


        End Select

        ' Bidding starts only after all 13 rounds have been dealt.
        Bids()

        DelayMS = My.Settings.Speed

    End Sub

    Private Sub NewGameToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGameToolStripMenuItem1.Click

        If GameStarted Then
            Dim Response As New DialogResult
            ' Only Yes starts a new game. No and Cancel keep the current game.
            Response = MessageBox.Show(My.Settings.PlayerName + " you are in the middle of a game, are you sure you wish to start a new one?", "Confirm you wish to start a new game.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If Response = Windows.Forms.DialogResult.Yes Then
            Else
                Exit Sub
            End If

        End If

        PlayTheGame()


    End Sub

    Private Sub CmdNextTrick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNextTrick.Click
        ' This is the form's AcceptButton, so Enter also continues play while it is shown.
        ActionCompleted = True
        CmdNextTrick.Visible = False
    End Sub

    Private Sub NumberWonLostToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberWonLostToolStripMenuItem.Click
        MessageBox.Show("Your team has won games " & CStr(My.Settings.NumGameWonYou) & " against their team with " & CStr(My.Settings.NumGamesWonThem), "Game Statistics", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DeleteStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteStatisticsToolStripMenuItem.Click
        Select Case MessageBox.Show(My.Settings.PlayerName + " are you sure you wish to put all the games statistics back to zero?", "Minnesota Whist", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes

                My.Settings.NumGameWonYou = 0
                My.Settings.NumGamesWonThem = 0
                My.Settings.Save()
            Case Windows.Forms.DialogResult.No

                Exit Sub

        End Select
    End Sub

    Private Sub FastToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastToolStripMenuItem.Click
        ' Only the saved setting changes here. DelayMS picks up the new value the next time a card
        ' is dealt or a deal ends.
        My.Settings.Speed = 100
        My.Settings.Save()


        MessageBox.Show(My.Settings.PlayerName + " The cards will now play faster.", "Cards play faster", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub MediumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumToolStripMenuItem.Click
        My.Settings.Speed = 250
        My.Settings.Save()
        MessageBox.Show(My.Settings.PlayerName + " The cards will now play at medium speed.", "Cards at medium speed", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlowToolStripMenuItem.Click
        My.Settings.Speed = 500
        My.Settings.Save()
        MessageBox.Show(My.Settings.PlayerName + " The cards will now slowly.", "Cards play slowly", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub NoSoundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoSoundToolStripMenuItem.Click
        ' Only the saved setting changes here. The menu does not play or stop any sound itself.
        My.Settings.NoSound = True
        My.Settings.Save()
        MessageBox.Show(My.Settings.PlayerName + " The cards will now play with no sound.", "Cards play with no sound", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub FullSoundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullSoundToolStripMenuItem.Click
        My.Settings.NoSound = False
        My.Settings.Save()
        MessageBox.Show(My.Settings.PlayerName + " The cards will now play with full sound effects.", "Full sound effects.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
