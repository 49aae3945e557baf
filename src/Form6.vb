''' <summary>
''' Clicking Button1 shows the default instance of Form5, whose chart the tests inspect.
''' </summary>
Public Class Form6

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form5.Show()
    End Sub
End Class
