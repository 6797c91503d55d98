<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real forms as a person does. Each test runs on a thread of its own, because the
''' My.Forms default instances belong to the thread that uses them, so every test starts from a
''' new Cover or PlayOutCover.
''' </summary>
Module UI
    Public ReadOnly Folder As String = Application.StartupPath

    Sub OnOwnThread(body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    For Each open In Application.OpenForms.Cast(Of Form).ToList()
                        open.Dispose()
                    Next
                End Try
            End Sub)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Runs the message loop, and so the forms' timers, until the condition holds.</summary>
    Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline = Now.AddSeconds(10)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Raises a control's event, such as a panel's Click or a slider's Scroll, as the mouse does.</summary>
    Sub Raise(target As Control, handler As String)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs an action that opens a MsgBox, closes the box and returns its text.</summary>
    Function MsgBoxText(action As Action) As String
        Dim text As String = Nothing
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                    text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                    box.Close()
                Next
            End Sub
        closer.Start()
        action()
        closer.Dispose()
        Return text
    End Function

    Function Lines(fileName As String) As String()
        Return File.ReadAllLines(Path.Combine(Folder, fileName))
    End Function

    Function Fields(fileName As String, lineNo As Integer) As String()
        Return Lines(fileName)(lineNo).Split(" "c)
    End Function
End Module
