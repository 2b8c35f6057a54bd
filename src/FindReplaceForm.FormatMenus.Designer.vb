Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Step2Layout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SearchOptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchOptionsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FormattingPanel As System.Windows.Forms.Panel
    Friend WithEvents SecondaryPanel As System.Windows.Forms.Panel
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents MainToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents StartButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StartSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogFileButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpSeparator As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenTargetSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenTargetButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FindFontMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindHighlightMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindAdvanceMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindShadowMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindOutlineMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindEmbossMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindEngraveMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindHiddenMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindSmallCapsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindSuperscriptMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindSubscriptMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindDoublestrikeMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceFontMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceHighlightMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceAdvanceMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceNormalMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceSmallCapsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceSuperscriptMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceSubscriptMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplaceDoublestrikeMenu As System.Windows.Forms.ToolStripMenuItem
End Class
