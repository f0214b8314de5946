Namespace My

    ''' <summary>
    ''' Starts the program with MainForm as its main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.OniTools_.NET.MainForm
        End Sub

    End Class

End Namespace
