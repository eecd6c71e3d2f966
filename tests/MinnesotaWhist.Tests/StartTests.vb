Public Class StartTests

    <Fact>
    Public Sub StartShowsRegisterThenTheTable()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Assert.Contains("Minnesota Whist Registration", Captions)
                         Assert.False(Global.MinnesotaWhist.My.MySettings.Default.Registered)
                         Assert.Equal("Player", T.LblSname.Text)
                         Assert.Equal("West", T.lblWname.Text)
                         Assert.Equal("North", T.LbNName.Text)
                         Assert.Equal("East", T.LblEName.Text)
                         Assert.StartsWith("Player welcome", T.LblInfo.Text)
                         Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.Equal(Players.TheDeck, Cards(i).Position))
                         Assert.All(Enumerable.Range(1, 52), Sub(i) Assert.True(TheCards(i).Visible))
                     End Sub)
    End Sub

End Class
