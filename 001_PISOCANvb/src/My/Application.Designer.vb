Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PISO_CAN_vb.PISO_CAN_vb
        End Sub
    End Class
End Namespace
