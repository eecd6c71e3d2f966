''' <summary>
''' Loads the embedded rules resource as rich text into GameRules when shown, and closes on
''' BtnClose.
''' </summary>
Public Class Help1

    Private Sub Help1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GameRules.Rtf = My.Resources.MinnisotaWhistRules

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        Close()

    End Sub

End Class
