''' <summary>
''' Checks the game's rule and strategy routines against hand-built positions. Idx turns a suit and
''' value into the 1-based card number, and Hold deals a chosen set of those numbers to one seat.
''' Each test then sets the trick slots FirstCard to FourthCard, or the trick counts, before calling
''' the routine under test. Every test body runs through OnGameThread. The constructor calls Forget,
''' and xUnit builds a new instance for every test, so each test starts from that call; within a
''' test, later asserts rely on what earlier calls left behind, so call order matters.
''' </summary>
Public Class RuleTests

    Public Sub New()
        Forget()
    End Sub

    ''' <summary>
    ''' Its result is matched against the loop indexes 1 to 52 in Hold and used to index Cards, so
    ''' it must follow the thirteen-per-suit, Two-to-Ace layout that the first test pins down.
    ''' </summary>
    Private Function Idx(ByVal Suit As Suits, ByVal Value As ValueForPlaying) As Short
        Return CShort(Suit * 13 + Value - 1)
    End Function

    ''' <summary>Every card back in the deck but those given to Who.</summary>
    Private Sub Hold(ByVal Who As Players, ParamArray Held() As Short)
        TheTable()
        DelayMS = 0
        For i As Integer = 1 To 52
            Cards(i).Position = If(Held.Contains(CShort(i)), Who, Players.TheDeck)
            ' CardPlayed is cleared as well, so a card played by an earlier call in the same test
            ' counts as held again.
            Cards(i).CardPlayed = False
        Next
    End Sub

    <Fact>
    Public Sub CardsAreStoredThirteenToASuitTwoToAce()
        OnGameThread(Sub()
                         TheTable()
                         Assert.Equal("Two of Diamonds", Cards(1).CardName)
                         Assert.Equal("Ace of Diamonds", Cards(13).CardName)
                         Assert.Equal("Two of Hearts", Cards(14).CardName)
                         Assert.Equal("Ace of Spades", Cards(52).CardName)
                         Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.NotNull(Cards(i).CardImage))
                     End Sub)
    End Sub

    <Fact>
    Public Sub AComputerSeatBidsHighFromThirteenHighCardPoints()
        OnGameThread(Sub()
                         ' West holds the A, K and Q of spades and the A of hearts: 4+3+2+4 = 13
                         ' high card points, enough to bid high, while East holds nothing.
                         Hold(Players.West, Idx(Suits.Spades, ValueForPlaying.Ace), Idx(Suits.Spades, ValueForPlaying.King), Idx(Suits.Spades, ValueForPlaying.Queen), Idx(Suits.Hearts, ValueForPlaying.Ace))
                         Assert.True(BidsHigh(Players.West))
                         Assert.False(BidsHigh(Players.East))
                         ' Swapping the heart ace for the J and 10 of hearts gives 4+3+2+1+0 = 10,
                         ' below thirteen.
                         Hold(Players.West, Idx(Suits.Spades, ValueForPlaying.Ace), Idx(Suits.Spades, ValueForPlaying.King), Idx(Suits.Spades, ValueForPlaying.Queen), Idx(Suits.Hearts, ValueForPlaying.Jack), Idx(Suits.Hearts, ValueForPlaying.Ten))
                         Assert.False(BidsHigh(Players.West))
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheHighestCardOfTheSuitLedTakesTheTrick()
        OnGameThread(Sub()
                         TheTable()
                         FirstCard = Idx(Suits.Hearts, ValueForPlaying.Two)
                         ' North's ace of spades is off the suit led, so it cannot win; among the
                         ' hearts, East's nine beats South's five and West's two.
                         SecondCard = Idx(Suits.Spades, ValueForPlaying.Ace)
                         ThirdCard = Idx(Suits.Hearts, ValueForPlaying.Nine)
                         FourthCard = Idx(Suits.Hearts, ValueForPlaying.Five)
                         ' West led: North played second, East third, South fourth.
                         Assert.Equal(Players.East, TrickWinner(Players.West))
                         ' With East now off-suit, South's five is the highest heart.
                         ThirdCard = Idx(Suits.Clubs, ValueForPlaying.King)
                         Assert.Equal(Players.South, TrickWinner(Players.West))
                         ' No other seat follows hearts, so the lead's two takes the trick for
                         ' West.
                         FourthCard = Idx(Suits.Diamonds, ValueForPlaying.King)
                         Assert.Equal(Players.West, TrickWinner(Players.West))
                     End Sub)
    End Sub

    <Fact>
    Public Sub HighHandsScoreForTheTakersAndLowHandsForTheirOpponents()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         ' Each tuple is (PlayingToWin, team 1 tricks, team 2 tricks, expected
                         ' team 1 points, expected team 2 points). The side with more tricks earns
                         ' tricks over six, so 8 tricks gives 2. That goes to the side itself when
                         ' playing high and to its opponents when playing low, so (False, 6, 7)
                         ' gives team 1 one point.
                         For Each Hand In {(True, 8, 5, 2, 0), (False, 8, 5, 0, 2), (True, 4, 9, 0, 3), (False, 6, 7, 1, 0), (True, 13, 0, 7, 0)}
                             ' Points are zeroed every round so each expectation covers one hand
                             ' alone.
                             TeamPoints(1) = 0
                             TeamPoints(2) = 0
                             PlayingToWin = Hand.Item1
                             TricksWon(1) = Hand.Item2
                             TricksWon(2) = Hand.Item3
                             ScoreHand()
                             Assert.Equal({Hand.Item4, Hand.Item5}, {TeamPoints(1), TeamPoints(2)})
                         Next
                         ' The label reflects the last hand, where team 1 took all 13 tricks for 7
                         ' points.
                         Assert.Equal(" Your Points:  7", T.LblSUnits.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub PlayEmTakesTheCardFromTheHandToTheTable()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Dim Card = Idx(Suits.Clubs, ValueForPlaying.Seven)
                         Hold(Players.North, Card, Idx(Suits.Clubs, ValueForPlaying.Eight))
                         ' The card goes in the third slot and PlayEm is called with 3, pairing
                         ' the slot with that trick position.
                         ThirdCard = Card
                         PlayEm(Players.North, 3)
                         ' Afterward the card is back in the deck, marked played, hidden from the
                         ' hand and shown in North's played spot, with a status line naming the
                         ' seat and the card.
                         Assert.Equal(Players.TheDeck, Cards(Card).Position)
                         Assert.True(Cards(Card).CardPlayed)
                         Assert.False(TheCards(Card).Visible)
                         Assert.True(T.NorthPlayed.Visible)
                         Assert.Same(Cards(Card).CardImage, T.NorthPlayed.Image)
                         Assert.EndsWith(SeatName(Players.North) + ": Seven of Clubs", T.StatusArea.Text.TrimEnd())
                     End Sub)
    End Sub

    <Fact>
    Public Sub PlayingHighASeatTopsTheLeadCheaplyOrShedsItsLowest()
        OnGameThread(Sub()
                         FirstCard = Idx(Suits.Hearts, ValueForPlaying.Seven)
                         Hold(Players.North, Idx(Suits.Hearts, ValueForPlaying.Five), Idx(Suits.Hearts, ValueForPlaying.Nine), Idx(Suits.Hearts, ValueForPlaying.King), Idx(Suits.Clubs, ValueForPlaying.Two))
                         ' Against a seven of hearts lead, the lowest heart that beats it is the
                         ' nine.
                         StrategySecondCardToWin(Players.North)
                         Assert.Equal(Idx(Suits.Hearts, ValueForPlaying.Nine), SecondCard)
                         ' No Hold separates these calls, so each chosen card counts as gone: with
                         ' the nine out, the king is the only heart left above the lead.
                         StrategySecondCardToWin(Players.North)
                         Assert.Equal(Idx(Suits.Hearts, ValueForPlaying.King), SecondCard)
                         ' No heart above the seven remains, so the lowest heart, the five, is
                         ' shed.
                         StrategySecondCardToWin(Players.North)
                         Assert.Equal(Idx(Suits.Hearts, ValueForPlaying.Five), SecondCard)
                         ' Void in the suit led, the lowest card in hand is discarded.
                         StrategySecondCardToWin(Players.North)
                         Assert.Equal(Idx(Suits.Clubs, ValueForPlaying.Two), SecondCard)

                         Hold(Players.East, Idx(Suits.Clubs, ValueForPlaying.King), Idx(Suits.Spades, ValueForPlaying.Ace))
                         ' Leading to win, East picks the ace of spades over the king of clubs.
                         StrategyFirstCardToWin(Players.East)
                         Assert.Equal(Idx(Suits.Spades, ValueForPlaying.Ace), FirstCard)
                     End Sub)
    End Sub

    <Fact>
    Public Sub PlayingLowASeatDucksUnderTheLeadOrDiscardsItsHighest()
        OnGameThread(Sub()
                         FirstCard = Idx(Suits.Hearts, ValueForPlaying.Ten)
                         Hold(Players.West, Idx(Suits.Hearts, ValueForPlaying.Three), Idx(Suits.Hearts, ValueForPlaying.Eight), Idx(Suits.Hearts, ValueForPlaying.Queen), Idx(Suits.Spades, ValueForPlaying.Ace), Idx(Suits.Clubs, ValueForPlaying.Four))
                         ' Against a ten of hearts lead, the highest heart under it, the eight, is
                         ' played.
                         StrategySecondCardLose(Players.West)
                         Assert.Equal(Idx(Suits.Hearts, ValueForPlaying.Eight), SecondCard)
                         ' The three is the next heart under the lead.
                         StrategySecondCardLose(Players.West)
                         Assert.Equal(Idx(Suits.Hearts, ValueForPlaying.Three), SecondCard)
                         ' Every heart left is above the lead: the lowest of them.
                         StrategySecondCardLose(Players.West)
                         Assert.Equal(Idx(Suits.Hearts, ValueForPlaying.Queen), SecondCard)
                         ' Out of hearts, West discards the highest card in hand, the ace of
                         ' spades.
                         StrategySecondCardLose(Players.West)
                         Assert.Equal(Idx(Suits.Spades, ValueForPlaying.Ace), SecondCard)

                         ' Only the four of clubs is left for West to lead.
                         StrategyFirstCardLose(Players.West)
                         Assert.Equal(Idx(Suits.Clubs, ValueForPlaying.Four), FirstCard)
                     End Sub)
    End Sub

End Class
