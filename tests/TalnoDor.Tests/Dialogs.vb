''' <summary>
''' Answers the modal dialogs that the code under test opens: a timer on the test's thread runs in
''' the dialog's own message loop and hands each new modal form to Handler (by default: Cancel).
''' </summary>
Friend Module Dialogs

    Friend Handler As Action(Of Form)
    Private ReadOnly _seen As New List(Of Form)

    ''' <summary>
    ''' Starts answering on the calling thread with the handler given.
    ''' </summary>
    Friend Sub Answer(ByVal formHandler As Action(Of Form))
        Handler = formHandler
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If open.Modal AndAlso Not _seen.Contains(open) Then
                                            _seen.Add(open)
                                            Handler(open)
                                        End If
                                    Next
                                End Sub
        closer.Start()
    End Sub

    Friend Sub Cancel(ByVal dialog As Form)
        dialog.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Pumps the message loop until the condition holds (worker threads of the forms finish),
    ''' for at most 30 seconds.
    ''' </summary>
    Friend Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(30)
        While Not condition() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Xunit.Assert.True(condition())
    End Sub

End Module
