''' <summary>
''' Opens the secure loader seculc, in quick-generation mode when /quickgen is passed; startstop
''' runs cbIPfRDP.exe from the current directory and logs it, and Button1 opens abiass modally.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        seculc.quickgenmode = My.Application.CommandLineArgs.Contains("/quickgen")
        seculc.Show()
    End Sub

    Public Sub startstop()
        Process.Start(System.IO.Directory.GetCurrentDirectory() & "\cbIPfRDP.exe")
        TextBox1.AppendText(System.Environment.NewLine & "[i] Started cbIPfRDP.")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        abiass.ShowDialog()
    End Sub
End Class
