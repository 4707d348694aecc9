Namespace My

    Partial Friend Class MyApplication

        ' frmMain is the window the program starts with.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DSP840_Utility.frmMain
        End Sub

    End Class
End Namespace
