' Stand-in for cbIPfRDP, the program that callaVik verifies and launches. It only notes in
' cbIPfRDP.log, in its current directory, that it was started.
Module Program
    Sub Main()
        System.IO.File.AppendAllText("cbIPfRDP.log", DateTime.Now.ToString("s") & " cbIPfRDP started" & Environment.NewLine)
    End Sub
End Module
