Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
    End Sub

End Class
