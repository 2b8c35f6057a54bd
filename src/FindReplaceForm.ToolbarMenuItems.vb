' Declares some of the form's controls as Friend WithEvents fields: twelve menu items, two
' separators and one DataGridView. Nothing here creates them, so each field is Nothing until it is
' assigned.
Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, methods with Handles clauses on them are bound to
    ''' whatever object is currently assigned, and reassigning a field moves those bindings to the
    ''' new item.
    ''' </summary>
    Friend WithEvents tlbReplaceDoublestrike As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceShadow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceOutline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceEmboss As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceEngrave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceHidden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbFindAllCaps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceAllCaps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbFindColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceColor As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This field is a DataGridView, so code using it works with rows and cells rather than list
    ''' items.
    ''' </summary>
    Friend WithEvents lstFindReplace As System.Windows.Forms.DataGridView
    Friend WithEvents mnuAWF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
End Class
