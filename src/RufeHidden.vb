''' <summary>
''' Form whose Load handler is empty, so loading it runs no code.
''' </summary>
Public Class RufeHidden

    Private Sub RufeHidden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
