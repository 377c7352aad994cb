' Forms under test run on a thread of their own: the default instances (My.Forms) are kept per
' thread, so every test starts with a new Form1, seculc and abiass, as the program does.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Ui
    Friend ReadOnly Property Forms As Global.callaVik.My.MyProject.MyForms
        Get
            Return Global.callaVik.My.MyProject.Forms
        End Get
    End Property

    Friend Sub OnUiThread(body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               Try
                                                   body()
                                               Catch ex As Exception
                                                   failure = ex
                                               Finally
                                                   For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                                                       open.Close()
                                                   Next
                                               End Try
                                           End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Friend Function PumpUntil(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ' Runs the program as its Main does, until done holds or the time is up, then closes Form1.
    ' Returns Form1's log when done held, Nothing when the time ran out.
    Friend Function RunProgram(args As String(), done As Func(Of Boolean), Optional seconds As Double = 20) As String
        Dim log As String = Nothing
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Dim watch = Answer(Of Global.callaVik.Form1)(Sub(main)
                                                         If done() Then log = main.TextBox1.Text
                                                         If log IsNot Nothing OrElse DateTime.Now > deadline Then main.Close()
                                                     End Sub)
        Global.callaVik.My.MyApplication.Main(args)
        watch.Stop()
        Return log
    End Function

    Friend Function IsOpen(Of T As Form)() As Boolean
        Return Application.OpenForms.OfType(Of T)().Any()
    End Function

    ' Answers each visible form of type T from a timer, so it also runs while a modal dialog
    ' holds the thread.
    Friend Function Answer(Of T As Form)(answerWith As Action(Of T)) As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each open In Application.OpenForms.OfType(Of T)().Where(Function(f) f.Visible).ToList()
                                       answerWith(open)
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function
End Module
