Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        applyConfig()
    End Sub

    Private Sub addline(ByVal str As String)
        ' Prepends a line break, so appending to an empty box leaves a blank first line.
        ConfigFile.Text &= vbCrLf & str
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
