Public Class Form4

    ''' <summary>
    ''' Tag holds the index of the colorname setting in Form1.Zcvar; a colour button appends
    ''' its code (its caption, ^0 to ^7) to that setting's text.
    ''' </summary>
    Private Sub Szinkod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Form1.Zcvar(Me.Tag).textbox.Text &= sender.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
