Namespace My

    ' The main window starts the program.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.QUARORIX.frmMain
        End Sub

    End Class

End Namespace
