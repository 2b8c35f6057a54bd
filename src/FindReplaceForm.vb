' Declares the controls and state of a Windows Forms dialog built around one grid, whose rows are
' described by two text columns and a long set of check-box and text columns for formatting
' options. A second grid, tool-strip drop-down buttons with menu items, a check box, labels,
' panels, a split container, font and color dialogs and a timer make up the rest of the controls.
' Every control field is declared WithEvents, so any method of the class can attach to its events
' with a Handles clause. The private fields at the end hold run state such as counters, times,
' paths and late-bound objects. This declaration gives none of them an initial value, so each
' starts at its type's default until assigned.
Imports AC.ExtendedRenderer.Toolkit
Imports ComponentFactory.Krypton.Toolkit
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being Private, this container is reachable only inside the class, while the Friend fields
    ''' below can be read and replaced by any code in the same assembly.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents turns each field into a property, so assigning a new object to it detaches
    ''' Handles-bound event handlers from the old object and attaches them to the new one; assigning
    ''' Nothing leaves the handlers unattached.
    ''' </summary>
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents chkEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents toolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripDropDownButton shows the items in its DropDownItems collection when clicked and
    ''' runs no command of its own, so any action lives in the handlers of those menu items.
    ''' </summary>
    Friend WithEvents tlbReplaceSpecial As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents toolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem38 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem42 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem44 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem46 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem49 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem51 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem52 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem53 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbFindFormat As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents removeFindFormattingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem54 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbReplaceFormat As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents toolStripMenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddSet As System.Windows.Forms.Button
    Friend WithEvents lblFindOptions As System.Windows.Forms.Label
    Friend WithEvents lblReplaceOptions As System.Windows.Forms.Label
    Friend WithEvents panelSearchOptions As System.Windows.Forms.Panel
    Friend WithEvents mainSplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents panel6 As System.Windows.Forms.Panel
    Friend WithEvents replaceShadowMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents replaceOutlineMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents replaceEmbossMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents replaceEngraveMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents replaceHiddenMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a dividing line in its menu and raises no command of its
    ''' own.
    ''' </summary>
    Friend WithEvents findMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents findAllCapsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents replaceAllCapsMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Both dialogs are modal: ShowDialog blocks until the user closes them and returns
    ''' DialogResult.OK only on acceptance, and only then does the Font or Color property hold the
    ''' new choice.
    ''' </summary>
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents findColorMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents replaceColorMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Cell values in either grid are read from a row's Cells collection, indexed by a column's
    ''' Index or Name, so renaming or reordering one of the column fields below changes which cell
    ''' such code reads.
    ''' </summary>
    Friend WithEvents findReplaceGrid As System.Windows.Forms.DataGridView
    Friend WithEvents StatusLogGrid As System.Windows.Forms.DataGridView
    Friend WithEvents autoWordFormatMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents settingsSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents findText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents replaceText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check-box cell's Value can be Nothing, or DBNull when the grid is data-bound, rather than
    ''' False, so reads should treat those as unchecked. A click leaves the cell in edit mode, and
    ''' Value changes only once the edit is committed, for example by leaving the cell or calling
    ''' CommitEdit.
    ''' </summary>
    Friend WithEvents findInHighlighted As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents matchCase As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents matchWhole As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents wildcard As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findStrike As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findDoubleStrike As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findHidden As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findSmallCaps As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findAllCaps As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findSubscript As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findSuperscript As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Text-box columns store whatever object is assigned to a cell, and user edits arrive as
    ''' strings unless the column's ValueType says otherwise. A size typed as "12" must therefore be
    ''' parsed before numeric use.
    ''' </summary>
    Friend WithEvents findFontName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents findFontSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents extra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents replaceDoubleStrike As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceSubs As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceSupers As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceSmall As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceAll As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceHidden As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceFontName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents replaceFontSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mainDocument As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents headerFooter As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents textFrame As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents soundLikeEnglish As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents allForm As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents normalize As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findShadow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findOutline As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findEmboss As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents findEngrave As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceShadow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceOutline As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceEmboss As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents replaceEngrave As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents transBG As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents empty As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' can touch controls directly. It ticks only while Enabled is True and only while that thread
    ''' is free to pump messages.
    ''' </summary>
    Friend WithEvents ProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents dataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FindFormatsCaption As System.Windows.Forms.Label
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HintPanel As System.Windows.Forms.Panel
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents label15 As System.Windows.Forms.Label
    Private _runFolderName As String
    Private _outputFolder As String
    ''' <summary>
    ''' Both counters start at 0, which is also a valid first row or column index, so 0 alone does
    ''' not mean that no cell is current.
    ''' </summary>
    Private _currentRow As Integer
    Private _currentColumn As Integer
    Private _pageCount As Integer
    ''' <summary>
    ''' Point is a structure, so this public field starts at (0, 0). Copying it into a variable and
    ''' then changing the copy leaves the field unchanged.
    ''' </summary>
    Public DialogOrigin As System.Drawing.Point
    Private _fileSuffix As String
    Private _fileTotal As Integer
    Private _processedRows As Integer
    ''' <summary>
    ''' Subtracting two Date values yields a TimeSpan: a start of 10:00:00 and an end of 10:01:30
    ''' give 00:01:30, with TotalSeconds 90. A Date that was never assigned holds the type's minimum
    ''' value, which makes such a difference enormous.
    ''' </summary>
    Private _itemStartTime As Date
    Private _endTime As Date
    Private _elapsed As TimeSpan
    Private _elapsedText As String
    ''' <summary>
    ''' The array is Nothing until assigned, so reading Length or looping over it before then throws
    ''' a NullReferenceException.
    ''' </summary>
    Private _selectedFiles As String()
    Private _currentItem As System.Windows.Forms.ListViewItem
    ''' <summary>
    ''' Typed as Object, so member calls on it are late-bound: they are resolved at run time,
    ''' compile only with Option Strict Off, and a misspelled member fails when called rather than
    ''' at build time.
    ''' </summary>
    Private _automationObject As Object
    Private _searchPattern As String
    Private _sourceFilePath As String
    ''' <summary>
    ''' Late-bound like the automation object above, so each member call is checked only at run
    ''' time.
    ''' </summary>
    Private _activeDocument As Object
    Private _encodingName As String
    ''' <summary>
    ''' Starts at 0, not -1, so an index that was never assigned cannot be told apart from a choice
    ''' of the first entry.
    ''' </summary>
    Private _selectedIndex As Integer
    ''' <summary>
    ''' Holds Nothing until an instance is assigned, so any member access before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private _options As VerificationForm
End Class
