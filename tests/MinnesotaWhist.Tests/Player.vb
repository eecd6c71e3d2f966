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
    ''' <summary>The messages of the message boxes answered, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>South bids with a black card when True, with a red card when False.</summary>
    Public BidBlack As Boolean
    ''' <summary>Runs when South is asked to bid, before the bid card is clicked.</summary>
    Public OnBid As Action
    ''' <summary>Picks South's card in place of ChooseCard while it is set.</summary>
    Public Chooser As Func(Of Integer)
    ''' <summary>Runs on each dialog before it is answered.</summary>
    Public OnDialog As Action(Of Form)

    Private Work As New Concurrent.BlockingCollection(Of Action)
    Private GameThread As Threading.Thread
    Private WithEvents Clock As Timer
    Private Pending As Boolean
    Private LastMove As Date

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

    ''' <summary>
    ''' Closes the table and opens it again, as a restart of the program would.
    ''' </summary>
    Public Function Restart() As Table
        Global.MinnesotaWhist.My.MyProject.Forms.Table = Nothing
        Return TheTable()
    End Function

    ''' <summary>Forgets the answers, hooks and dialogs of the test before.</summary>
    Public Sub Forget()
        Answers.Clear()
        Captions.Clear()
        Messages.Clear()
        BidBlack = False
        OnBid = Nothing
        Chooser = Nothing
        OnDialog = Nothing
    End Sub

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
        Dim Message = Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Message IsNot Nothing Then Messages.Add(CStr(Message.GetValue(Dialog)))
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

    ''' <summary>
    ''' Each move is posted to run after the tick, as a click would arrive, since the timer does
    ''' not tick again while its own tick runs; like a person, it waits a moment between two moves.
    ''' </summary>
    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        If Pending OrElse (Date.Now - LastMove).TotalMilliseconds < 60 Then Return
        Dim T As Table = Global.MinnesotaWhist.My.MyProject.Forms.Table
        Dim Move As Action = Nothing
        Dim Dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(F) F.Visible AndAlso F.Modal)
        If Dialog IsNot Nothing Then
            Move = Sub() Answer(Dialog)
        ElseIf T.CmdNextTrick.Visible Then
            Move = Sub() T.CmdNextTrick.PerformClick()
        ElseIf PlayersTurn AndAlso Not ActionCompleted Then
            Move = Sub()
                       If PlayerIsBidding AndAlso OnBid IsNot Nothing Then OnBid()
                       If PlayersTurn Then ClickCard(If(Chooser Is Nothing, ChooseCard(), Chooser()))
                   End Sub
        End If
        If Move Is Nothing Then Return
        Pending = True
        Dim Target As Control = If(Dialog, T)
        Target.BeginInvoke(Sub()
                               Pending = False
                               LastMove = Date.Now
                               Move()
                           End Sub)
    End Sub

End Module
