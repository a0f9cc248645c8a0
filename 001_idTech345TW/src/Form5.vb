Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hidden, not closed: Form1_Load fills Label1 once, and a closed window loses it.
        Me.Hide()
    End Sub
End Class
