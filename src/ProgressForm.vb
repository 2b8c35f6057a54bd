''' <summary>
''' The progress and options dialog. The main form names it ProgressForm, OptionsForm and
''' SettingsForm; AppState.DefinedAction tells it which of the main form's jobs to run.
''' </summary>
Public Class ProgressForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents CancelLabel As New Button
    Friend WithEvents ExcelTemplateRI As New CheckBox
    Friend WithEvents ProcessSubFolders As New CheckBox
    Friend WithEvents AppendCheckBox As New CheckBox
    Friend WithEvents LoadModeFirstRadio As New RadioButton
    Friend WithEvents LoadModeSecondRadio As New RadioButton
    Friend WithEvents Panel7 As New Panel
    Friend WithEvents ProgressBarStats As New ProgressBar
    Friend WithEvents ProgressBarText As New Label
    Friend WithEvents OutputFolderBox As New TextBox
    Friend WithEvents CreateFolderCheck As New CheckBox
    Friend WithEvents NewFolderCheckBox As New CheckBox
    Friend WithEvents SendtoTextBox As New TextBox
    Friend WithEvents SaveOriginalCheckBox As New CheckBox
    Friend WithEvents ReplaceBackgroundCheckBox As New CheckBox
    Friend WithEvents ZipOutputCheck As New CheckBox
    Friend WithEvents FinalizeOption As New CheckBox
    Friend WithEvents StatusLabel As New Label

    Friend ReadOnly Property ProgressCaptionLabel As Button
        Get
            Return CancelLabel
        End Get
    End Property
    Friend ReadOnly Property CloseButton As Button
        Get
            Return CancelLabel
        End Get
    End Property
    Friend ReadOnly Property ProgressPanel As Panel
        Get
            Return Panel7
        End Get
    End Property
    Friend ReadOnly Property ForeControlPanel As Panel
        Get
            Return Panel7
        End Get
    End Property
    Friend ReadOnly Property ImportProgressBar As ProgressBar
        Get
            Return ProgressBarStats
        End Get
    End Property
    Friend ReadOnly Property PercentLabel As Label
        Get
            Return ProgressBarText
        End Get
    End Property
    Friend ReadOnly Property BackupFolderTextBox As TextBox
        Get
            Return OutputFolderBox
        End Get
    End Property
    Friend ReadOnly Property SaveToFolderOption As CheckBox
        Get
            Return CreateFolderCheck
        End Get
    End Property
    Friend ReadOnly Property AjaxToolStripMenuItem As CheckBox
        Get
            Return ReplaceBackgroundCheckBox
        End Get
    End Property
End Class
