''' <summary>
''' The main menu and the application's main form. It is only hidden while the other screens are
''' open, never disposed, so that closing it ends the program.
''' </summary>
Public Class Intro

    Private Sub TeamSelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamSelectButton.Click
        TeamSelect.Show()
        Me.Hide()
    End Sub

    Private Sub CreatorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreatorButton.Click
        Creator.Show()
        Me.Hide()
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        If MsgBox("Are you sure you want to exit?", MsgBoxStyle.YesNo, "PELNORIX Hockey") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
