''' <summary>
''' Chooses a card for a computer-played seat at each of the four positions in a trick, with one set
''' of strategies that tries to take the trick and one that tries to avoid it. Each strategy stores
''' its choice as a Cards index in the shared FirstCard, SecondCard, ThirdCard or FourthCard and
''' then calls PlayEm with the seat and the position number. Later positions read the earlier
''' choices from those shared values, so within a trick the strategies must run in order from first
''' to fourth. Each strategy tries a ranked list of searches and stops at the first result above
''' zero, then falls back to a broader choice such as the lowest or highest card in hand or any card
''' the seat holds. A message box appears only when every step finds nothing.
''' </summary>
Module Modstratagies

    ''' <summary>
    ''' Leads the highest rank held. All four suits are tried for an ace before any king, so an ace
    ''' of spades goes ahead of a king of diamonds. The ranks run down to the ten, then the lowest
    ''' card in hand.
    ''' </summary>
    Public Sub StrategyFirstCardToWin(ByVal Who As ModVars.Players)
        ' A Byte is enough for the Suits values. Each loop below visits the suits from Diamonds up
        ' to Spades in numeric order, and that order decides which suit goes first when two suits
        ' hold the same rank.
        Dim Suit As Byte
        For Suit = Suits.Diamonds To Suits.Spades
            ' Each helper returns a Cards index, and a result of zero or less counts as no such
            ' card, so the loop moves on to the next suit. FirstCard is overwritten on every try,
            ' so it holds the played card only once PlayEm is called.
            FirstCard = CheckForAce(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CanPlayKing(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CanPlayQueen(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CanPlayJack(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CanPlayTen(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next


        ' Reached when every rank search above came back empty. The position argument 1 tells
        ' PlayEm that this card is the lead.
        FirstCard = GetLowestCardHand(Who)
        If FirstCard > 0 Then
            PlayEm(Who, 1)
            Exit Sub
        End If

        ' Shown only if even the lowest-card search returns nothing, in which case no card is
        ' played.
        MsgBox(" if you can read this then player playing first as defender did not find a card to play")
    End Sub


    ''' <summary>
    ''' Plays second and reads the led card from FirstCard, so a lead must already have been made.
    ''' If the seat holds the led suit, it tries a card over the lead and then the lowest card of
    ''' that suit. If the seat is void in the led suit, it plays the lowest card in hand.
    ''' </summary>
    Public Sub StrategySecondCardToWin(ByVal Who As ModVars.Players)
        'first card from above has been played now get a card that beats it
        If CheckHasSuit(Who, Cards(FirstCard).TheSuit) = True Then
            SecondCard = GetCardLowestOverCardPlayed(Who, FirstCard)
            If SecondCard > 0 Then
                PlayEm(Who, 2)
                Exit Sub
            End If

            ' Keeps following suit even when the lead cannot be beaten, by giving up the cheapest
            ' card of that suit.
            SecondCard = GetLowestCardSuit(Who, Cards(FirstCard).TheSuit)
            If SecondCard > 0 Then
                PlayEm(Who, 2)
                Exit Sub
            End If
        End If


        ' Reached when the seat is void in the led suit, or when both suit searches returned zero
        ' or less.
        SecondCard = GetLowestCardHand(Who)
        If SecondCard > 0 Then
            PlayEm(Who, 2)
            Exit Sub
        End If
        ' Who is joined to the text with &, so the message shows the seat's numeric enum value.
        MsgBox(" if you can read this then " & Who & " playing second as bidder did not find a card to play")
    End Sub

    ''' <summary>
    ''' Tries to top the second card only when the second card followed suit above the first.
    ''' Otherwise it falls through and sheds the lowest card of the led suit.
    ''' </summary>
    Public Sub StrategyThirdCardToWin(ByVal WhichBot As ModVars.Players)
        Dim CardNumber As Short
        If CheckHasSuit(WhichBot, Cards(FirstCard).TheSuit) = True Then
            ' The scan runs in ascending Cards index. Among several cards that beat the second
            ' card, the one with the lowest index is played, and that need not be the one with the
            ' lowest Value.
            For CardNumber = 1 To 52
                If Cards(CardNumber).Position = WhichBot Then
                    If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                        ' This test does not depend on CardNumber. When it fails, no pass of the
                        ' loop can play. Example: lead 7 of clubs, second card 10 of clubs,
                        ' holding the jack of clubs. Since 10 > 7 and jack > 10, the jack goes
                        ' third.
                        If Cards(SecondCard).TheSuit = Cards(FirstCard).TheSuit And Cards(SecondCard).Value > Cards(FirstCard).Value Then
                            If Cards(CardNumber).Value > Cards(SecondCard).Value Then
                                ThirdCard = CardNumber
                                PlayEm(WhichBot, 3)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
            ThirdCard = GetLowestCardSuit(WhichBot, Cards(FirstCard).TheSuit)
            If ThirdCard > 0 Then
                PlayEm(WhichBot, 3)
                Exit Sub
            End If
        End If
        ' Reached when the seat is void in the led suit, or when both suit searches found nothing.
        ' The lowest card in hand is discarded.
        ThirdCard = GetLowestCardHand(WhichBot)
        If ThirdCard > 0 Then
            If ThirdCard > 0 Then
                PlayEm(WhichBot, 3)
                Exit Sub
            End If
        End If
        ' Last resort: plays the first index in Cards whose Position is this seat, with no test of
        ' suit or value.
        For CardNumber = 1 To 52
            If Cards(CardNumber).Position = WhichBot Then
                ThirdCard = CardNumber
                PlayEm(WhichBot, 3)
                Exit Sub
            End If
        Next
        ' ThirdCard keeps whatever the failed searches left in it, so this message appears only
        ' when that value is zero or below.
        If ThirdCard <= 0 Then
            MsgBox("error here card not found strategythirdcardwin")
        End If
    End Sub

    ''' <summary>
    ''' Plays last and reads all three earlier indexes. If the seat holds the led suit, it compares
    ''' only the cards that followed suit. When the highest of them is the second card, it plays
    ''' low; otherwise it tries to beat the highest card with GetCardBeatPrevious. If the seat is
    ''' void in the led suit, it discards the lowest card in hand.
    ''' </summary>
    Public Sub StrategyFourthCardToWin(ByVal Who As ModVars.Players)
        Dim CardNumber As Short
        If CheckHasSuit(Who, Cards(FirstCard).TheSuit) Then
            ' An ace of the led suit among the played cards ends any attempt to win, and the lowest
            ' of the led suit is shed. A discarded ace cannot take the trick.
            If Cards(FirstCard).Value = ValueForPlaying.Ace Or (Cards(SecondCard).Value = ValueForPlaying.Ace And Cards(SecondCard).TheSuit = Cards(FirstCard).TheSuit) Or _
                        (Cards(ThirdCard).Value = ValueForPlaying.Ace And Cards(ThirdCard).TheSuit = Cards(FirstCard).TheSuit) Then
                FourthCard = GetLowestCardSuit(Who, Cards(FirstCard).TheSuit)
                If FourthCard > 0 Then
                    PlayEm(Who, 4)
                    Exit Sub
                End If
            End If

            ' All three cards followed suit, so their Values compare directly and exactly one of
            ' them is highest. Example: lead 8 of hearts, second card queen, third card 10. The
            ' queen is highest, so the second-card branch plays the lowest heart.
            If Cards(FirstCard).TheSuit = Cards(SecondCard).TheSuit And Cards(ThirdCard).TheSuit = Cards(FirstCard).TheSuit Then
                If Cards(FirstCard).Value > Cards(SecondCard).Value And Cards(FirstCard).Value > Cards(ThirdCard).Value Then
                    ' If no card over the lead comes back, the second-card and third-card tests
                    ' both fail, and the lowest card of the suit is played just below.
                    FourthCard = GetCardBeatPrevious(Who, FirstCard, Cards(FirstCard).TheSuit)
                    If FourthCard > 0 Then
                        PlayEm(Who, 4)
                        Exit Sub
                    End If
                End If
                If Cards(SecondCard).Value > Cards(FirstCard).Value And Cards(SecondCard).Value > Cards(ThirdCard).Value Then
                    FourthCard = GetLowestCardSuit(Who, Cards(FirstCard).TheSuit)
                    PlayEm(Who, 4)
                    Exit Sub
                End If
                If Cards(ThirdCard).Value > Cards(FirstCard).Value And Cards(ThirdCard).Value > Cards(SecondCard).Value Then
                    ' The third card is winning, so the fourth card must go over it rather than
                    ' over the lead.
                    FourthCard = GetCardBeatPrevious(Who, ThirdCard, Cards(FirstCard).TheSuit)
                    If FourthCard > 0 Then
                        PlayEm(Who, 4)
                        Exit Sub
                    End If
                End If
                ' Reached when the winning card could not be topped.
                FourthCard = GetLowestCardSuit(Who, Cards(FirstCard).TheSuit)
                PlayEm(Who, 4)
                Exit Sub
            ElseIf Cards(FirstCard).TheSuit = Cards(SecondCard).TheSuit And Cards(ThirdCard).TheSuit <> Cards(FirstCard).TheSuit Then
                If Cards(FirstCard).Value > Cards(SecondCard).Value Then
                    FourthCard = GetCardBeatPrevious(Who, FirstCard, Cards(FirstCard).TheSuit)
                    If FourthCard > 0 Then
                        PlayEm(Who, 4)
                        Exit Sub
                    End If
                End If
                ' The second card is winning, so no high card is spent on the trick.
                If Cards(SecondCard).Value > Cards(FirstCard).Value Then
                    FourthCard = GetLowestCardSuit(Who, Cards(FirstCard).TheSuit)
                    PlayEm(Who, 4)
                    Exit Sub
                End If
            Else
                ' The second card is a discard, so beat the lead, or the third card where it followed
                ' suit and is higher.
                If Cards(ThirdCard).TheSuit = Cards(FirstCard).TheSuit And Cards(ThirdCard).Value > Cards(FirstCard).Value Then
                    FourthCard = GetCardBeatPrevious(Who, ThirdCard, Cards(FirstCard).TheSuit)
                Else
                    FourthCard = GetCardBeatPrevious(Who, FirstCard, Cards(FirstCard).TheSuit)
                End If
                If FourthCard > 0 Then
                    PlayEm(Who, 4)
                    Exit Sub
                End If
            End If
            ' Reached when no card could beat the winning one. This includes a failed attempt in
            ' either of the two branches above.
            FourthCard = GetLowestCardSuit(Who, Cards(FirstCard).TheSuit)
            If FourthCard > 0 Then
                PlayEm(Who, 4)
                Exit Sub
            End If
        End If
        ' The seat is void in the led suit, or no suit card came back, so the lowest card in hand
        ' is discarded.
        FourthCard = GetLowestCardHand(Who)
        If FourthCard > 0 Then
            PlayEm(Who, 4)
            Exit Sub
        End If
        MsgBox(" if you can read this then " & Who & " playing fourth as bidder did not find a card")
    End Sub


    ''' <summary>
    ''' Leads to lose the trick. It tries a two in any suit, then a three, then a four, each rank
    ''' across all suits in Suits order, and finally the lowest card in hand.
    ''' </summary>
    Public Sub StrategyFirstCardLose(ByVal Who As ModVars.Players)
        Dim Suit As Byte
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CheckForTwo(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CheckForThree(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next
        For Suit = Suits.Diamonds To Suits.Spades
            FirstCard = CheckForFour(Who, Suit)
            If FirstCard > 0 Then
                PlayEm(Who, 1)
                Exit Sub
            End If
        Next

        FirstCard = GetLowestCardHand(Who)
        If FirstCard > 0 Then
            PlayEm(Who, 1)
            Exit Sub
        End If
        MsgBox(" if you can read this then player playing first as bidder and loser did not find a card to play")
    End Sub

    ''' <summary>
    ''' Plays second while trying not to take the trick. If the seat holds the led suit, it plays
    ''' the highest card under the lead; failing that, it plays the lowest card of the suit. If the
    ''' seat is void in the led suit, it throws the highest card in hand, then any card it holds.
    ''' </summary>
    Public Sub StrategySecondCardLose(ByVal WhichBot As ModVars.Players)
        If CheckHasSuit(WhichBot, Cards(FirstCard).TheSuit) = True Then
            SecondCard = HighestCardUnderCardPlayed(WhichBot, FirstCard)
            If SecondCard > 0 Then
                PlayEm(WhichBot, 2)
                Exit Sub
            End If
            SecondCard = GetLowestCardSuit(WhichBot, Cards(FirstCard).TheSuit)
            PlayEm(WhichBot, 2)
            Exit Sub
        End If
        ' The seat is void in the led suit, so the highest card in hand is discarded.
        SecondCard = GetHighestCardHand(WhichBot)
        If SecondCard > 0 Then
            PlayEm(WhichBot, 2)
            Exit Sub
        End If
        Dim CardNumber As Byte
        ' Last resort: plays the first card in index order held by this seat.
        For CardNumber = 1 To 52
            If Cards(CardNumber).Position = WhichBot Then
                SecondCard = CardNumber
                PlayEm(WhichBot, 2)
                Exit Sub
            End If
        Next
        If SecondCard <= 0 Then
            MsgBox("error here card not found strategysecondcard lose")
        End If
    End Sub

    ''' <summary>
    ''' Plays third to lose. Scanning from index 52 down, it looks for a led-suit card under the
    ''' second card, but only while the second card's Value is below the lead's.
    ''' </summary>
    Public Sub StrategyThirdCardLose(ByVal WhichBot As ModVars.Players)
        Dim CardNumber As Short
        If CheckHasSuit(WhichBot, Cards(FirstCard).TheSuit) = True Then 'if same suit
            For CardNumber = 52 To 1 Step -1
                If Cards(CardNumber).Position = WhichBot Then
                    If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                        ' Compares Value only; the second card's suit is not checked. Example:
                        ' lead 10, second card 6, holding only the 8 of the suit. No card is under
                        ' the 6, so the lowest card of the suit, the 8, is played.
                        If Cards(SecondCard).Value < Cards(FirstCard).Value Then
                            If Cards(CardNumber).Value < Cards(SecondCard).Value Then
                                ThirdCard = CardNumber
                                PlayEm(WhichBot, 3)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next
            'since cards can not come over still it has same suit now play the lowest card
            ThirdCard = GetLowestCardSuit(WhichBot, Cards(FirstCard).TheSuit)
            If ThirdCard > 0 Then 'CardNumber dosn't work cuz it over drives it with last card played which is a different suit
                PlayEm(WhichBot, 3)
                Exit Sub
            End If
        End If
        'different suit lets play highest card
        ThirdCard = GetHighestCardHand(WhichBot)
        If ThirdCard > 0 Then
            If ThirdCard > 0 Then
                PlayEm(WhichBot, 3)
                Exit Sub
            End If
        End If
        ' Last resort: plays the highest-index card held, with no test of suit or value.
        For CardNumber = 52 To 1 Step -1
            If Cards(CardNumber).Position = WhichBot Then
                ThirdCard = CardNumber
                PlayEm(WhichBot, 3)
                Exit Sub
            End If
        Next
        If ThirdCard <= 0 Then
            MsgBox("error here card not found strategythirdcardlose")
        End If
    End Sub

    ''' <summary>
    ''' Plays last to lose. If the seat holds the led suit, it looks for a card under the highest
    ''' card that followed suit, scanning down from index 52, and then takes the lowest card of the
    ''' suit. The steps after that run only if the lowest-card search returns zero or less. If the
    ''' seat is void in the led suit, it throws the highest card in hand, then any card it holds.
    ''' </summary>
    Public Sub StrategyFourthCardLose(ByVal WhichBot As ModVars.Players)
        Dim CardNumber As Short
        If CheckHasSuit(WhichBot, Cards(FirstCard).TheSuit) = True Then
            For CardNumber = 52 To 1 Step -1
                ' Both other cards were discards, so only the lead can win, and any held suit card
                ' under the lead ducks it. The test does not change with CardNumber, so when it
                ' fails the whole scan ends without a play.
                If Cards(SecondCard).TheSuit <> Cards(FirstCard).TheSuit And Cards(ThirdCard).TheSuit <> Cards(FirstCard).TheSuit Then
                    If Cards(CardNumber).Position = WhichBot And Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit And _
                        Cards(CardNumber).Value < Cards(FirstCard).Value Then
                        FourthCard = CardNumber
                        PlayEm(WhichBot, 4)
                        Exit Sub
                    End If
                End If
            Next

            For CardNumber = 52 To 1 Step -1
                If Cards(CardNumber).Position = WhichBot Then
                    ' All three cards followed suit. Because of the Or, a card passes when it is
                    ' under any one of them, which is the same as being under the highest.
                    ' Example: lead 9, second card 5, third card king. A held jack is under the
                    ' king, so the jack is played.
                    If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit And Cards(SecondCard).TheSuit = Cards(FirstCard).TheSuit And _
                        Cards(ThirdCard).TheSuit = Cards(FirstCard).TheSuit Then
                        If Cards(CardNumber).Value < Cards(FirstCard).Value Or Cards(CardNumber).Value < Cards(SecondCard).Value Or _
                            Cards(CardNumber).Value < Cards(ThirdCard).Value Then
                            FourthCard = CardNumber
                            PlayEm(WhichBot, 4)
                            Exit Sub
                        End If
                    End If
                End If
            Next
            ' No ducking card was found, so the seat must go over the winning card and gives up
            ' its cheapest card of the suit.
            FourthCard = GetLowestCardSuit(WhichBot, Cards(FirstCard).TheSuit)
            If FourthCard > 0 Then
                PlayEm(WhichBot, 4)
                Exit Sub
            End If

            ' Code from here runs only when GetLowestCardSuit returned zero or less. If either
            ' later card fails to beat the lead, the first held suit card under the lead, in
            ' ascending index order, is played.
            If Not SecondBeatsFirstLose() Or Not ThirdBeatsFirstLose() Then
                For CardNumber = 1 To 52
                    If Cards(CardNumber).Position = WhichBot Then
                        If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                            If Cards(CardNumber).Value < Cards(FirstCard).Value Then
                                FourthCard = CardNumber
                                PlayEm(WhichBot, 4)
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If


            ' Plays the highest-index held card of the led suit. The later steps run only if this
            ' scan finds none.
            For CardNumber = 52 To 1 Step -1
                If Cards(CardNumber).Position = WhichBot Then
                    If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                        FourthCard = CardNumber
                        PlayEm(WhichBot, 4)
                        Exit Sub
                    End If
                End If
            Next


            If SecondBeatsFirstLose() And ThirdBeatsFirstLose() Then
                For CardNumber = 1 To 52
                    If Cards(CardNumber).Position = WhichBot Then
                        If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                            FourthCard = CardNumber
                            PlayEm(WhichBot, 4)
                            Exit Sub
                        End If
                    End If
                Next
            End If


            ' The second card is beaten by both the lead and the third card. A suit card under the
            ' second card is tried first, then any suit card from the top index down.
            If FirstBeatsSecondLose() And ThirdBeatsSecondLose() Then
                For CardNumber = 1 To 52
                    If Cards(CardNumber).Position = WhichBot Then
                        If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                            If Cards(CardNumber).Value < Cards(SecondCard).Value Then
                                FourthCard = CardNumber
                                PlayEm(WhichBot, 4)
                                Exit Sub
                            End If
                        End If
                    End If
                Next
                For CardNumber = 52 To 1 Step -1
                    If Cards(CardNumber).Position = WhichBot Then
                        If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                            FourthCard = CardNumber
                            PlayEm(WhichBot, 4)
                            Exit Sub
                        End If
                    End If
                Next
            End If

            If Not FirstBeatsSecondLose() And Not ThirdBeatsSecondLose() Then
                For CardNumber = 52 To 1 Step -1
                    If Cards(CardNumber).Position = WhichBot Then
                        If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                            FourthCard = CardNumber
                            PlayEm(WhichBot, 4)
                            Exit Sub
                        End If
                    End If
                Next
            End If


            ' Tries a suit card under the third card's Value in ascending index order, then any
            ' suit card from the top index down.
            For CardNumber = 1 To 52
                If Cards(CardNumber).Position = WhichBot And Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit And _
                 Cards(CardNumber).Value < Cards(ThirdCard).Value Then
                    FourthCard = CardNumber
                    PlayEm(WhichBot, 4)
                    Exit Sub
                End If
            Next
            For CardNumber = 52 To 1 Step -1
                If Cards(CardNumber).Position = WhichBot And Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                    FourthCard = CardNumber
                    PlayEm(WhichBot, 4)
                    Exit Sub
                End If
            Next

            If Not FirstBeatsThirdLose() And Not SecondBeatsThirdLose() Then
                For CardNumber = 52 To 1 Step -1
                    If Cards(CardNumber).Position = WhichBot Then
                        If Cards(CardNumber).TheSuit = Cards(FirstCard).TheSuit Then
                            FourthCard = CardNumber
                            PlayEm(WhichBot, 4)
                            Exit Sub
                        End If
                    End If
                Next
            End If

            ' Tries the highest card of the led suit through GetHighestCardSuit.
            FourthCard = GetHighestCardSuit(WhichBot, Cards(FirstCard).TheSuit)
            If FourthCard > 0 Then
                PlayEm(WhichBot, 4)
                Exit Sub
            End If
        End If
        ' The seat is void in the led suit, or every suit search failed, so the highest card in
        ' hand is thrown.
        FourthCard = GetHighestCardHand(WhichBot)
        If FourthCard > 0 Then
            PlayEm(WhichBot, 4)
            Exit Sub
        End If
        For CardNumber = 52 To 1 Step -1
            If Cards(CardNumber).Position = WhichBot Then
                FourthCard = CardNumber
                PlayEm(WhichBot, 4)
                Exit Sub
            End If
        Next
        If FourthCard <= 0 Then
            MsgBox("error here card not found strategy fourth card lost")
        End If
    End Sub
End Module
