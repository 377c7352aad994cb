Imports System.IO
Imports callaVik

' Each test runs in a new folder holding the cbIPfRDP stand-in as cbIPfRDP.exe, with nextgenurl
' pointed at a hash list the test writes there.
Public Class SecureLoaderTests
    ''' <summary>
    ''' Uppercase hex MD5 of the copied cbIPfRDP.exe with the dashes removed, so bytes 0A 1B give
    ''' "0A1B"; the lowercase listing test expects a warning, so only this uppercase form counts as
    ''' listed.
    ''' </summary>
    Private ReadOnly hash As String

    Public Sub New()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cbIPfRDP.exe"), Path.Combine(folder, "cbIPfRDP.exe"))
        ' Form1.startstop and the hash-list paths resolve against the current directory, which is
        ' shared by the whole process, so tests must not run side by side.
        Directory.SetCurrentDirectory(folder)
        Using md5 = Security.Cryptography.MD5.Create()
            hash = BitConverter.ToString(md5.ComputeHash(File.ReadAllBytes("cbIPfRDP.exe"))).Replace("-", "")
        End Using
    End Sub

    Private Sub PublishList(list As String)
        File.WriteAllText("nextgen.inf", list)
        ' The changed setting stays on the shared default settings instance and is never put back,
        ' so each test must publish its own list before running the program.
        Global.callaVik.My.MySettings.Default("nextgenurl") = New Uri(Path.GetFullPath("nextgen.inf")).AbsoluteUri
    End Sub

    <Fact>
    Public Sub ListedHashLaunchesCbIPfRDPAndTheSplashFadesOut()
        ' A dummy first line means the real hash has to be found on a later line of the list, not
        ' only on the first.
        PublishList("0123456789ABCDEF0123456789ABCDEF" & Environment.NewLine & hash)
        OnUiThread(Sub()
                       Dim log = RunProgram(New String() {}, Function() File.Exists("cbIPfRDP.log") AndAlso Not IsOpen(Of seculc)())
                       Assert.Contains("[i] Verified successfully, launching now.", log)
                       Assert.Contains("cbIPfRDP started", File.ReadAllText("cbIPfRDP.log"))
                   End Sub)
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub UnlistedHashWarnsAndOnlyYesLaunches(yes As Boolean)
        ' The list holds only the lowercase form of the hash, which the test expects not to match.
        PublishList(hash.ToLowerInvariant())
        OnUiThread(Sub()
                       Dim warned = False
                       ' The cbwarn dialog is modal, so it is answered from a timer; Button2
                       ' stands for yes and Button1 for no.
                       Dim answerWarning = Answer(Of cbwarn)(Sub(warning)
                                                                 warned = True
                                                                 If yes Then warning.Button2.PerformClick() Else warning.Button1.PerformClick()
                                                             End Sub)
                       Dim log = RunProgram(New String() {}, Function() warned AndAlso Not IsOpen(Of seculc)())
                       answerWarning.Stop()
                       Assert.Contains("[X] Couldn't verify this version. showing warning", log)
                       Assert.Equal(yes, log.Contains("[i] Started cbIPfRDP."))
                       ' Process.Start returns before the child writes its log, so messages are
                       ' pumped until the file appears, for up to ten seconds.
                       If yes Then Assert.True(PumpUntil(Function() File.Exists("cbIPfRDP.log")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub QuickGenAppendsTheHashToNextgenWfbAndClosesTheSplash()
        OnUiThread(Sub()
                       Dim answerMessage = Answer(Of Form)(Sub(message)
                                                               ' Answer(Of Form) sees every open form, Form1
                                                               ' included, so the type name picks out the message
                                                               ' box alone.
                                                               If message.GetType().Name = "MessageBoxForm" Then message.Close()
                                                           End Sub)
                       ' Form1_Load turns /quickgen into seculc.quickgenmode; the run is done once
                       ' nextgen.wfb exists and seculc has closed.
                       Dim log = RunProgram(New String() {"/quickgen"}, Function() File.Exists("nextgen.wfb") AndAlso Not IsOpen(Of seculc)())
                       answerMessage.Stop()
                       Assert.Contains("[i] QuickGen for NextGen.wfb loaded...", log)
                       Assert.EndsWith(Environment.NewLine & hash, File.ReadAllText("nextgen.wfb"))
                   End Sub)
    End Sub
End Class
