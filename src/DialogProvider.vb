Namespace Global.u

    ''' <summary>
    ''' Hands out the program's dialogs, one live instance each; a disposed one is replaced.
    ''' ProgressForm is one dialog that changes with the action AppState.DefinedAction names,
    ''' the batch run among them.
    ''' </summary>
    Friend Class DialogProvider
        Private Shared _progressForm As FindReplace.ProgressForm
        Private Shared _processingDialog As FindReplace.ProcessingDialog

        Friend Shared ReadOnly Property ProgressForm As FindReplace.ProgressForm
            Get
                If _progressForm Is Nothing OrElse _progressForm.IsDisposed Then _progressForm = New FindReplace.ProgressForm
                Return _progressForm
            End Get
        End Property

        Friend Shared ReadOnly Property ProcessingDialog As FindReplace.ProcessingDialog
            Get
                If _processingDialog Is Nothing OrElse _processingDialog.IsDisposed Then _processingDialog = New FindReplace.ProcessingDialog
                Return _processingDialog
            End Get
        End Property
    End Class

End Namespace
