Imports System.Reflection

' WinForms and the programs' module state are not thread-safe: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal boxes a test's action raises, as a user would (Mono: they are Forms on this thread).
''' <c>Dim said = Dialogs.Run(Sub() form.Button1.PerformClick(), "Yes", "my input", "/tmp/a.config")</c>
''' runs the action; meanwhile a WinForms timer finds each message box, InputBox, file or folder dialog,
''' records its (Caption, Text) in <c>said</c> and answers it with the next reply: a message box's button
''' ("OK", "Yes", "No", "Cancel"; Nothing or none left = its first button), an InputBox's text or a
''' dialog's path (Nothing or none left = Cancel).
''' <c>Dialogs.Raise(form.TextBox1, "KeyPress", New KeyPressEventArgs(ChrW(13)))</c> raises a control's event.
''' </summary>
Public Class Dialogs
    Private Const Hidden = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Public Shared Function Run(ByVal action As Action, ByVal ParamArray replies As String()) As List(Of (Caption As String, Text As String))
        Dim said As New List(Of (Caption As String, Text As String))
        Dim queue As New Queue(Of String)(replies)
        Dim boxes As New List(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() Answer(said, queue, boxes)
            timer.Start()
            action()
        End Using
        ' Mono leaves shown message boxes to the finalizer, which fails once their owner is gone.
        boxes.ForEach(Sub(box) box.Dispose())
        Return said
    End Function

    Private Shared Sub Answer(ByVal said As List(Of (Caption As String, Text As String)), ByVal queue As Queue(Of String), ByVal boxes As List(Of Form))
        Dim box = Application.OpenForms.Cast(Of Form).LastOrDefault(
            Function(f) f.Visible AndAlso f.Modal AndAlso f.GetType().Assembly Is GetType(Form).Assembly)
        If box Is Nothing Then Exit Sub
        Dim reply = If(queue.Count > 0, queue.Dequeue(), Nothing)
        Dim buttons = AllControls(box).OfType(Of Button)().ToList()
        Dim click = buttons.FirstOrDefault(Function(b) String.Equals(b.Text.Replace("&", ""), If(reply, "Cancel"), StringComparison.OrdinalIgnoreCase))
        Dim dialog As Object = TryCast(Field(box, "owner"), CommonDialog)
        Dim message = Field(box, "msgbox_text")
        If message IsNot Nothing Then
            boxes.Add(box)
            If reply Is Nothing OrElse click Is Nothing Then click = buttons(0)
        ElseIf TypeOf dialog Is FileDialog AndAlso reply IsNot Nothing Then
            Field(dialog, "fileNameComboBox").Text = reply
            click = Field(dialog, "openSaveButton")
        ElseIf TypeOf dialog Is FolderBrowserDialog AndAlso reply IsNot Nothing Then
            dialog.SelectedPath = reply
            click = Nothing
            box.DialogResult = DialogResult.OK
        ElseIf dialog Is Nothing AndAlso reply IsNot Nothing Then
            AllControls(box).OfType(Of TextBox)().First().Text = reply
            click = box.AcceptButton
        End If
        said.Add((box.Text, If(message, String.Join(" ", AllControls(box).OfType(Of Label)().Where(Function(l) dialog Is Nothing).Select(Function(l) l.Text)))))
        ' Clicked after this tick, so that the timer (not re-entered by Mono) can answer a box the click raises.
        If click IsNot Nothing Then box.BeginInvoke(New Action(AddressOf click.PerformClick))
    End Sub

    Public Shared Sub Raise(ByVal control As Control, ByVal eventName As String, ByVal e As EventArgs)
        control.GetType().GetMethod("On" & eventName, Hidden).Invoke(control, {e})
    End Sub

    Private Shared Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim type = target.GetType()
        Do Until type Is Nothing OrElse type.GetField(name, Hidden) IsNot Nothing
            type = type.BaseType
        Loop
        Return type?.GetField(name, Hidden).GetValue(target)
    End Function

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Class
