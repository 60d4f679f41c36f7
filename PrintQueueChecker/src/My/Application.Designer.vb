Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PrintQueueChecker.QueueApp
        End Sub

    End Class

End Namespace
