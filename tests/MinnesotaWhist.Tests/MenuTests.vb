Imports MinnesotaWhist.My

Public Class MenuTests

    Public Sub New()
        Forget()
    End Sub

    <Fact>
    Public Sub ChangeNamesSavesAndShowsEachName()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         ' No button reads a name, so Answer types each name into the input box
                         ' and presses OK.
                         Answers = New Queue(Of String)({"Ann", "Will", "Nora", "Ed"})
                         T.EnterYourNameToolStripMenuItem.PerformClick()
                         T.EnterWestNameToolStripMenuItem.PerformClick()
                         T.EnterNorthNameToolStripMenuItem.PerformClick()
                         T.EnterEastNameToolStripMenuItem.PerformClick()
                         Assert.Equal({"Ann", "Will", "Nora", "Ed"}, {T.LblSname.Text, T.lblWname.Text, T.LbNName.Text, T.LblEName.Text})

                         ' Restart drops the default Table so a new one loads, and the names can
                         ' only come back from the saved settings.
                         T = Restart()
                         Dim Saved As New MySettings()
                         Assert.Equal({"Ann", "Will", "Nora", "Ed"}, {Saved.PlayerName, Saved.WestName, Saved.PartnerName, Saved.EastName})
                         Assert.Equal({"Ann", "Will", "Nora", "Ed"}, {T.LblSname.Text, T.lblWname.Text, T.LbNName.Text, T.LblEName.Text})
                     End Sub)
    End Sub

    <Fact>
    Public Sub OptionsSaveSpeedAndSound()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Captions.Clear()
                         ' From a new user's settings: each at its default and never assigned.
                         For Each Setting As Configuration.SettingsProperty In MySettings.Default.Properties
                             MySettings.Default.PropertyValues.Remove(Setting.Name)
                             MySettings.Default.PropertyValues.Add(New Configuration.SettingsPropertyValue(Setting))
                         Next
                         T.SlowToolStripMenuItem.PerformClick()
                         ' Each option is read back through a new MySettings, so it must have been
                         ' saved and not only set.
                         Assert.Equal(500, New MySettings().Speed)
                         T.FastToolStripMenuItem.PerformClick()
                         Assert.Equal(100, New MySettings().Speed)
                         T.MediumToolStripMenuItem.PerformClick()
                         Assert.Equal(250, New MySettings().Speed)
                         T.NoSoundToolStripMenuItem.PerformClick()
                         Assert.True(New MySettings().NoSound)
                         T.FullSoundToolStripMenuItem.PerformClick()
                         Assert.False(New MySettings().NoSound)
                         ' A setting still at its default is saved as its default, not as a blank.
                         Dim Saved As New MySettings()
                         Assert.Equal({"Player", "West"}, {Saved.PlayerName, Saved.WestName})
                         ' Captions holds every dialog answered, in order: one confirmation for
                         ' each option and nothing else.
                         Assert.Equal({"Cards play slowly", "Cards play faster", "Cards at medium speed", "Cards play with no sound", "Full sound effects."}, Captions)
                     End Sub)
    End Sub

    <Fact>
    Public Sub StatisticsShowAndDeleteTheCounts()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Assert.Equal(Keys.F2, T.NewGameToolStripMenuItem1.ShortcutKeys)
                         Assert.Equal(Keys.F4, T.ViewCardsPlayedToolStripMenuItem.ShortcutKeys)
                         MySettings.Default.NumGameWonYou = 3
                         MySettings.Default.NumGamesWonThem = 5
                         MySettings.Default.Save()
                         T.NumberWonLostToolStripMenuItem.PerformClick()
                         ' Messages holds each message box's text, which Player reads from the
                         ' dialog's msgbox_text field.
                         Assert.Equal("Your team has won games 3 against their team with 5", Messages.Last())

                         ' No leaves both counts as they were: 3 + 5 = 8.
                         Answers.Enqueue("No")
                         T.DeleteStatisticsToolStripMenuItem.PerformClick()
                         Assert.Equal(8, New MySettings().NumGameWonYou + New MySettings().NumGamesWonThem)
                         Answers.Enqueue("Yes")
                         T.DeleteStatisticsToolStripMenuItem.PerformClick()
                         Assert.Equal({0, 0}, {New MySettings().NumGameWonYou, New MySettings().NumGamesWonThem})
                     End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksAndNoKeepsTheGameOpen()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         ' The leave question is asked twice, once by the Exit item and once when
                         ' Close is called. Answering No both times must leave the table shown and
                         ' not disposed.
                         Answers = New Queue(Of String)({"No", "No"})
                         T.ExitToolStripMenuItem1.PerformClick()
                         T.Close()
                         Assert.Equal(2, Messages.Where(Function(m) m.EndsWith("are you sure you want to leave the game?")).Count())
                         Assert.True(T.Visible)
                         Assert.False(T.IsDisposed)
                     End Sub)
    End Sub

End Class
