Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs a test body against the main window, created as the program creates it (My.Forms'
' default instance), on a thread of its own with a message loop kept going by the waits.
Friend Module FormRun

    Friend Sub WithForm(ByVal body As Action(Of DCBL_Gui))
        Dim failure As Exception = Nothing
        Dim runner As New Thread(
            Sub()
                Dim form As DCBL_Gui = Global.WindowsApplication1.My.MyProject.Forms.DCBL_Gui
                Try
                    form.Show()
                    Pump(300)
                    body(form)
                Catch ex As Exception
                    failure = ex
                Finally
                    form.Close()
                    Pump(300)
                End Try
            End Sub)
        runner.SetApartmentState(ApartmentState.STA)
        runner.IsBackground = True
        runner.Start()
        Assert.True(runner.Join(60000), "the form did not finish within a minute (a message box open?)")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Lets timers and events run for the given time.
    Friend Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ' Lets timers and events run until the condition holds, for ten seconds at most.
    Friend Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String)
        Dim until As Date = Date.Now.AddSeconds(10)
        While Not condition()
            Assert.True(Date.Now < until, "timed out waiting for " & what)
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ' Calls one of the form's private members, as its events do.
    Friend Function Member(ByVal form As DCBL_Gui, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim method As Reflection.MethodInfo = GetType(DCBL_Gui).GetMethod(name, flags)
        If method IsNot Nothing Then Return method.Invoke(form, args)
        Return GetType(DCBL_Gui).GetField(name, flags).GetValue(form)
    End Function

    ' Picks the first listed port, as a user would, and waits for the first configuration read.
    Friend Function Connect(ByVal form As DCBL_Gui) As Actuator
        form.COMPortsBox.SelectedIndex = 0
        WaitFor(Function() form.txtTB.Text = "10", "the first configuration read")
        Pump(500)
        Return Actuator.OnLine
    End Function

End Module
