''' <summary>
''' The game's shared state (the seats, suits and values, the 52 cards and the cards of the trick)
''' and the routines that deal, bid, play the tricks and score each hand on the Table form.
''' </summary>
Module ModVars

    ''' <summary>
    ''' The seats in the order of play: each seat's left is the next one, its right the one before.
    ''' </summary>
    Public Enum Players
        South
        West
        North
        East
        TheDeck
    End Enum

    Public Enum Suits
        Diamonds
        Hearts
        Clubs
        Spades
    End Enum

    Public Enum ValueForPlaying
        Two = 2
        Three
        Four
        Five
        Six
        Seven
        Eight
        Nine
        Ten
        Jack
        Queen
        King
        Ace
    End Enum

    Public Structure PlayingCard
        Public Position As Players
        Public TheSuit As Suits
        Public Value As ValueForPlaying
        Public CardPlayed As Boolean
        Public CardImage As Image
        Public CardName As String
    End Structure

    ''' <summary>
    ''' Cards 1 to 52 are stored 13 to a suit, Two to Ace upward. Index 0 is the "no card" entry.
    ''' </summary>
    Public Cards(52) As PlayingCard
    Public TheCards(52) As PictureBox
    Public Card As PictureBox

    ''' <summary>The cards of the trick by place, as indexes into Cards.</summary>
    Public FirstCard, SecondCard, ThirdCard, FourthCard As Short

    Public DelayMS As Integer
    Public Dealer As Players
    Public PlayerLeading As Players
    Public PlayersTurn As Boolean
    Public PlayerIsBidding As Boolean
    Public ActionCompleted As Boolean
    Public PlayingToWin As Boolean
    Public GameStarted As Boolean

    ''' <summary>Index 1 is South and North, index 2 West and East.</summary>
    Public TeamPoints(2) As Integer
    Public TricksWon(2) As Integer

    ''' <summary>
    ''' Counts the games started. A wait that sees it change has had its game replaced by a new one.
    ''' </summary>
    Private GameNumber As Integer

    Private Class GameReplacedException
        Inherits Exception
    End Class

    Public Sub GetThePicCard()
        For i As Integer = 1 To 52
            Cards(i).CardImage = CType(My.Resources.ResourceManager.GetObject(CType((i - 1) Mod 13 + 2, ValueForPlaying).ToString & "Of" & CType((i - 1) \ 13, Suits).ToString), Image)
        Next
    End Sub

    Public Sub NameCards()
        For i As Integer = 1 To 52
            Cards(i).TheSuit = CType((i - 1) \ 13, Suits)
            Cards(i).Value = CType((i - 1) Mod 13 + 2, ValueForPlaying)
            Cards(i).CardName = Cards(i).Value.ToString & " of " & Cards(i).TheSuit.ToString
        Next
    End Sub

    ''' <summary>
    ''' Waits DelayMS milliseconds while the window keeps answering.
    ''' </summary>
    Public Sub PauseIt()
        Dim Game As Integer = GameNumber
        Dim EndTime As Date = Date.Now.AddMilliseconds(DelayMS)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < EndTime And Game = GameNumber
        If Game <> GameNumber Then Throw New GameReplacedException()
    End Sub

    ''' <summary>
    ''' Waits for the player's click (a card or Carry On) to set ActionCompleted.
    ''' </summary>
    Private Sub WaitForAction()
        Dim Game As Integer = GameNumber
        ActionCompleted = False
        Do Until ActionCompleted Or Game <> GameNumber
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        If Game <> GameNumber Then Throw New GameReplacedException()
    End Sub

    ''' <summary>
    ''' Lets South click a card and waits until card_Click has taken it.
    ''' </summary>
    Private Sub WaitForSouth()
        PlayersTurn = True
        Table.SetPlayerCursorToHand(True)
        WaitForAction()
        PlayersTurn = False
        Table.SetPlayerCursorToHand(False)
    End Sub

    Public Sub CardSndSlow()
        If Not My.Settings.NoSound Then
            My.Computer.Audio.Play(My.Resources.CardSound, AudioPlayMode.WaitToComplete)
        End If
    End Sub

    Public Sub PlayShuffle()
        If Not My.Settings.NoSound Then
            My.Computer.Audio.Play(My.Resources.ShuffleSound, AudioPlayMode.WaitToComplete)
        End If
    End Sub

    Public Function SeatName(ByVal Who As Players) As String
        Return Choose(Who + 1, My.Settings.PlayerName, My.Settings.WestName, My.Settings.PartnerName, My.Settings.EastName)
    End Function

    ''' <summary>
    ''' Lays the card face up on the table in front of Who.
    ''' </summary>
    Private Sub ShowCard(ByVal Who As Players, ByVal CardIndex As Short)
        Dim Box As PictureBox = {Table.SouthPlayed, Table.WestPlayed, Table.NorthPlayed, Table.EastPlayed}(Who)
        Box.Image = Cards(CardIndex).CardImage
        Box.Visible = True
        Box.BringToFront()
    End Sub

    Private Sub ClearTable()
        Table.SouthPlayed.Visible = False
        Table.WestPlayed.Visible = False
        Table.NorthPlayed.Visible = False
        Table.EastPlayed.Visible = False
    End Sub

    ''' <summary>
    ''' Plays hands until a side has 13 points, then counts the game won in the statistics.
    ''' </summary>
    Public Sub PlayTheGame()
        GameNumber += 1
        Dim Game As Integer = GameNumber
        GameStarted = True
        ' Nothing waits on the player now: a game this one replaces may have been waiting.
        PlayersTurn = False
        PlayerIsBidding = False
        Table.CmdNextTrick.Visible = False
        TeamPoints(1) = 0
        TeamPoints(2) = 0
        Table.PrintUnits()
        Table.LblTarget.Text = "Target 13 Points"
        Table.StatusArea.Clear()

        Try
            Do While TeamPoints(1) < 13 And TeamPoints(2) < 13
                For i As Integer = 1 To 52
                    Cards(i).Position = Players.TheDeck
                    Cards(i).CardPlayed = False
                Next
                TricksWon(1) = 0
                TricksWon(2) = 0
                Table.LblYourTricks.Text = "Your Tricks: 0"
                Table.LblTheirTricks.Text = "Their Tricks: 0"
                Table.LblLowHigh.Text = "Playing Win/Lose"
                ClearTable()
                PlayShuffle()
                Table.SortDeck()
                Table.DealerSouth.Visible = (Dealer = Players.South)
                Table.DealerWest.Visible = (Dealer = Players.West)
                Table.DealerNorth.Visible = (Dealer = Players.North)
                Table.DealerEast.Visible = (Dealer = Players.East)
                Table.UpdateStatus(SeatName(Dealer) + " deals.")

                Table.DealTheCards()
                ' A new game started during the hand has played in its place.
                If Game <> GameNumber Then Exit Sub

                ScoreHand()
                Dealer = CType((Dealer + 1) Mod 4, Players)
            Loop
        Catch ex As GameReplacedException
            ' A new game has taken this one's place and has been played to its end.
            Exit Sub
        End Try

        GameStarted = False
        If TeamPoints(1) >= 13 Then
            My.Settings.NumGameWonYou += 1
            Table.LblInfo.Text = My.Settings.PlayerName + " your team has won the game!"
        Else
            My.Settings.NumGamesWonThem += 1
            Table.LblInfo.Text = My.Settings.PlayerName + " their team has won the game."
        End If
        My.Settings.Save()
        MessageBox.Show(Table.LblInfo.Text, "Game Over", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' True when Who holds 13 or more high card points (ace 4, king 3, queen 2, jack 1).
    ''' </summary>
    Public Function BidsHigh(ByVal Who As Players) As Boolean
        Dim Points As Integer = 0
        For i As Integer = 1 To 52
            If Cards(i).Position = Who And Cards(i).Value >= ValueForPlaying.Jack Then
                Points += Cards(i).Value - ValueForPlaying.Ten
            End If
        Next
        Return Points >= 13
    End Function

    ''' <summary>
    ''' South bids by clicking a card: a black card makes card_Click play the hand high. After a red
    ''' bid West, North and East bid in turn; the first black card wins the bid and the seat to its
    ''' right leads. When all four are red the hand is played low and the dealer's left leads.
    ''' </summary>
    Public Sub Bids()
        Table.LblInfo.Text = My.Settings.PlayerName + " please bid: click a black card to play high or a red card to play low."
        PlayerIsBidding = True
        WaitForSouth()
        ' A black card: card_Click has played the hand already.
        If PlayingToWin Then Exit Sub

        Table.UpdateStatus(My.Settings.PlayerName + " bids low.")
        For Each Who As Players In {Players.West, Players.North, Players.East}
            Dim High As Boolean = BidsHigh(Who)
            Dim BidCard As Short = GetLowestCardColorSuits(Who, Not High)
            If BidCard = 0 Then
                BidCard = GetLowestCardColorSuits(Who, High)
            End If
            ShowCard(Who, BidCard)
            Table.UpdateStatus(SeatName(Who) + " bids the " + Cards(BidCard).CardName)
            PauseIt()
            If Cards(BidCard).TheSuit = Suits.Clubs Or Cards(BidCard).TheSuit = Suits.Spades Then
                Table.LblLowHigh.Text = "Playing to Win"
                Table.LblInfo.Text = SeatName(Who) + " has bid to play high."
                PlayTrick(CType((Who + 3) Mod 4, Players), True)
                Exit Sub
            End If
        Next
        Table.LblLowHigh.Text = "Playing to Lose"
        Table.LblInfo.Text = "All bids are red: the hand is played low."
        PlayTrick(CType((Dealer + 1) Mod 4, Players), False)
    End Sub

    ''' <summary>
    ''' Plays the 13 tricks of the hand, played high or low, from Leader on; each trick's winner
    ''' leads the next.
    ''' </summary>
    Public Sub PlayTrick(ByVal Leader As Players, ByVal High As Boolean)
        PlayingToWin = High
        PlayersTurn = False
        Try
            For Trick As Integer = 1 To 13
                ClearTable()
                For Place As Integer = 1 To 4
                    Dim Who As Players = CType((Leader + Place - 1) Mod 4, Players)
                    If Who = Players.South Then
                        PlayerLeading = Leader
                        Table.LblInfo.Text = My.Settings.PlayerName + " it is your turn: click a card to play."
                        WaitForSouth()
                    ElseIf PlayingToWin Then
                        Select Case Place
                            Case 1 : StrategyFirstCardToWin(Who)
                            Case 2 : StrategySecondCardToWin(Who)
                            Case 3 : StrategyThirdCardToWin(Who)
                            Case 4 : StrategyFourthCardToWin(Who)
                        End Select
                    Else
                        Select Case Place
                            Case 1 : StrategyFirstCardLose(Who)
                            Case 2 : StrategySecondCardLose(Who)
                            Case 3 : StrategyThirdCardLose(Who)
                            Case 4 : StrategyFourthCardLose(Who)
                        End Select
                    End If
                Next

                Leader = TrickWinner(Leader)
                TricksWon(Leader Mod 2 + 1) += 1
                Table.LblYourTricks.Text = "Your Tricks: " + CStr(TricksWon(1))
                Table.LblTheirTricks.Text = "Their Tricks: " + CStr(TricksWon(2))
                Table.UpdateStatus(SeatName(Leader) + " wins the trick.", 2)
                Table.CmdNextTrick.Visible = True
                WaitForAction()
            Next
            ClearTable()
        Catch ex As GameReplacedException
            ' A new game has replaced this one; the click that started this hand ends here.
        End Try
    End Sub

    ''' <summary>
    ''' The seat whose card is the highest of the suit led; there are no trumps.
    ''' </summary>
    Public Function TrickWinner(ByVal Leader As Players) As Players
        Dim Played() As Short = {FirstCard, SecondCard, ThirdCard, FourthCard}
        Dim Best As Integer = 0
        For Place As Integer = 1 To 3
            If Cards(Played(Place)).TheSuit = Cards(FirstCard).TheSuit And Cards(Played(Place)).Value > Cards(Played(Best)).Value Then
                Best = Place
            End If
        Next
        Return CType((Leader + Best) Mod 4, Players)
    End Function

    ''' <summary>
    ''' Played high, a side with seven or more tricks scores one point a trick over six; played low,
    ''' such a side gives its opponents those points.
    ''' </summary>
    Public Sub ScoreHand()
        For Team As Integer = 1 To 2
            If TricksWon(Team) >= 7 Then
                If PlayingToWin Then
                    TeamPoints(Team) += TricksWon(Team) - 6
                Else
                    TeamPoints(3 - Team) += TricksWon(Team) - 6
                End If
            End If
        Next
        Table.PrintUnits()
    End Sub

    ''' <summary>
    ''' Who plays the card of the given place (1 to 4) in the trick: it leaves the hand, shows face up
    ''' on the table and is logged.
    ''' </summary>
    Public Sub PlayEm(ByVal Who As Players, ByVal Place As Integer)
        Dim Played As Short = CShort(Choose(Place, FirstCard, SecondCard, ThirdCard, FourthCard))
        PlayersTurn = False
        Cards(Played).Position = Players.TheDeck
        Cards(Played).CardPlayed = True
        TheCards(Played).Visible = False
        Select Case Who
            Case Players.South : Table.SortHandS()
            Case Players.West : Table.SortHandW()
            Case Players.North : Table.SortHandN()
            Case Players.East : Table.SortHandE()
        End Select
        ShowCard(Who, Played)
        Table.UpdateStatus(SeatName(Who) + ": " + Cards(Played).CardName)
        CardSndSlow()
        PauseIt()
    End Sub

End Module
