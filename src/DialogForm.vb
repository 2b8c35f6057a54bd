Imports Newtonsoft.Json

''' <summary>
''' The activation dialog: e-mail and key are posted to the licence server with the machine
''' identity.
''' </summary>
''' <remarks>
''' Only the server's "Success" answer to the posted key stores the key and lifts the trial cap;
''' nothing else in the dialog does.
''' </remarks>
Public Class DialogForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents EmailLabel As New Label
    Friend WithEvents EmailTextBox As New TextBox
    Friend WithEvents KeyLabel As New Label
    Friend WithEvents KeyTextBox As New TextBox
    Friend WithEvents AnswerLabel As New Label
    Friend WithEvents ActivateButton As New Button
    Friend WithEvents CloseDialogButton As New Button

    Private Const SuccessStatus As String = "Success"

    Private _activated As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        EmailLabel.Text = "E-mail:"
        EmailLabel.AutoSize = True
        EmailLabel.Location = New Point(8, 15)
        EmailTextBox.Location = New Point(72, 12)
        EmailTextBox.Size = New Size(260, 20)
        KeyLabel.Text = "Key:"
        KeyLabel.AutoSize = True
        KeyLabel.Location = New Point(8, 45)
        KeyTextBox.Location = New Point(72, 42)
        KeyTextBox.Size = New Size(260, 20)
        AnswerLabel.AutoEllipsis = True
        AnswerLabel.Location = New Point(8, 72)
        AnswerLabel.Size = New Size(324, 44)
        ActivateButton.Text = "Activate"
        ActivateButton.Location = New Point(176, 122)
        ActivateButton.Size = New Size(76, 24)
        CloseDialogButton.Text = "Cancel"
        CloseDialogButton.DialogResult = DialogResult.Cancel
        CloseDialogButton.Location = New Point(256, 122)
        CloseDialogButton.Size = New Size(76, 24)

        Me.AutoScaleMode = AutoScaleMode.None
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Activate"
        Me.AcceptButton = ActivateButton
        Me.CancelButton = CloseDialogButton
        Me.Controls.AddRange(New Control() {EmailLabel, EmailTextBox, KeyLabel, KeyTextBox, AnswerLabel, ActivateButton, CloseDialogButton})
        Me.ClientSize = New Size(340, 154)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>True once the server has accepted a key in this dialog.</summary>
    Friend ReadOnly Property Activated As Boolean
        Get
            Return _activated
        End Get
    End Property

    ''' <summary>
    ''' Posts e-mail and key with the machine identity and returns the text to show. Only a
    ''' "Success" status stores the key and sets AppState.LicenseDisabled; any other answer
    ''' changes nothing. An empty e-mail or key is refused before any request.
    ''' </summary>
    Friend Function Activate(email As String, key As String) As String
        _activated = False
        email = If(email, String.Empty).Trim()
        key = If(key, String.Empty).Trim()
        If email.Length = 0 OrElse key.Length = 0 Then Return "Type the e-mail address and the key."

        Dim request As New ServerClient.KeyValidationRequest With {
            .Email = email,
            .KeyCode = key,
            .HddId = AppState.ajr,
            .MacId = AppState.ajt,
            .ProcId = AppState.ajs,
            .ProductCode = AppState.aiv}
        Dim answer As String = ServerClient.PostJson("Activate", request)
        If answer Is Nothing Then answer = String.Empty

        Dim response As ServerClient.ApiResponse = Nothing
        Try
            response = JsonConvert.DeserializeObject(Of ServerClient.ApiResponse)(answer)
        Catch ex As Exception
            response = Nothing
        End Try
        If response Is Nothing Then Return answer

        If String.Equals(response.Status, SuccessStatus, StringComparison.Ordinal) Then
            LicenseManager.StoreLicenseRegistry(key)
            AppState.LicenseDisabled = True
            _activated = True
            If String.IsNullOrEmpty(response.Data) Then Return "Activated."
            Return response.Data
        End If

        If String.IsNullOrEmpty(response.Data) Then Return answer
        Return response.Data
    End Function

    Private Sub ActivateButton_Click(sender As Object, e As EventArgs) Handles ActivateButton.Click
        If EmailTextBox.Text.Trim().Length = 0 OrElse KeyTextBox.Text.Trim().Length = 0 Then
            MsgBox("Type your e-mail address and the key.", MsgBoxStyle.Exclamation)
            Return
        End If
        ActivateButton.Enabled = False
        Me.UseWaitCursor = True
        AnswerLabel.Text = "Checking the key..."
        AnswerLabel.Update()
        Try
            AnswerLabel.Text = Activate(EmailTextBox.Text, KeyTextBox.Text)
        Finally
            Me.UseWaitCursor = False
            ActivateButton.Enabled = True
        End Try
        If _activated Then
            MsgBox(AnswerLabel.Text, MsgBoxStyle.Information)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class

''' <summary>The activation dialog as the main form opens it (mnuActivate).</summary>
Public Class VerificationForm
    Inherits DialogForm
End Class
