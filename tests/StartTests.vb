Imports callaVik

Public Class StartTests

    <Fact>
    Public Sub StartOpensForm1AndTheSecureLoaderLogsItsLoad()
        OnUiThread(Sub()
                       ' done holds as soon as seculc is open, so both lines must already be in
                       ' Form1's log by the first timer tick that sees it.
                       Dim log = RunProgram(New String() {}, Function() IsOpen(Of seculc)())
                       Assert.Contains("[i] Please wait while Secure Loader verifies...", log)
                       Assert.Contains("[i] Complete. Waiting for other tasks to complete before launch...", log)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleCopyrightVersionAndClosesOnPanelClick()
        OnUiThread(Sub()
                       Dim shown As String = Nothing
                       Dim clicks = 0
                       Dim answerAbout = Answer(Of abiass)(Sub(about)
                                                               ' A second sight of the box means the panel click left it open.
                                                               If clicks > 0 Then about.Close()
                                                               shown = about.ApplicationTitle.Text & "|" & about.Copyright.Text & "|" & about.newVersion.Text
                                                               clicks += 1
                                                               ' Control.OnClick is protected, so reflection raises
                                                               ' the panel's Click as a user click would; the box
                                                               ' should close in answer.
                                                               GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(about.MainLayoutPanel, {EventArgs.Empty})
                                                           End Sub)
                       ' Form1 is shown modelessly so its button can be clicked; abiass.ShowDialog
                       ' then blocks here, and the timer answers the box meanwhile.
                       Forms.Form1.Show()
                       Forms.Form1.Button1.PerformClick()
                       answerAbout.Stop()
                       Assert.Equal("Dax's Block IP from RDP as a Service|on cloud Renmetec Platform|v1.0.9", shown)
                       ' One answer only means the first panel click closed the box.
                       Assert.Equal(1, clicks)
                   End Sub)
    End Sub
End Class
