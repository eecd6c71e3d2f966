Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays South on the game's own thread as a person would: it answers each dialog, bids, follows
''' suit and presses Carry On, on a timer that ticks while the game waits.
''' </summary>
Friend Module Player

    ''' <summary>The next dialogs' answers: a button's text, or the text to type into an input box.</summary>
    Public Answers As New Queue(Of String)
    ''' <summary>The titles of the dialogs answered, in order.</summary>
    Public Captions As New List(Of String)
    ''' <summary>South bids with a black card when True, with a red card when False.</summary>
    Public BidBlack As Boolean
    ''' <summary>Runs when South is asked to bid, before the bid card is clicked.</summary>
    Public OnBid As Action
    ''' <summary>Runs on each dialog before it is answered.</summary>
    Public OnDialog As Action(Of Form)

    Private Work As New Concurrent.BlockingCollection(Of Action)
    Private GameThread As Threading.Thread
    Private WithEvents Clock As Timer

    ''' <summary>
    ''' Runs Action on the one thread that owns the game's forms, and throws what it throws.
    ''' </summary>
    Public Sub OnGameThread(ByVal Action As Action)
        If GameThread Is Nothing Then
            GameThread = New Threading.Thread(Sub()
                                                  For Each Job In Work.GetConsumingEnumerable()
                                                      Job()
                                                  Next
                                              End Sub)
            GameThread.SetApartmentState(Threading.ApartmentState.STA)
            GameThread.IsBackground = True
            GameThread.Start()
            Work.Add(Sub()
                         Clock = New Timer With {.Interval = 20}
                         Clock.Start()
                     End Sub)
        End If
        Dim Failure As Exception = Nothing
        Dim Done As New Threading.ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Action()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         Done.Set()
                     End Try
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>
    ''' The table as the program shows it: the default instance, loaded once (its Register dialog
    ''' is closed as a player would close it).
    ''' </summary>
    Public Function TheTable() As Table
        Dim T As Table = Global.MinnesotaWhist.My.MyProject.Forms.Table
        If Not T.Visible Then T.Show()
        Return T
    End Function

    Public Sub ClickCard(ByVal Index As Integer)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(TheCards(Index), {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' South's card as a player picks it: the bid colour, else the suit led where held, else any.
    ''' </summary>
    Public Function ChooseCard() As Integer
        Dim Hand = Enumerable.Range(1, 52).Where(Function(i) Cards(i).Position = Players.South).ToList()
        Dim Wanted As Func(Of Integer, Boolean) = Function(i) True
        If PlayerIsBidding Then
            Wanted = Function(i) (Cards(i).TheSuit >= Suits.Clubs) = BidBlack
        ElseIf PlayerLeading <> Players.South Then
            Wanted = Function(i) Cards(i).TheSuit = Cards(FirstCard).TheSuit
        End If
        Return Hand.Where(Wanted).DefaultIfEmpty(Hand.First).First()
    End Function

    Private Iterator Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        For Each C As Control In Parent.Controls
            Yield C
            For Each Child In AllControls(C)
                Yield Child
            Next
        Next
    End Function

    Private Sub Answer(ByVal Dialog As Form)
        Captions.Add(Dialog.Text)
        If OnDialog IsNot Nothing Then OnDialog(Dialog)
        Dim Reply As String = If(Answers.Count > 0, Answers.Dequeue(), "OK")
        Dim Buttons = AllControls(Dialog).OfType(Of Button)().ToList()
        Dim Box = AllControls(Dialog).OfType(Of TextBox)().FirstOrDefault()
        If Box IsNot Nothing AndAlso Not Buttons.Any(Function(B) B.Text.Replace("&", "") = Reply) Then
            Box.Text = Reply
            Reply = "OK"
        End If
        Dim Pressed = Buttons.FirstOrDefault(Function(B) B.Text.Replace("&", "") = Reply)
        If Pressed Is Nothing Then Pressed = Buttons.First()
        Pressed.PerformClick()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each Dialog In Application.OpenForms.Cast(Of Form)().ToList()
            If Dialog.Visible AndAlso Dialog.Modal Then
                Answer(Dialog)
                Return
            End If
        Next
        Dim T As Table = Global.MinnesotaWhist.My.MyProject.Forms.Table
        If T.CmdNextTrick.Visible Then
            T.CmdNextTrick.PerformClick()
        ElseIf PlayersTurn Then
            If PlayerIsBidding AndAlso OnBid IsNot Nothing Then OnBid()
            ClickCard(ChooseCard())
        End If
    End Sub

End Module
