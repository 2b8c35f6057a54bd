Imports App.Strings

''' <summary>
''' Openers of the dialogs that run the main form's jobs: the action goes into AppState before
''' ShowDialog, and the dialog calls back into this form.
''' </summary>
Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Private Sub LoadWordsButton_Click(sender As Object, e As EventArgs) Handles LoadWordsButton.Click
        ' NameOf keeps this action text in step with the method's name if that method is renamed.
        AppState.DefinedAction = NameOf(ImportRowsFromFile)
        u.DialogProvider.ProgressForm.ShowDialog()
    End Sub

    Private Sub mnuImportWordsF_Click(sender As Object, e As EventArgs) Handles mnuImportWordsF.Click
        ' Checking ProcessSubFolders makes ImportWordsFromFile pass each text-file item as the
        ' first text of ApplyRowStyle. The handler below clears it, so items go in as the second
        ' text.
        u.DialogProvider.ProgressForm.ProcessSubFolders.Checked = True
        AppState.DefinedAction = NameOf(ImportWordsFromFile)
        u.DialogProvider.ProgressForm.ShowDialog()
    End Sub

    Private Sub mnuImportWordsR_Click(sender As Object, e As EventArgs) Handles mnuImportWordsR.Click
        u.DialogProvider.ProgressForm.ProcessSubFolders.Checked = False
        AppState.DefinedAction = NameOf(ImportWordsFromFile)
        u.DialogProvider.ProgressForm.ShowDialog()
    End Sub

    Private Sub RemoveSelectedButton_Click(sender As Object, e As EventArgs) Handles RemoveSelectedButton.Click
        ' With nothing selected, the progress form is never shown, so RemoveSelectedFiles only
        ' runs on a non-empty selection.
        If FilesList.SelectedItems.Count = 0 Then
            MsgBox(StringTable.GetText952())
            Exit Sub
        End If
        AppState.DefinedAction = NameOf(RemoveSelectedFiles)
        u.DialogProvider.ProgressForm.ShowDialog()
    End Sub

    Private Sub mnuActivate_Click(sender As Object, e As EventArgs) Handles mnuActivate.Click
        ' A new form is made on each click. AddFolderFiles also reaches here through PerformClick
        ' when a scan is cancelled while the license is not disabled.
        _options = New VerificationForm
        LicenseManager.ShowModalForm(_options)
    End Sub

End Class
