Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ctxFindMenuWS As ToolStripMenuItem
    Friend WithEvents ctxFindMenu1 As ToolStripMenuItem
    Friend WithEvents ctxFindMenu2 As ToolStripMenuItem
    Friend WithEvents ctxFindMenu3 As ToolStripMenuItem
    Friend WithEvents ctxFindMenu4 As ToolStripMenuItem
    Friend WithEvents ctxReplaceSC As ToolStripMenuItem
    Friend WithEvents ctxReplacePC As ToolStripMenuItem
    Friend WithEvents ctxReplaceDC As ToolStripMenuItem
    Friend WithEvents ctxReplaceCB As ToolStripMenuItem
    Friend WithEvents ctxReplaceMD As ToolStripMenuItem
    Friend WithEvents ctxReplaceND As ToolStripMenuItem
    Friend WithEvents ctxReplaceFWT As ToolStripMenuItem
    Friend WithEvents ctxReplaceMLB As ToolStripMenuItem
    Friend WithEvents ctxReplaceMPB As ToolStripMenuItem
    Friend WithEvents ctxReplaceNH As ToolStripMenuItem
    Friend WithEvents ctxReplaceNS As ToolStripMenuItem
    Friend WithEvents ctxReplaceOH As ToolStripMenuItem
    Friend WithEvents ctxReplace1 As ToolStripMenuItem
    Friend WithEvents ctxReplace2 As ToolStripMenuItem
    Friend WithEvents ctxReplace3 As ToolStripMenuItem
    Friend WithEvents ctxReplace4 As ToolStripMenuItem
    Friend WithEvents btnSpecialF As Button
    Friend WithEvents TableLayoutPanel11 As TableLayoutPanel
    Friend WithEvents TextFormatCheck As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents HalfAndFullCheck As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents MatchDashCheck As CheckBox
    Friend WithEvents chkSLE As CheckBox
    Friend WithEvents chkWildCard As CheckBox
    Friend WithEvents chkOneMW As CheckBox
    Friend WithEvents chkOneMC As CheckBox
    Friend WithEvents tabOptions As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents txtFColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
End Class
