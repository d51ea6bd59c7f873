Namespace My
    ' The start: MyType WindowsForms supplies Sub Main and My.Application; this names the main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LowSpecsExperience.ControlPanel
        End Sub
    End Class
End Namespace
