Imports System.Collections.Generic
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread, as the program does, and answers the modal dialogs
''' that they open the way a user would: each dialog takes the next queued reply; one with no reply
''' waiting is cancelled. Said holds every dialog's message in order.
''' </summary>
Module Ui
    Private host As Control
    Private ReadOnly replies As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Public ReadOnly Said As New List(Of String)

    Private Sub Start()
        If host IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(
            Sub()
                host = New Control()
                host.CreateControl()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler timer.Tick, AddressOf Answer
                timer.Start()
                ready.Set()
                Application.Run()
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
    End Sub

    Sub Run(ByVal action As Action)
        Run(Function()
                action()
                Return True
            End Function)
    End Sub

    ''' <summary>Runs on the UI thread; a dialog left open past a minute is cancelled and fails the test.</summary>
    Function Run(Of T)(ByVal action As Func(Of T)) As T
        Start()
        Dim result As IAsyncResult = host.BeginInvoke(action)
        If Not result.AsyncWaitHandle.WaitOne(60000) Then
            host.BeginInvoke(New Action(Sub()
                                            For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
                                                dialog.DialogResult = DialogResult.Cancel
                                            Next
                                        End Sub))
            Throw New TimeoutException("a dialog was left open")
        End If
        Return host.EndInvoke(result)
    End Function

    ''' <summary>Creates a screen as the main window does and shows it.</summary>
    Function Open(ByVal screen As Type) As Form
        Return Run(Function()
                       Dim form As Form = Activator.CreateInstance(screen)
                       form.Show()
                       Return form
                   End Function)
    End Function

    ''' <summary>The control of that name on a form.</summary>
    Function Find(ByVal form As Control, ByVal name As String) As Control
        Return form.Controls.Find(name, True).Single()
    End Function

    ''' <summary>Queues the replies for the next dialogs and clears what was said.</summary>
    Sub Expect(ByVal ParamArray answers() As Action(Of Form))
        Run(Sub()
                replies.Clear()
                Said.Clear()
                For Each reply In answers
                    replies.Enqueue(reply)
                Next
            End Sub)
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If dialog.Modal AndAlso dialog.Visible AndAlso seen.Add(dialog) Then
                Said.Add(MessageOf(dialog))
                If replies.Count > 0 Then replies.Dequeue()(dialog) Else dialog.DialogResult = DialogResult.Cancel
                Return
            End If
        Next
    End Sub

    Private Function MessageOf(ByVal dialog As Form) As String
        Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, dialog.Text, field.GetValue(dialog))
    End Function

    ''' <summary>Clicks the dialog's button that reads text (OK, Yes, No, Save, Open...).</summary>
    Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(dialog) ButtonOf(dialog, text).PerformClick()
    End Function

    ''' <summary>Types a file name into a file dialog and accepts it.</summary>
    Function FileName(ByVal path As String, ByVal button As String) As Action(Of Form)
        Return Sub(dialog)
                   ControlsOf(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   ButtonOf(dialog, button).PerformClick()
               End Sub
    End Function

    Private Function ButtonOf(ByVal dialog As Form, ByVal text As String) As Button
        Return ControlsOf(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text)
    End Function

    Private Function ControlsOf(ByVal parent As Control) As IEnumerable(Of Control)
        Dim all As New List(Of Control)
        For Each child As Control In parent.Controls
            all.Add(child)
            all.AddRange(ControlsOf(child))
        Next
        Return all
    End Function
End Module
