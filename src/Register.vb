''' <summary>
''' Tells the player that this copy is not registered. It takes no key; closing it lets the game load.
''' </summary>
Public Class Register

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        Close()

    End Sub

End Class
