''' <summary>
''' Opens the About box and the Help dialog from the table's menus on the game thread and checks
''' what each shows. The About labels come from the assembly's title, version and description. The
''' Help dialog's rules text is read through OnDialog while Player answers it.
''' </summary>
Public Class DialogTests

    Public Sub New()
        Forget()
    End Sub

    <Fact>
    Public Sub AboutShowsTitleVersionAndDescription()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         T.AboutToolStripMenuItem1.PerformClick()
                         Dim About = Global.MinnesotaWhist.My.MyProject.Forms.AboutBox1
                         Assert.True(About.Visible)
                         Assert.Equal("Minnesota Whist", About.LabelProductName.Text)
                         Assert.Equal("Version 1.0.0.0", About.LabelVersion.Text)
                         Assert.Contains("13 points", About.TextBoxDescription.Text)
                         About.OKButton.PerformClick()
                         Assert.True(About.IsDisposed)
                     End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheRulesAndCloses()
        OnGameThread(Sub()
                         Dim T = TheTable()
                         Dim Rules As String = Nothing
                         ' OnDialog runs inside Answer before any button is pressed, so the rules
                         ' text is captured while the Help dialog is still open.
                         OnDialog = Sub(Dialog) Rules = CType(Dialog, Global.MinnesotaWhist.Help1).GameRules.Text
                         T.HelpToolStripMenuItem.PerformClick()
                         Assert.Equal("Minnesota Whist Help", Captions.Last())
                         Assert.Contains("There are no trumps", Rules)
                         Assert.Contains("The first side to reach 13 points wins the game.", Rules)
                         ' \par is the rich-text paragraph mark, so its absence shows the rules
                         ' reach the box as text rather than as raw rich-text source.
                         Assert.DoesNotContain("\par", Rules)
                     End Sub)
    End Sub

End Class
