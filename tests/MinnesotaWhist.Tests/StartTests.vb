Imports MinnesotaWhist.My

Public Class StartTests

    Public Sub New()
        ' xUnit makes a new instance for each test, so Forget runs before every one.
        Forget()
    End Sub

    <Fact>
    Public Sub StartShowsRegisterThenTheTable()
        OnGameThread(Sub()
                         Dim T = Restart()
                         ' Single requires exactly one caption, the registration window's, and the
                         ' settings still read as unregistered.
                         Assert.Equal("Minnesota Whist Registration", Captions.Single())
                         Assert.False(MySettings.Default.Registered)
                         ' The four seat labels and the welcome line come from the names saved in
                         ' settings.
                         Assert.Equal(MySettings.Default.PlayerName, T.LblSname.Text)
                         Assert.Equal(MySettings.Default.WestName, T.lblWname.Text)
                         Assert.Equal(MySettings.Default.PartnerName, T.LbNName.Text)
                         Assert.Equal(MySettings.Default.EastName, T.LblEName.Text)
                         Assert.StartsWith(MySettings.Default.PlayerName + " welcome", T.LblInfo.Text)
                         ' At start every card is in the deck and visible.
                         Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.Equal(Players.TheDeck, Cards(i).Position))
                         Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.True(TheCards(i).Visible))
                     End Sub)
    End Sub

End Class
