Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ReplaceItalicCheck As CheckBox
    Friend WithEvents UnderlineCheckBox As CheckBox
    Friend WithEvents BackColorButton As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents ReplaceForeColorButton As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents Panel32 As Panel
    Friend WithEvents EffectGroupPanel As Panel
    Friend WithEvents Panel34 As Panel
    Friend WithEvents SuperCheckBox As CheckBox
    Friend WithEvents SubCheckBox As CheckBox
    Friend WithEvents HiddenCheckBox As CheckBox
    Friend WithEvents AllCheckBox As CheckBox
    Friend WithEvents DoubleStrikeCheckBox As CheckBox
    Friend WithEvents SmallCapsCheckBox As CheckBox
    Friend WithEvents StrikeCheckBox As CheckBox
    Friend WithEvents EngraveCheckBox As CheckBox
    Friend WithEvents ShadowCheckBox As CheckBox
    Friend WithEvents EmbossCheckBox As CheckBox
    Friend WithEvents OutlineCheckBox As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DefaultWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents MyBgWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FindWordTextBox As TextBox
    Friend WithEvents ReplaceWordTextBox As TextBox
    Friend WithEvents ExtraMenuItem2 As ToolStripMenuItem
    Friend WithEvents ShadowMenuItem As ToolStripMenuItem
    Friend WithEvents OutlineMenuItem As ToolStripMenuItem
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
