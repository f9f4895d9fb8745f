Public Class MainMenu

    ''' <summary>
    ''' Opens the Worker form, where the menu entry is put together and its .reg files written.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.Worker.Show()
    End Sub

End Class
