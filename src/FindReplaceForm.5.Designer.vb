Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkRItalic As CheckBox
    Friend WithEvents chkRUnder As CheckBox
    Friend WithEvents BackColorButton As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents TextColorButton As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents Panel32 As Panel
    Friend WithEvents EffectGroupPanel As Panel
    Friend WithEvents Panel34 As Panel
    Friend WithEvents chkRSup As CheckBox
    Friend WithEvents chkRSub As CheckBox
    Friend WithEvents chkRHidden As CheckBox
    Friend WithEvents AllCheckBox As CheckBox
    Friend WithEvents chkRDblStr As CheckBox
    Friend WithEvents chkRSmall As CheckBox
    Friend WithEvents chkRStr As CheckBox
    Friend WithEvents chkREngrave As CheckBox
    Friend WithEvents chkRShadow As CheckBox
    Friend WithEvents chkREmboss As CheckBox
    Friend WithEvents chkROutline As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents MyBgWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FindWordTextBox As TextBox
    Friend WithEvents ReplaceWordTextBox As TextBox
    Friend WithEvents ExtraMenuItem2 As ToolStripMenuItem
    Friend WithEvents mnuShadow As ToolStripMenuItem
    Friend WithEvents mnuOutline As ToolStripMenuItem
    Friend WithEvents EmbossMenuItem As ToolStripMenuItem
    Friend WithEvents EngraveMenuItem As ToolStripMenuItem
    Friend WithEvents HiddenMenuItem As ToolStripMenuItem
    Friend WithEvents AddFilesMenuItem As ToolStripMenuItem
    Friend WithEvents AddFolderMenuItem As ToolStripMenuItem
    Friend WithEvents LogPanel As Panel
    Friend WithEvents Panel72 As Panel
    Friend WithEvents FooterPanel As Panel
    Friend WithEvents Panel75 As Panel
End Class
