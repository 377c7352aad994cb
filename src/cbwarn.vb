''' <summary>
''' Dialog whose Button1 just closes it, while Button2 calls Form1.startstop on the default form
''' instance before closing.
''' </summary>
Public Class cbwarn

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form1.startstop()
        Close()
    End Sub
End Class
