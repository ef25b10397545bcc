Namespace My
    ' The start: My.Application (MyType WindowsForms) runs with Form1 as its main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Form1()
        End Sub
    End Class
End Namespace
