Public Class abiass
    Public productname = "callaVik"
    Public productvers = "v1.0.9"

    Private Sub abiass_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ApplicationTitle.Text = "Dax's Block IP from RDP as a Service"
        Copyright.Text = "on cloud Renmetec Platform"
        ' Replaces the designer text, so the label shows productvers alone, e.g. v1.0.9.
        newVersion.Text = productvers

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' The control box is hidden, so a panel click closes the form.
    ''' </summary>
    Private Sub MainLayoutPanel_Click(sender As Object, e As EventArgs) Handles MainLayoutPanel.Click
        Me.Close()
    End Sub
End Class
