Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RalvaLin.frmMain_USB_REL_16
        End Sub
    End Class
End Namespace
