Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.EQfiltering.frmEQF
        End Sub

    End Class

End Namespace
