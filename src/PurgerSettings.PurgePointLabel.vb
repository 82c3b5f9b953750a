Partial Class PurgerSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The procedure name plays no part in the binding; only the Handles clause does. It compiles
    ''' only while lblPurgePt1Time stays declared WithEvents, so renaming or retyping that field
    ''' breaks this line.
    ''' </summary>
    Private Sub lblPurgePt1Time_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPurgePt1Time.Click

    End Sub
End Class
