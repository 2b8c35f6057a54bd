Imports AC.ExtendedRenderer.Toolkit
Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents findOptionsTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FindAllWordsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents findOptionsCaption As System.Windows.Forms.Label
    Friend WithEvents findFormatsLabel As System.Windows.Forms.Label
    Friend WithEvents ReplaceOptionsCaption As System.Windows.Forms.Label
    Friend WithEvents findReplacePanel As System.Windows.Forms.Panel
    Friend WithEvents firstToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents secondToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents importWordsButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents importWordsOnlyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents importWordsWithFormatItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveWordsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents formatSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents clearFormattingButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents removeSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents removeSelectedWordsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents clearWordsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents statusSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents filesLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalWordsLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents filterSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents extensionSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents nameSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents revertSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents filterListButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents filterFileExtItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents filterFileNamesItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupList As System.Windows.Forms.ListView
    Friend WithEvents columnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents AllFilesList As System.Windows.Forms.ListView
    Friend WithEvents columnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents originalSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents revertListItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents leftPanel As System.Windows.Forms.Panel
    Friend WithEvents addWordsPanel As System.Windows.Forms.Panel
    Friend WithEvents panel3 As System.Windows.Forms.Panel
    Friend WithEvents centerPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
End Class
