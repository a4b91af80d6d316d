''' <summary>
''' Answers the modal boxes that the program shows, from a timer on the test's own thread, and
''' keeps what each box said. Also pumps the test thread's messages while waiting.
''' </summary>
Module Dialogs
    Private ReadOnly answers As New Queue(Of String())
    Private timer As Timer
    Public ReadOnly Asked As New List(Of String)

    ' Queues the caption of the button to click on the next box; a file name, if given, is typed
    ' into a file dialog first.
    Public Sub Answer(button As String, Optional fileName As String = Nothing)
        answers.Enqueue({button, fileName})
        If timer Is Nothing Then
            timer = New Timer With {.Interval = 50}
            AddHandler timer.Tick, AddressOf Tick
            timer.Start()
        End If
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then
                Dim todo As String() = answers.Dequeue()
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim controls = f.Controls.Cast(Of Control)()
                Asked.Add(If(text Is Nothing, String.Join(" ", controls.Select(Function(c) c.Text)), text.GetValue(f)))
                If todo(1) IsNot Nothing Then controls.Where(Function(c) c.GetType() Is GetType(ComboBox))(1).Text = todo(1)
                CType(controls.First(Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = todo(0)), Button).PerformClick()
                If answers.Count = 0 Then
                    timer.Dispose()
                    timer = Nothing
                End If
                Exit Sub
            End If
        Next
    End Sub

    ' Pumps messages until the condition holds or five seconds have passed.
    Public Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until = Date.Now.AddSeconds(5)
        While Not condition() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function
End Module
