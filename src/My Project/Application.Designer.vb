Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Windows_Hardware_Compatibility_Tester.MainForm
        End Sub

    End Class

End Namespace
