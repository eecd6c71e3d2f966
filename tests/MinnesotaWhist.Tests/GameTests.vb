Imports MinnesotaWhist.My

Public Class GameTests

    Public Sub New()
        ' Player's module state is shared by every test, so answers, hooks and captions left by
        ' the test before are cleared first.
        Forget()
    End Sub

    ''' <summary>Gives every card to the seat Deal names, and lays the hands out again.</summary>
    Private Sub Rig(ByVal Deal As Func(Of Integer, Players))
        For i As Integer = 1 To 52
            Cards(i).Position = Deal(i)
        Next
        Dim T = TheTable()
        ' Positions alone have changed, so each seat's cards are laid out again to match the new
        ' hands.
        T.SortHandS()
        T.SortHandW()
        T.SortHandN()
        T.SortHandE()
    End Sub

    ''' <summary>The seat that played the first card of the hand, as the status area logs it.</summary>
    Private Function FirstToPlay(ByVal T As Table) As String
        ' PlayEm logs a played card as the seat name, a colon, then the card. Deals, bids and
        ' trick wins carry no colon, so the first such line names the first card played.
        Return T.StatusArea.Lines.First(Function(Line) Line.Contains(": ")).Split(":"c)(0)
    End Function

    ''' <summary>Ends the game after this hand: the hand's points take a side to 13.</summary>
    Private Sub LastHand()
        ' With 12 each, any hand ends the game. Of 13 tricks one side takes at least 7, and
        ' ScoreHand gives at least one point to a side, taking it to 13.
        TeamPoints(1) = 12
        TeamPoints(2) = 12
    End Sub

    <Fact>
    Public Sub NewGameIsPlayedToItsEndAndCounted()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Dim You = MySettings.Default.NumGameWonYou
                         Dim Them = MySettings.Default.NumGamesWonThem
                         ' The asserts below rely on this click returning only once the whole game
                         ' is over, while Player's timer plays South.
                         T.NewGameToolStripMenuItem1.PerformClick()
                         Assert.False(GameStarted)
                         ' Only one side can hold 7 or more tricks, so a hand scores for one side
                         ' only, and the game stops as soon as one side reaches 13.
                         Assert.True(TeamPoints(1) >= 13 Xor TeamPoints(2) >= 13)
                         Assert.Equal(13, TricksWon(1) + TricksWon(2))
                         ' Every card is reset at the start of a hand and all 52 are played by its
                         ' end.
                         Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.True(Cards(i).CardPlayed))
                         Assert.Equal("Game Over", Captions.Last())
                         ' A new MySettings reads what was saved, so this checks that Save ran and
                         ' not only the values in memory.
                         Dim Saved As New MySettings()
                         Assert.Equal(If(TeamPoints(1) >= 13, {You + 1, Them}, {You, Them + 1}), {Saved.NumGameWonYou, Saved.NumGamesWonThem})
                     End Sub)
    End Sub

    <Fact>
    Public Sub SouthBidsHighAndEastLeads()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         ' With BidBlack set, ChooseCard picks a club or spade for South's bid.
                         BidBlack = True
                         OnBid = AddressOf LastHand
                         T.NewGameToolStripMenuItem1.PerformClick()
                         Assert.Contains("Playing High", Captions)
                         Assert.Equal("Playing to Win", T.LblLowHigh.Text)
                         ' The seat to the bidder's right leads: South is 0, so (0 + 3) Mod 4 = 3,
                         ' which is East.
                         Assert.Equal(SeatName(Players.East), FirstToPlay(T))
                         Assert.Equal(13, TricksWon(1) + TricksWon(2))
                     End Sub)
    End Sub

    <Fact>
    Public Sub FirstBlackBidFromAComputerSeatWinsAndItsRightLeads()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         ' West holds the spades, so it bids black; South and North and East share the rest.
                         OnBid = Sub()
                                     ' Cards 40 to 52 are the spades and go to West. Cards 1 to 39
                                     ' go by i Mod 3, 13 each to South, North and East. West's
                                     ' honours count 4+3+2+1 = 10, under 13, so BidsHigh is False
                                     ' for West.
                                     Rig(Function(i) If(i > 39, Players.West, {Players.South, Players.North, Players.East}(i Mod 3)))
                                     LastHand()
                                 End Sub
                         T.NewGameToolStripMenuItem1.PerformClick()
                         Assert.Contains(SeatName(Players.West) + " bids the Two of Spades", T.StatusArea.Lines)
                         ' West's black bid ends the bidding, so North and East never bid.
                         Assert.DoesNotContain(T.StatusArea.Lines, Function(Line) Line.StartsWith(SeatName(Players.North) + " bids"))
                         Assert.Equal("Playing to Win", T.LblLowHigh.Text)
                         ' West's right is South: (1 + 3) Mod 4 = 0.
                         Assert.Equal(SeatName(Players.South), FirstToPlay(T))
                     End Sub)
    End Sub

    <Fact>
    Public Sub AllRedBidsPlayLowFromTheDealersLeftAndSouthMustFollowSuit()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Dim Refused As Integer = 0
                         Dim RefusalSeen As Boolean = False
                         ' Dealt round the table, every hand holds every suit and under 13 points.
                         OnBid = Sub()
                                     ' Since 4 and 13 share no factor, each seat gets one card of
                                     ' every rank, and so 10 high card points, under 13.
                                     Rig(Function(i) CType(i Mod 4, Players))
                                     ' With South dealing, the low hand is led from (0 + 1) Mod 4
                                     ' = 1, which is West.
                                     Dealer = Players.South
                                     LastHand()
                                 End Sub
                         ' Once, South tries a card off the suit led while it holds that suit.
                         Chooser = Function()
                                       ' On the call after the refused card, the card still being
                                       ' in South's hand and the follow-suit message show
                                       ' card_Click turned it down. Clearing Chooser hands later
                                       ' picks back to ChooseCard.
                                       If Refused > 0 Then
                                           RefusalSeen = Cards(Refused).Position = Players.South AndAlso T.LblInfo.Text.EndsWith("sorry, you must follow suit. Please try again.")
                                           Chooser = Nothing
                                       ElseIf Not PlayerIsBidding AndAlso PlayerLeading <> Players.South Then
                                           Refused = Enumerable.Range(1, 52).First(Function(i) Cards(i).Position = Players.South AndAlso Cards(i).TheSuit <> Cards(FirstCard).TheSuit)
                                           Return Refused
                                       End If
                                       Return ChooseCard()
                                   End Function
                         T.NewGameToolStripMenuItem1.PerformClick()
                         Dim Bids = T.StatusArea.Lines.Where(Function(Line) Line.Contains(" bids the ")).ToList()
                         ' All three computer seats bid after South's red card, since no black bid
                         ' stops the bidding early.
                         Assert.Equal(3, Bids.Count)
                         Assert.All(Bids, Sub(Line) Assert.Matches("(Diamonds|Hearts)$", Line))
                         Assert.Equal("Playing to Lose", T.LblLowHigh.Text)
                         Assert.Equal(SeatName(Players.West), FirstToPlay(T))
                         Assert.True(RefusalSeen)
                         Assert.Equal(13, TricksWon(1) + TricksWon(2))
                     End Sub)
    End Sub

    <Fact>
    Public Sub NewGameAnsweredYesReplacesTheGameInPlay()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Captions.Clear()
                         Dim Won = MySettings.Default.NumGameWonYou + MySettings.Default.NumGamesWonThem
                         OnBid = Sub()
                                     ' OnBid is reset first so the second game's bid does not
                                     ' start a third game.
                                     OnBid = AddressOf LastHand
                                     Answers.Enqueue("Yes")
                                     ' A second game starts from inside the first game's wait for
                                     ' South's bid, and Yes confirms it. The second game is played
                                     ' to its end within this click.
                                     T.NewGameToolStripMenuItem1.PerformClick()
                                 End Sub
                         T.NewGameToolStripMenuItem1.PerformClick()
                         Assert.Equal("Confirm you wish to start a new game.", Captions.First())
                         ' The first game's waits then see GameNumber changed and throw
                         ' GameReplacedException. PlayTheGame leaves before its statistics and
                         ' message box, so only one game is shown as over and counted.
                         Assert.Equal(1, Captions.Where(Function(Caption) Caption = "Game Over").Count())
                         Assert.False(GameStarted)
                         Dim Saved As New MySettings()
                         Assert.Equal(Won + 1, Saved.NumGameWonYou + Saved.NumGamesWonThem)
                     End Sub)
    End Sub

End Class
