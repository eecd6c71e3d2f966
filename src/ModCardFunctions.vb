''' <summary>
''' Answers questions about one seat's cards by scanning the shared Cards table from index 1 to 52
''' and keeping entries whose Position equals the seat asked about. Search helpers hand back the
''' index of the card found, with 0 meaning no match, so the result can index Cards directly; scan
''' direction and the order of rank passes decide which card wins when several qualify. The CanPlay
''' helpers also read CardPlayed on the entries just after a candidate. The trick helpers compare
''' the cards at ModVars.FirstCard, SecondCard and ThirdCard, so those must point at the current
''' trick first. Nothing here changes state.
''' </summary>
Friend Module ModCardFunctions

    ' ReSharper disable once InconsistentNaming
    Public Function GetLowestCardColorSuits(ByVal WhichBot As ModVars.Players, ByVal Red As Boolean) As Short

        ' Red picks between diamonds and hearts, otherwise clubs and spades. FirstSuitCard and
        ' SecondSuitCard each hold the first card of their suit found in index order.
        Dim FirstSuitCard As Short = 0
        Dim SecondSuitCard As Short = 0


        Dim index As Short


        ' Returns the index of the lower-valued of the two first-found cards in the chosen colour,
        ' or 0 when the bot holds neither suit; the red and black branches run the same steps and
        ' differ only in the suits searched.
        If Red Then

            For index = 1 To 52

                If Cards(index).Position = WhichBot Then
                    If Cards(index).TheSuit = ModVars.Suits.Diamonds Then
                        FirstSuitCard = index
                        Exit For
                    End If
                End If
            Next

            For index = 1 To 52

                If Cards(index).Position = WhichBot Then
                    If Cards(index).TheSuit = ModVars.Suits.Hearts Then
                        SecondSuitCard = index
                        Exit For
                    End If
                End If
            Next

            ' When exactly one suit was found, its card is returned without any value comparison.
            If FirstSuitCard = 0 And SecondSuitCard > 0 Then
                Return SecondSuitCard
            End If

            If FirstSuitCard > 0 And SecondSuitCard = 0 Then
                Return FirstSuitCard
            End If

            ' Reached when both suits were found, or when neither was and both indexes are still
            ' 0, which returns 0. The <= sends ties to diamonds, so a diamond and a heart of equal
            ' Value return the diamond's index.
            If Cards(FirstSuitCard).Value <= Cards(SecondSuitCard).Value Then
                Return FirstSuitCard
            End If

            Return (SecondSuitCard)

        End If


        ' Black branch: the same three-way decision, with clubs as the first suit and spades as
        ' the second.
        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = ModVars.Suits.Clubs Then
                    FirstSuitCard = index
                    Exit For
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = ModVars.Suits.Spades Then
                    SecondSuitCard = index
                    Exit For
                End If
            End If
        Next

        If FirstSuitCard = 0 And SecondSuitCard > 0 Then
            Return SecondSuitCard
        End If

        If FirstSuitCard > 0 And SecondSuitCard = 0 Then
            Return FirstSuitCard
        End If

        ' Ties go to clubs here, so a club Five and a spade Five return the club's index; with no
        ' black cards both indexes are 0 and 0 comes back.
        If Cards(FirstSuitCard).Value <= Cards(SecondSuitCard).Value Then
            Return FirstSuitCard
        End If


        Return SecondSuitCard

    End Function


    ''' <summary>
    ''' Returns the index of the bot's Ace in WhichSuit, or 0 when it does not hold that card.
    ''' </summary>
    Public Function CheckForAce(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Ace Then
                    If Cards(index).TheSuit = WhichSuit Then
                        Return index
                    End If
                End If
            End If

        Next
        Return 0

    End Function

    ''' <summary>
    ''' Returns the bot's King of WhichSuit only if the Cards entry at the next index has CardPlayed
    ''' set, so the answer depends on which card the deck layout stores right after the King;
    ''' otherwise 0.
    ''' </summary>
    Public Function CanPlayKing(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then

                If Cards(index).TheSuit = WhichSuit Then
                    If Cards(index).Value = ModVars.ValueForPlaying.King Then
                        If Cards(index + 1).CardPlayed = True Then
                            Return index
                        End If
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Same test as CanPlayKing, but both entries after the Queen must be played; a Queen at index
    ''' 11 needs entries 12 and 13 to have CardPlayed set.
    ''' </summary>
    Public Function CanPlayQueen(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = WhichSuit Then
                    If Cards(index).Value = ModVars.ValueForPlaying.Queen Then
                        If Cards(index + 1).CardPlayed = True And Cards(index + 2).CardPlayed = True Then
                            Return index
                        End If
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Requires the four entries after the Ten to be played, one more than CanPlayJack; a Ten at
    ''' index 9 needs entries 10 through 13 played before its index is returned.
    ''' </summary>
    Public Function CanPlayTen(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Integer


        For index = 1 To 52


            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Ten Then
                    If Cards(index).TheSuit = WhichSuit Then
                        If Cards(index + 1).CardPlayed = True And Cards(index + 2).CardPlayed = True And Cards(index + 3).CardPlayed = True And Cards(index + 4).CardPlayed = True Then
                            Return index
                        End If
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Requires the three entries after the Jack to be played; a Jack at index 10 needs entries 11,
    ''' 12 and 13 played, otherwise the scan moves on and may end at 0.
    ''' </summary>
    Public Function CanPlayJack(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Jack Then
                    If Cards(index).TheSuit = WhichSuit Then
                        If Cards(index + 1).CardPlayed = True And Cards(index + 2).CardPlayed = True And Cards(index + 3).CardPlayed = True Then
                            Return index
                        End If
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Runs one full scan per rank from Two up to Ace and returns the first index found at the
    ''' lowest rank held. Suit plays no part: a hand with no Two whose Threes sit at indexes 16 and
    ''' 29 returns 16.
    ''' </summary>
    Public Function GetLowestCardHand(ByVal WhichBot As ModVars.Players) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Two Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Three Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Four Then
                    Return index
                End If
            End If
        Next


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Five Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Six Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Seven Then
                    Return index
                End If
            End If
        Next


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Eight Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Nine Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Ten Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Jack Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Queen Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.King Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Ace Then
                    Return index
                End If
            End If
        Next

        ' Reached only when no entry has Position equal to WhichBot, so 0 signals an empty hand.
        Return 0

    End Function

    ''' <summary>
    ''' True as soon as any card the bot holds is in WhichSuit; unlike the index helpers it answers
    ''' with a Boolean, so no 0 sentinel is involved.
    ''' </summary>
    Public Function CheckHasSuit(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Boolean

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = WhichSuit Then
                    Return True
                End If
            End If
        Next
        Return False

    End Function


    ''' <summary>
    ''' Finds the first index the bot holds in the led suit, taken from ModVars.FirstCard, whose
    ''' Value is above CardPlayed's; CardPlayed supplies only the Value to beat, and 0 means nothing
    ''' in the led suit is higher.
    ''' </summary>
    Public Function GetCardLowestOverCardPlayed(ByVal WhichBot As ModVars.Players, ByVal CardPlayed As Short) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = Cards(ModVars.FirstCard).TheSuit Then
                    If Cards(index).Value > Cards(CardPlayed).Value Then
                        Return index
                    End If
                End If
            End If
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Returns the first index in WhichSuit that the bot holds, so lowest here means earliest in
    ''' Cards order rather than the result of a Value comparison; 0 when the suit is void.
    ''' </summary>
    Public Function GetLowestCardSuit(ByVal WhichBot As ModVars.Players, ByVal TheSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = TheSuit Then
                    Return index
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Like GetCardLowestOverCardPlayed, but the suit is passed in separately from the card to
    ''' beat; returns the first index in WhichSuit whose Value exceeds that card's, or 0.
    ''' </summary>
    Public Function GetCardBeatPrevious(ByVal WhichBot As ModVars.Players, ByVal WhichCard As Short, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = WhichSuit Then
                    If Cards(index).Value > Cards(WhichCard).Value Then
                        Return index
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Same shape as CheckForAce for rank Two: the bot's Two of WhichSuit, or 0.
    ''' </summary>
    Public Function CheckForTwo(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Two Then
                    If Cards(index).TheSuit = WhichSuit Then
                        Return index
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' The bot's Three of WhichSuit, or 0.
    ''' </summary>
    Public Function CheckForThree(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Three Then
                    If Cards(index).TheSuit = WhichSuit Then
                        Return index
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' The bot's Four of WhichSuit, or 0.
    ''' </summary>
    Public Function CheckForFour(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits) As Short

        Dim index As Short


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Four Then
                    If Cards(index).TheSuit = WhichSuit Then
                        Return index
                    End If
                End If
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Scans down from 52 so the first match is the highest index the bot holds in CardPlayed's
    ''' suit with a lower Value than CardPlayed; 0 when no such card is held.
    ''' </summary>
    Public Function HighestCardUnderCardPlayed(ByVal WhichBot As ModVars.Players, ByVal CardPlayed As Short) As Short

        Dim index As Integer


        For index = 52 To 1 Step -1

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = Cards(CardPlayed).TheSuit Then
                    If Cards(index).Value < Cards(CardPlayed).Value Then
                        Return index
                    End If
                End If
            End If
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Ranks from Ace down to Two, and within a rank the first index wins. An empty hand gives 0.
    ''' </summary>
    Public Function GetHighestCardHand(ByVal WhichBot As ModVars.Players) As Short

        Dim index As Short

        ' For a hand holding only a King and a Two, the Ace pass finds nothing and the King pass
        ' returns the King's index before the Two is ever examined.
        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Ace Then
                    Return index
                End If
            End If
        Next


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.King Then
                    Return index
                End If
            End If
        Next


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Queen Then
                    Return index
                End If
            End If
        Next


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Jack Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Ten Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Nine Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Eight Then
                    Return index
                End If
            End If
        Next


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Seven Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Six Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Five Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Four Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Three Then
                    Return index
                End If
            End If
        Next

        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).Value = ModVars.ValueForPlaying.Two Then
                    Return index
                End If
            End If
        Next

        ' Reached only when the bot holds no cards at all.
        Return 0

    End Function
    ''' <summary>
    ''' Compares the trick's first two cards with the lower Value winning: True only when the second
    ''' card follows the first card's suit and is lower; an off-suit second card gives False.
    ''' </summary>
    Public Function SecondBeatsFirstLose() As Boolean

        If Cards(ModVars.FirstCard).TheSuit = Cards(ModVars.SecondCard).TheSuit Then

            If Cards(ModVars.SecondCard).Value < Cards(ModVars.FirstCard).Value Then          'Second Beats First

                Return True

            Else

                Return False

            End If

        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Same rule for the third card against the first; a led heart Nine and a third heart Four give
    ''' True, while a spade as third card gives False.
    ''' </summary>
    Public Function ThirdBeatsFirstLose() As Boolean

        If Cards(ModVars.FirstCard).TheSuit = Cards(ModVars.ThirdCard).TheSuit Then

            If Cards(ModVars.ThirdCard).Value < Cards(ModVars.FirstCard).Value Then

                Return True

            Else

                Return False

            End If

        Else
            Return False

        End If


    End Function

    ''' <summary>
    ''' True when the first card is lower within a shared suit, and also whenever the second card is
    ''' in another suit, because the test inside the Else branch is the outer condition negated.
    ''' </summary>
    Public Function FirstBeatsSecondLose() As Boolean

        If Cards(ModVars.FirstCard).TheSuit = Cards(ModVars.SecondCard).TheSuit Then

            If Cards(ModVars.FirstCard).Value < Cards(ModVars.SecondCard).Value Then

                Return True

            Else

                Return False

            End If
        Else

            If Cards(ModVars.FirstCard).TheSuit <> Cards(ModVars.SecondCard).TheSuit Then

                Return True

            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' With second and third in one suit, True when the third is lower. Otherwise the answer turns
    ''' on the second card: hearts led, a heart Seven second and a spade third give False, while a
    ''' club second and a spade third give True.
    ''' </summary>
    Public Function ThirdBeatsSecondLose() As Boolean

        If Cards(ModVars.SecondCard).TheSuit = Cards(ModVars.ThirdCard).TheSuit Then

            If Cards(ModVars.ThirdCard).Value < Cards(ModVars.SecondCard).Value Then          'Third Beats Second

                Return True

            Else

                Return False

            End If

        Else

            If Cards(ModVars.SecondCard).TheSuit <> Cards(ModVars.FirstCard).TheSuit Then
                Return True
            End If

        End If

        Return False

    End Function

    ''' <summary>
    ''' True when the first card is lower within a shared suit, and whenever the third card is off
    ''' the first card's suit, since the Else test always holds there.
    ''' </summary>
    Public Function FirstBeatsThirdLose() As Boolean

        If Cards(ModVars.FirstCard).TheSuit = Cards(ModVars.ThirdCard).TheSuit Then

            If Cards(ModVars.FirstCard).Value < Cards(ModVars.ThirdCard).Value Then

                Return True

            Else

                Return False

            End If

        Else

            If Cards(ModVars.ThirdCard).TheSuit <> Cards(ModVars.FirstCard).TheSuit Then
                Return True
            End If

        End If

        Return False

    End Function

    ''' <summary>
    ''' The outer test asks whether the second card followed the led suit, not whether second and
    ''' third match. If it did, True whenever the second card's Value is below the third's, whatever
    ''' the third's suit; hearts led, a heart Five second and a heart Nine third give True. If it
    ''' did not, True only when the third card is also off the led suit.
    ''' </summary>
    Public Function SecondBeatsThirdLose() As Boolean

        If Cards(ModVars.FirstCard).TheSuit = Cards(ModVars.SecondCard).TheSuit Then

            If Cards(ModVars.SecondCard).Value < Cards(ModVars.ThirdCard).Value Then

                Return True

            Else

                Return False

            End If

        Else

            If Cards(ModVars.ThirdCard).TheSuit <> Cards(ModVars.FirstCard).TheSuit Then
                Return True
            End If

        End If

        Return False

    End Function

    ''' <summary>
    ''' Declared without an As clause, so the index comes back as an Object. The bot's Ace of
    ''' WhichSuit is preferred wherever it sits in Cards; without one, the downward pass supplies
    ''' the answer.
    ''' </summary>
    Public Function GetHighestCardSuit(ByVal WhichBot As ModVars.Players, ByVal WhichSuit As ModVars.Suits)

        Dim index As Integer


        For index = 1 To 52

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = WhichSuit Then
                    If Cards(index).Value = ModVars.ValueForPlaying.Ace Then
                        Return index
                    End If
                End If
            End If
        Next

        ' Starting at 52 makes the last entry of the suit in Cards order win; 0 follows only when
        ' the suit is void.
        For index = 52 To 1 Step -1

            If Cards(index).Position = WhichBot Then
                If Cards(index).TheSuit = WhichSuit Then
                    Return index
                End If
            End If
        Next
        Return 0

    End Function


End Module
