''' <summary>
''' What a message box showed. Answer opens one through show, reads it from inside its modal loop
''' and closes it with the button whose text is press, or with the focused (default) button.
''' </summary>
Friend Class Dialog
    ' Icon is the kind of icon the form draws: Question, Warning, Information or Error.
    Public Caption, Text, Icon, Buttons As String

    Public Shared Function Answer(ByVal show As Action, Optional ByVal press As String = Nothing) As Dialog
        Dim seen As Dialog = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' A copy, since closing the form changes OpenForms.
                Dim form = Application.OpenForms.Cast(Of Form).ToList().
                    FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If form Is Nothing Then Return
                timer.Stop()
                Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Dim buttons = form.Controls.OfType(Of Button)().ToList()
                seen = New Dialog With {
                    .Caption = form.Text,
                    .Text = CStr(form.GetType().GetField("msgbox_text", flags).GetValue(form)),
                    .Icon = form.GetType().GetField("alert_type", flags).GetValue(form).ToString(),
                    .Buttons = String.Join(" ", buttons.Select(Function(b) b.Text))}
                Dim pressed = buttons.FirstOrDefault(Function(b) If(press Is Nothing, b.Focused, b.Text = press))
                If pressed Is Nothing Then form.Close() Else pressed.PerformClick()
            End Sub
        timer.Start()
        Try
            show()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function
End Class
