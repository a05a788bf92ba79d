Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GPRSim.frmSim
        End Sub
    End Class
End Namespace
