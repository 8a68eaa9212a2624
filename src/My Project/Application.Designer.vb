Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MsChatInfo.MsChatInfo
        End Sub

    End Class

End Namespace
