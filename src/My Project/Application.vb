Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            ' Sets the default instance of main as the window shown at startup.
            Me.MainForm = Global.iCP12_DAQ.main
        End Sub

    End Class

End Namespace
