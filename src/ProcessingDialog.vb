''' <summary>
''' The filter dialog: keeps the listed files of chosen extensions, or those whose names pass a
''' name test. AppState.ProcessMode tells it which.
''' </summary>
Public Class ProcessingDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents BoldButton As New RadioButton
    Friend WithEvents UnderlineButton As New RadioButton
End Class
