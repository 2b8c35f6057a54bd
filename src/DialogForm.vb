''' <summary>
''' The activation dialog: e-mail and key are posted to the licence server with the machine
''' identity.
''' </summary>
Public Class DialogForm
    Inherits System.Windows.Forms.Form
End Class

Public Class VerificationForm
    Inherits DialogForm
End Class
