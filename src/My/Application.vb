Namespace My

    ' The start: the application framework that MyType WindowsForms brings opens Form1.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Norvatro.Form1
        End Sub
    End Class

End Namespace
