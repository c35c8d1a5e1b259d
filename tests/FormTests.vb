''' <summary>
''' Answers the modal dialogs a form opens while it is alive: a file dialog gets the next path and
''' its Open or Save button, a message box its OK button, and what the message box said is kept.
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    Friend ReadOnly Shown As New List(Of String)
    Private ReadOnly _paths As Queue(Of String)
    Private ReadOnly _timer As New Timer With {.Interval = 50}
    Private ReadOnly _posted As New HashSet(Of Form)
    Private _seen As Form

    Friend Sub New(ParamArray paths() As String)
        _paths = New Queue(Of String)(paths)
        AddHandler _timer.Tick, AddressOf Answer
        _timer.Start()
    End Sub

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function

    ' The topmost dialog is answered once it has stood for a tick, so that its own start is done,
    ' and the answer is posted, not given in the Tick: closing a dialog can run the rest of the
    ' click handler, with its next dialog, before the Tick returns, and the timer waits for that.
    Private Sub Answer(sender As Object, e As EventArgs)
        Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If top IsNot Nothing AndAlso top Is _seen AndAlso _posted.Add(top) Then
            top.BeginInvoke(New Action(Sub() AnswerDialog(top)))
        End If
        _seen = top
    End Sub

    Private Sub AnswerDialog(dlg As Form)
        _posted.Remove(dlg)
        Dim all = AllControls(dlg).ToList()
        Dim box = all.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        If box IsNot Nothing Then
            box.Text = If(_paths.Count > 0, _paths.Dequeue(), "")
            all.OfType(Of Button)().First(Function(b) If(box.Text = "", b.Text = "Cancel", b.Text = "Open" OrElse b.Text = "Save")).PerformClick()
        Else
            Dim text = dlg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Shown.Add(dlg.Text & ": " & CStr(text?.GetValue(dlg)))
            all.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        End If
    End Sub

    Friend Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class

''' <summary>Shows the program's own Form1 for each test and closes it after.</summary>
Public MustInherit Class FormTests(Of T As {Form, New})
    Implements IDisposable
    Protected ReadOnly Form As New T

    Protected Sub New()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
    End Sub
End Class
