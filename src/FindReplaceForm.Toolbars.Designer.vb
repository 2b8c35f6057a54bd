Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents AddFilesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddFolderButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveSelectedButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EmptyListButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RemoveSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents EmptyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CurrentStatusLabel As System.Windows.Forms.Label
    Friend WithEvents WordsToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents LoadWordsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LoadSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindSpecialDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.ToolStripMenuItem
End Class
