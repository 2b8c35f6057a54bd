Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkStrike As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BckColorRc As AC.ExtendedRenderer.Toolkit.KryptonColorButtonToolStripMenuItem
    Friend WithEvents FontColorRc As AC.ExtendedRenderer.Toolkit.KryptonColorButtonToolStripMenuItem
    Friend WithEvents BtnApply As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents CmbEditText As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents BtnUpdateText As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnCancelBar As System.Windows.Forms.ToolStripButton
    Friend WithEvents CtxFindSpecial As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxFindMenuPM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxFindMenuTC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuAL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuMLB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuAC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxReplaceSpecial As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxReplacePM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxReplaceTC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxReplaceCC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuCC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuSC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuCB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuMD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuND As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuEM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuFM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuMPB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuNH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuNS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuOH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxFindMenuSB As System.Windows.Forms.ToolStripMenuItem
End Class
