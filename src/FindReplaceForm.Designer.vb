Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents tableMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents mainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents splitterStep1N2 As System.Windows.Forms.SplitContainer
    Friend WithEvents tableAddFiles As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents formattingTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents fileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents filesPanel As System.Windows.Forms.Panel
    Friend WithEvents filesList As System.Windows.Forms.ListView
    Friend WithEvents clmFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents findReplaceTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents findWhatLabel As System.Windows.Forms.Label
    Friend WithEvents lblReplaceWith As System.Windows.Forms.Label
    Friend WithEvents InfoPanel As System.Windows.Forms.Panel
    Friend WithEvents CellEditorPanel As System.Windows.Forms.Panel
    Friend WithEvents mainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents fileOptionsButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents matchCaseItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents matchWholeWordItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WildcardItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HighlightItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchLevelItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents findReplaceOptionsButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents extraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents matchDashItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents halfAndFullItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextFormatItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents doubleSpaceItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubscriptItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperscriptItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallCapsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents allCapsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalTextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents formatToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents boldButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents UnderlineButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ItalicButton As System.Windows.Forms.ToolStripButton

End Class
