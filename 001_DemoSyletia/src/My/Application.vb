Namespace My
    ' Starts the program on the main form's default instance, which frmDemoConfig and NSDK reach
    ' as frmDemoSyleTia2.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DemoSyletia.frmDemoSyleTia2
        End Sub
    End Class
End Namespace
