' Adds a click handler for one label on this Windows form.
Partial Class PurgerSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The body is empty, so clicking the label changes nothing.
    ''' </summary>
    Private Sub lblPurgePt1Time_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPurgePt1Time.Click

    End Sub
End Class
