' Checks the application's executable against a published list of allowed MD5 hashes before the
' main form is started. On load, the form shows progress in Form1's log, animates a "Please wait"
' label with Timer1, and uses Timer2 to delay the check by a few ticks. The check then does one of
' two things: in quick-generation mode it appends the hash to a local list, and otherwise it
' downloads the list from the configured URL and looks for the hash in it. On a match it calls
' Form1.startstop and fades this form out with fout; on a miss it shows the cbwarn dialog and
' closes.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class seculc
    ''' <summary>
    ''' When True, authate only records the hash and skips the download and the comparison.
    ''' </summary>
    Public quickgenmode = False
    Public Sub authate()
        Form1.TextBox1.AppendText(System.Environment.NewLine & "[>] Authate")
        Debug.Print("authate")
        Debug.Print("md5")
        ' The result is 32 uppercase hex characters, because CreateMD5StringFromFile formats each
        ' of the 16 MD5 bytes with "X2".
        Dim hash As String = CreateMD5StringFromFile(System.IO.Directory.GetCurrentDirectory() & "\cbIPfRDP.exe")
        If quickgenmode = True Then
            Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] QuickGen for NextGen.wfb loaded...")
            ' The path is relative, so the file lands in the process's current directory, and each
            ' run adds one new line to it.
            My.Computer.FileSystem.WriteAllText(
    "nextgen.wfb", System.Environment.NewLine & hash, True)
            MsgBox("QuickGen Mode success")
            Close()
        Else
            Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Not QuickGen, starting auth.")

            Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Checking directories...")
            Try
                ' A stale copy is removed first because DownloadFile, called without an overwrite
                ' flag, throws if the target file already exists.
                If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\cbip.wfb") Then

                    'If they do, delete them. 
                    Try
                        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\cbip.wfb")
                    Catch ex As Exception

                        'If the file try fails to delete the file... Was this program already running by chance? 
                    End Try
                Else
                    'Do nothing. Begin download.
                End If
                Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Begin verification...")

                Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Connecting to cloud Verdane servers...")

                My.Computer.Network.DownloadFile(My.Settings.nextgenurl, My.Computer.FileSystem.SpecialDirectories.Temp & "\cbip.wfb")
                Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Checking against db...")


                Dim hashList As String = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.Temp & "\cbip.wfb")
                Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Verify...")

                ' This is a plain case-sensitive substring test, so the list must hold hashes in
                ' uppercase; the hash can sit anywhere in the file, with any separators.
                If hashList.Contains(hash) Then
                    Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Verified successfully, launching now.")
                    Form1.startstop()
                    fout.Start()
                Else
                    Form1.TextBox1.AppendText(System.Environment.NewLine & "[X] Couldn't verify this version. showing warning")

                    Dim warning = New cbwarn
                    warning.ShowDialog()
                    Close()
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Streams the file through MD5 with read sharing allowed, so a file another process has open
    ''' for reading can still be hashed.
    ''' </summary>
    Private Shared Function CreateMD5StringFromFile(ByVal Filename As String) As String

        Dim md5 As MD5 = MD5.Create()

        Dim hash As Byte() = Nothing
        Dim sb As New StringBuilder

        Using fStream As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.Read)

            hash = md5.ComputeHash(fStream)

        End Using

        For Each b As Byte In hash
            sb.Append(b.ToString("X2"))
        Next

        Return sb.ToString()

    End Function
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        ' Tags 0 to 4 pick the dot pattern. At Tag 5 the Else branch leaves the text unchanged and
        ' resets Tag to 0, and the increment below then makes it 1, so the cycle repeats from
        ' "Please wait".
        If newVersion.Tag = 0 Then newVersion.Text = "Please wait..." _
                Else If newVersion.Tag = 1 Then newVersion.Text = "Please wait" _
                Else If newVersion.Tag = 2 Then newVersion.Text = "Please wait." _
                Else If newVersion.Tag = 3 Then newVersion.Text = "Please wait.." _
                Else If newVersion.Tag = 4 Then newVersion.Text = "Please wait..." _
                Else newVersion.Tag = 0


        newVersion.Tag += 1


    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick


        Debug.Print("[i] authenticate")
        ' With Tag starting at 0, the first two ticks only increment it, and the third tick stops
        ' the timer and runs authate once.
        If Timer2.Tag = 2 Then
            Debug.Print("[i] authenticating....")
            Timer2.Stop()
            authate()

        Else
            Debug.Print("[i] authenticate")
            Timer2.Tag += 1

        End If
    End Sub

    Private Sub seculc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Please wait while Secure Loader verifies...")
        Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Updating...")
        ' Both tags must be numeric before the timers start, because the tick handlers compare and
        ' add to them.
        Timer2.Tag = 0
        newVersion.Tag = 0
        Timer1.Start()
        Timer2.Start()
        Location = Form1.Location
        Form1.TextBox1.AppendText(System.Environment.NewLine & "[i] Complete. Waiting for other tasks to complete before launch...")
    End Sub

    Private Sub fout_Tick(sender As Object, e As EventArgs) Handles fout.Tick
        ' Each tick lowers opacity by 0.024, so fading from full opacity takes about 42 ticks
        ' before the form closes.
        If Opacity = 0 Then Close() Else : Opacity = Opacity - 0.024

    End Sub
End Class
