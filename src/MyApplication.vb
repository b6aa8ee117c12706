Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Starts the program on the shared FrmMain1 instance rather than on a new form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = FrmMain1
        End Sub
    End Class
End Namespace
