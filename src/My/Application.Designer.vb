Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NL_VBdotNetSample.frmMain
        End Sub

    End Class

End Namespace
