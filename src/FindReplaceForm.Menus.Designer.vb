Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel76 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ResultsList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BufferRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents SaveGridDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuImportWordsF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportWordsR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImportWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartFindReplaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOpenTarget As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents CellFontNameBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CellFontSizeBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnApplyFontStyle As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnFormat As System.Windows.Forms.Button
    Friend WithEvents panelF As System.Windows.Forms.Panel
    Friend WithEvents panelR As System.Windows.Forms.Panel
    Friend WithEvents btnFormatR As System.Windows.Forms.Button
    Friend WithEvents btnSpecialR As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FormToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DefaultColorCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Private WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SecondWorker As System.ComponentModel.BackgroundWorker
End Class
