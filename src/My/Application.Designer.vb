Namespace My

    Partial Friend Class MyApplication

        ' The compiler writes Sub Main for MyType WindowsForms; this names the window it opens.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Calc.Calculator
        End Sub
    End Class
End Namespace
