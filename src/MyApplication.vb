Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The startup window is the default instance, the same MainForm whose link state and
            ' texts the other forms read and set.
            Me.MainForm = Global.RS485_V300_Purger_Interface.MainForm
        End Sub
    End Class
End Namespace
