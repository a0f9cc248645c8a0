Public Class Form3

    ''' <summary>
    ''' Shows the help text of one setting; the caller has set the window title.
    ''' </summary>
    Public Sub refresh1(ByVal cvarName As String, ByVal description As String)
        Label1.Text = cvarName
        TextBox1.Text = description
        Me.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
