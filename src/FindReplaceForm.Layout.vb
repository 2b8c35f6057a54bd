Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    ' The status strip at the bottom of the window and the "Search in" group on the search options
    ' tab.
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Holds TableLayoutPanel11 with three check boxes, one per row: MatchDashCheck captioned "Main
    ''' document" (checked at start), HalfAndFullCheck captioned "Headers and footers" and
    ''' TextFormatCheck captioned "Text frames". The group fills the right column of
    ''' SearchOptionsLayout and spans all six of its rows.
    ''' </summary>
    Friend WithEvents SearchInGroup As System.Windows.Forms.GroupBox

    ' Window layout (all docking, except inside the small cell editor):
    '   menuMain (top), MainToolStrip3 (top), StatusStrip1 (bottom), FooterPanel (bottom),
    '   panelMain (fill) holding LogPanel (fill, hidden) and mainSplitContainer (fill):
    '     Panel1 (top part): MainToolStrip2 (top), filesList (fill)
    '     Panel2 (bottom part): centerPanel (top: leftPanel with the find/replace inputs and the
    '       summary lines, tabOptions on the right), WordsToolStrip (top), HintPanel (top),
    '       findReplaceGrid (fill, holds CellEditorPanel), InfoPanel (bottom, hidden).
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.ChkStrike = New ToolStripButton()
        Me.ToolStripSeparator7 = New ToolStripSeparator()
        Me.BckColorRc = New Global.AC.ExtendedRenderer.Toolkit.KryptonColorButtonToolStripMenuItem()
        Me.FontColorRc = New Global.AC.ExtendedRenderer.Toolkit.KryptonColorButtonToolStripMenuItem()
        Me.BtnApply = New ToolStripButton()
        Me.ToolStrip3 = New ToolStrip()
        Me.CmbEditText = New ToolStripComboBox()
        Me.BtnUpdateText = New ToolStripButton()
        Me.ToolStripSeparator6 = New ToolStripSeparator()
        Me.BtnCancelBar = New ToolStripButton()
        Me.CtxFindSpecial = New ContextMenuStrip(Me._components)
        Me.CtxFindMenuPM = New ToolStripMenuItem()
        Me.ctxFindMenuTC = New ToolStripMenuItem()
        Me.CtxFindMenuAD = New ToolStripMenuItem()
        Me.CtxFindMenuAL = New ToolStripMenuItem()
        Me.CtxFindMenuMLB = New ToolStripMenuItem()
        Me.CtxFindMenuAC = New ToolStripMenuItem()
        Me.CtxReplaceSpecial = New ContextMenuStrip(Me._components)
        Me.CtxReplacePM = New ToolStripMenuItem()
        Me.CtxReplaceTC = New ToolStripMenuItem()
        Me.CtxReplaceCC = New ToolStripMenuItem()
        Me.CtxFindMenuCC = New ToolStripMenuItem()
        Me.CtxFindMenuSC = New ToolStripMenuItem()
        Me.CtxFindMenuPC = New ToolStripMenuItem()
        Me.CtxFindMenuCB = New ToolStripMenuItem()
        Me.CtxFindMenuMD = New ToolStripMenuItem()
        Me.CtxFindMenuND = New ToolStripMenuItem()
        Me.CtxFindMenuEM = New ToolStripMenuItem()
        Me.CtxFindMenuF = New ToolStripMenuItem()
        Me.CtxFindMenuFM = New ToolStripMenuItem()
        Me.CtxFindMenuG = New ToolStripMenuItem()
        Me.CtxFindMenuMPB = New ToolStripMenuItem()
        Me.CtxFindMenuNH = New ToolStripMenuItem()
        Me.CtxFindMenuNS = New ToolStripMenuItem()
        Me.CtxFindMenuOH = New ToolStripMenuItem()
        Me.CtxFindMenuSB = New ToolStripMenuItem()
        Me.ctxFindMenuWS = New ToolStripMenuItem()
        Me.ctxFindMenu1 = New ToolStripMenuItem()
        Me.ctxFindMenu2 = New ToolStripMenuItem()
        Me.ctxFindMenu3 = New ToolStripMenuItem()
        Me.ctxFindMenu4 = New ToolStripMenuItem()
        Me.ctxReplaceSC = New ToolStripMenuItem()
        Me.ctxReplacePC = New ToolStripMenuItem()
        Me.ctxReplaceDC = New ToolStripMenuItem()
        Me.ctxReplaceCB = New ToolStripMenuItem()
        Me.ctxReplaceMD = New ToolStripMenuItem()
        Me.ctxReplaceND = New ToolStripMenuItem()
        Me.ctxReplaceFWT = New ToolStripMenuItem()
        Me.ctxReplaceMLB = New ToolStripMenuItem()
        Me.ctxReplaceMPB = New ToolStripMenuItem()
        Me.ctxReplaceNH = New ToolStripMenuItem()
        Me.ctxReplaceNS = New ToolStripMenuItem()
        Me.ctxReplaceOH = New ToolStripMenuItem()
        Me.ctxReplace1 = New ToolStripMenuItem()
        Me.ctxReplace2 = New ToolStripMenuItem()
        Me.ctxReplace3 = New ToolStripMenuItem()
        Me.ctxReplace4 = New ToolStripMenuItem()
        Me.btnSpecialF = New Button()
        Me.TableLayoutPanel11 = New TableLayoutPanel()
        Me.TextFormatCheck = New CheckBox()
        Me.Label16 = New Label()
        Me.HalfAndFullCheck = New CheckBox()
        Me.Label13 = New Label()
        Me.MatchDashCheck = New CheckBox()
        Me.chkSLE = New CheckBox()
        Me.chkWildCard = New CheckBox()
        Me.chkOneMW = New CheckBox()
        Me.chkOneMC = New CheckBox()
        Me.tabOptions = New TabControl()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.txtFColor = New Global.ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.tlbReplaceDoublestrike = New ToolStripMenuItem()
        Me.tlbReplaceShadow = New ToolStripMenuItem()
        Me.tlbReplaceOutline = New ToolStripMenuItem()
        Me.tlbReplaceEmboss = New ToolStripMenuItem()
        Me.tlbReplaceEngrave = New ToolStripMenuItem()
        Me.tlbReplaceHidden = New ToolStripMenuItem()
        Me.ToolStripSeparator25 = New ToolStripSeparator()
        Me.tlbFindAllCaps = New ToolStripMenuItem()
        Me.tlbReplaceAllCaps = New ToolStripMenuItem()
        Me.tlbFindColor = New ToolStripMenuItem()
        Me.tlbReplaceColor = New ToolStripMenuItem()
        Me.lstFindReplace = New DataGridView()
        Me.mnuAWF = New ToolStripMenuItem()
        Me.ToolStripSeparator27 = New ToolStripSeparator()
        Me.fontLayoutPanel = New TableLayoutPanel()
        Me.findFontGroup = New GroupBox()
        Me.FindFontNameBox = New ComboBox()
        Me.findFontNameLabel = New Label()
        Me.findFontSizeLabel = New Label()
        Me.FindFontSizeBox = New ComboBox()
        Me.findStyleLabel = New Label()
        Me.findLayoutPanel = New TableLayoutPanel()
        Me.findFormatTab = New TabPage()
        Me.findFormatGroup = New GroupBox()
        Me.findEffectsPanel = New Panel()
        Me.findStylePanel = New Panel()
        Me.findScriptPanel = New Panel()
        Me.findColorPanel = New Panel()
        Me.FindSuperscriptCheck = New CheckBox()
        Me.FindSubscriptCheck = New CheckBox()
        Me.FindHiddenCheck = New CheckBox()
        Me.FindAllCheck = New CheckBox()
        Me.FindDoubleStrikeCheck = New CheckBox()
        Me.FindItalicCheck = New CheckBox()
        Me.FindSmallCapsCheck = New CheckBox()
        Me.FindStrikeCheck = New CheckBox()
        Me.FindBoldCheck = New CheckBox()
        Me.FindUnderlineCheck = New CheckBox()
        Me.FindInHighlightCheck = New CheckBox()
        Me.FindEngraveCheck = New CheckBox()
        Me.FindShadowCheck = New CheckBox()
        Me.FindEmbossCheck = New CheckBox()
        Me.FindOutlineCheck = New CheckBox()
        Me.replaceLayoutPanel = New TableLayoutPanel()
        Me.ReplaceFontGroup = New GroupBox()
        Me.replaceFormatLayoutPanel = New TableLayoutPanel()
        Me.label9 = New Label()
        Me.label10 = New Label()
        Me.ReplaceFontSizeBox = New ComboBox()
        Me.label11 = New Label()
        Me.ReplaceFontNameBox = New ComboBox()
        Me.ReplaceFormatGroup = New GroupBox()
        Me.panel5 = New Panel()
        Me.NormalTextCheck = New CheckBox()
        Me.ReplaceBoldCheck = New CheckBox()
        Me.ReplaceItalicCheck = New CheckBox()
        Me.UnderlineCheckBox = New CheckBox()
        Me.BackColorButton = New Global.ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.ReplaceForeColorButton = New Global.ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.Panel32 = New Panel()
        Me.EffectGroupPanel = New Panel()
        Me.Panel34 = New Panel()
        Me.SuperCheckBox = New CheckBox()
        Me.SubCheckBox = New CheckBox()
        Me.HiddenCheckBox = New CheckBox()
        Me.AllCheckBox = New CheckBox()
        Me.DoubleStrikeCheckBox = New CheckBox()
        Me.SmallCapsCheckBox = New CheckBox()
        Me.StrikeCheckBox = New CheckBox()
        Me.EngraveCheckBox = New CheckBox()
        Me.ShadowCheckBox = New CheckBox()
        Me.EmbossCheckBox = New CheckBox()
        Me.OutlineCheckBox = New CheckBox()
        Me.Label14 = New Label()
        Me.FolderBrowserDialog = New FolderBrowserDialog()
        Me.OpenFileDialog = New OpenFileDialog()
        Me.DefaultWorker = New System.ComponentModel.BackgroundWorker()
        Me.MyBgWorker = New System.ComponentModel.BackgroundWorker()
        Me.FindWordTextBox = New TextBox()
        Me.ReplaceWordTextBox = New TextBox()
        Me.ExtraMenuItem2 = New ToolStripMenuItem()
        Me.ShadowMenuItem = New ToolStripMenuItem()
        Me.OutlineMenuItem = New ToolStripMenuItem()
        Me.EmbossMenuItem = New ToolStripMenuItem()
        Me.EngraveMenuItem = New ToolStripMenuItem()
        Me.HiddenMenuItem = New ToolStripMenuItem()
        Me.AddFilesMenuItem = New ToolStripMenuItem()
        Me.AddFolderMenuItem = New ToolStripMenuItem()
        Me.LogPanel = New Panel()
        Me.Panel72 = New Panel()
        Me.FooterPanel = New Panel()
        Me.Panel75 = New Panel()
        Me.Panel76 = New Panel()
        Me.Label20 = New Label()
        Me.Button7 = New Button()
        Me.TableLayoutPanel5 = New TableLayoutPanel()
        Me.ResultsList = New ListView()
        Me.ColumnHeader1 = New ColumnHeader()
        Me.ColumnHeader2 = New ColumnHeader()
        Me.ToolStripMenuItem3 = New ToolStripMenuItem()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.AboutToolStripMenuItem = New ToolStripMenuItem()
        Me.mnuActivate = New ToolStripMenuItem()
        Me.BufferRichTextBox = New RichTextBox()
        Me.SaveGridDialog = New SaveFileDialog()
        Me.mnuImportWordsF = New ToolStripMenuItem()
        Me.mnuImportWordsR = New ToolStripMenuItem()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.ExitToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.mnuImportWords = New ToolStripMenuItem()
        Me.mnuSaveWords = New ToolStripMenuItem()
        Me.StartFindReplaceToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator8 = New ToolStripSeparator()
        Me.mnuOpenTarget = New ToolStripMenuItem()
        Me.ShowLogFileToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStrip2 = New ToolStrip()
        Me.CellFontNameBox = New ToolStripComboBox()
        Me.CellFontSizeBox = New ToolStripComboBox()
        Me.btnApplyFontStyle = New ToolStripButton()
        Me.Label21 = New Label()
        Me.Button1 = New Button()
        Me.btnFormat = New Button()
        Me.panelF = New Panel()
        Me.panelR = New Panel()
        Me.btnFormatR = New Button()
        Me.btnSpecialR = New Button()
        Me.Label2 = New Label()
        Me.FormToolTip = New ToolTip(Me._components)
        Me.DefaultColorCheck = New CheckBox()
        Me.Panel39 = New Panel()
        Me.Label23 = New Label()
        Me.Label24 = New Label()
        Me.SecondWorker = New System.ComponentModel.BackgroundWorker()
        Me.MainToolStrip2 = New ToolStrip()
        Me.AddFilesButton = New ToolStripButton()
        Me.AddFolderButton = New ToolStripButton()
        Me.AddSeparator = New ToolStripSeparator()
        Me.RemoveSelectedButton = New ToolStripButton()
        Me.EmptyListButton = New ToolStripButton()
        Me.RemoveSeparator = New ToolStripSeparator()
        Me.StatusLabel = New Label()
        Me.EmptyCheckBox = New CheckBox()
        Me.CurrentStatusLabel = New Label()
        Me.WordsToolStrip = New ToolStrip()
        Me.LoadWordsButton = New ToolStripButton()
        Me.LoadSeparator = New ToolStripSeparator()
        Me.FindSeparator2 = New ToolStripSeparator()
        Me.FindSpecialDropDown = New ToolStripDropDownButton()
        Me.MenuItem10 = New ToolStripMenuItem()
        Me.AddSetButton = New ToolStripButton()
        Me.MenuItem8 = New ToolStripMenuItem()
        Me.MenuItem9 = New ToolStripMenuItem()
        Me.MenuItem11 = New ToolStripMenuItem()
        Me.MenuItem12 = New ToolStripMenuItem()
        Me.MenuItem13 = New ToolStripMenuItem()
        Me.MenuItem14 = New ToolStripMenuItem()
        Me.MenuItem15 = New ToolStripMenuItem()
        Me.MenuItem16 = New ToolStripMenuItem()
        Me.MenuItem17 = New ToolStripMenuItem()
        Me.MenuItem18 = New ToolStripMenuItem()
        Me.MenuItem19 = New ToolStripMenuItem()
        Me.MenuItem20 = New ToolStripMenuItem()
        Me.MenuItem21 = New ToolStripMenuItem()
        Me.MenuItem22 = New ToolStripMenuItem()
        Me.MenuItem23 = New ToolStripMenuItem()
        Me.MenuItem24 = New ToolStripMenuItem()
        Me.MenuItem25 = New ToolStripMenuItem()
        Me.MenuItem26 = New ToolStripMenuItem()
        Me.MenuItem27 = New ToolStripMenuItem()
        Me.MenuItem28 = New ToolStripMenuItem()
        Me.MenuItem29 = New ToolStripMenuItem()
        Me.findOptionsTable = New TableLayoutPanel()
        Me.FindAllWordsCheck = New CheckBox()
        Me.findOptionsCaption = New Label()
        Me.findFormatsLabel = New Label()
        Me.ReplaceOptionsCaption = New Label()
        Me.findReplacePanel = New Panel()
        Me.firstToolStrip = New ToolStrip()
        Me.secondToolStrip = New ToolStrip()
        Me.importWordsButton = New ToolStripDropDownButton()
        Me.importWordsOnlyItem = New ToolStripMenuItem()
        Me.importWordsWithFormatItem = New ToolStripMenuItem()
        Me.saveWordsButton = New ToolStripButton()
        Me.formatSeparator = New ToolStripSeparator()
        Me.clearFormattingButton = New ToolStripButton()
        Me.removeSeparator2 = New ToolStripSeparator()
        Me.removeSelectedWordsButton = New ToolStripButton()
        Me.clearWordsButton = New ToolStripButton()
        Me.StatusProgressBar = New ToolStripProgressBar()
        Me.statusSeparator = New ToolStripSeparator()
        Me.filesLabel = New ToolStripStatusLabel()
        Me.TotalWordsLabel = New ToolStripStatusLabel()
        Me.lblStatus = New ToolStripStatusLabel()
        Me.filterSeparator = New ToolStripSeparator()
        Me.extensionSeparator = New ToolStripSeparator()
        Me.nameSeparator = New ToolStripSeparator()
        Me.revertSeparator = New ToolStripSeparator()
        Me.filterListButton = New ToolStripDropDownButton()
        Me.filterFileExtItem = New ToolStripMenuItem()
        Me.filterFileNamesItem = New ToolStripMenuItem()
        Me.BackupList = New ListView()
        Me.columnHeader3 = New ColumnHeader()
        Me.columnHeader5 = New ColumnHeader()
        Me.columnHeader8 = New ColumnHeader()
        Me.AllFilesList = New ListView()
        Me.columnHeader9 = New ColumnHeader()
        Me.columnHeader10 = New ColumnHeader()
        Me.columnHeader11 = New ColumnHeader()
        Me.originalSeparator = New ToolStripSeparator()
        Me.revertListItem = New ToolStripMenuItem()
        Me.mainSplitContainer = New SplitContainer()
        Me.leftPanel = New Panel()
        Me.addWordsPanel = New Panel()
        Me.panel3 = New Panel()
        Me.centerPanel = New Panel()
        Me.label1 = New Label()
        Me.Step2Layout = New TableLayoutPanel()
        Me.SearchOptionsPanel = New Panel()
        Me.SearchOptionsLayout = New TableLayoutPanel()
        Me.FormattingPanel = New Panel()
        Me.SecondaryPanel = New Panel()
        Me.MainLayout = New TableLayoutPanel()
        Me.InfoLabel = New Label()
        Me.MainToolStrip3 = New ToolStrip()
        Me.StartButton = New ToolStripButton()
        Me.StartSeparator = New ToolStripSeparator()
        Me.QuitButton = New ToolStripButton()
        Me.LogFileButton = New ToolStripButton()
        Me.LogSeparator = New ToolStripSeparator()
        Me.HelpSeparator = New ToolStripSeparator()
        Me.HelpButton = New ToolStripButton()
        Me.OpenTargetSeparator = New ToolStripSeparator()
        Me.OpenTargetButton = New ToolStripButton()
        Me.FindFontMenu = New ToolStripMenuItem()
        Me.FindHighlightMenu = New ToolStripMenuItem()
        Me.FindSeparator = New ToolStripSeparator()
        Me.FindAdvanceMenu = New ToolStripMenuItem()
        Me.FindShadowMenu = New ToolStripMenuItem()
        Me.FindOutlineMenu = New ToolStripMenuItem()
        Me.FindEmbossMenu = New ToolStripMenuItem()
        Me.FindEngraveMenu = New ToolStripMenuItem()
        Me.FindHiddenMenu = New ToolStripMenuItem()
        Me.FindSmallCapsMenu = New ToolStripMenuItem()
        Me.FindSuperscriptMenu = New ToolStripMenuItem()
        Me.FindSubscriptMenu = New ToolStripMenuItem()
        Me.FindDoublestrikeMenu = New ToolStripMenuItem()
        Me.ReplaceFontMenu = New ToolStripMenuItem()
        Me.ReplaceHighlightMenu = New ToolStripMenuItem()
        Me.ReplaceAdvanceMenu = New ToolStripMenuItem()
        Me.ReplaceNormalMenu = New ToolStripMenuItem()
        Me.ReplaceSmallCapsMenu = New ToolStripMenuItem()
        Me.ReplaceSuperscriptMenu = New ToolStripMenuItem()
        Me.ReplaceSubscriptMenu = New ToolStripMenuItem()
        Me.ReplaceDoublestrikeMenu = New ToolStripMenuItem()
        Me.panelMain = New Panel()
        Me.tableMain = New TableLayoutPanel()
        Me.mainSplitter = New SplitContainer()
        Me.splitterStep1N2 = New SplitContainer()
        Me.tableAddFiles = New TableLayoutPanel()
        Me.formattingTable = New TableLayoutPanel()
        Me.menuMain = New MenuStrip()
        Me.fileMenuItem = New ToolStripMenuItem()
        Me.toolsMenuItem = New ToolStripMenuItem()
        Me.helpMenuItem = New ToolStripMenuItem()
        Me.filesPanel = New Panel()
        Me.filesList = New ListView()
        Me.clmFileName = New ColumnHeader()
        Me.columnHeader6 = New ColumnHeader()
        Me.clmStatus = New ColumnHeader()
        Me.findReplaceTable = New TableLayoutPanel()
        Me.findWhatLabel = New Label()
        Me.lblReplaceWith = New Label()
        Me.InfoPanel = New Panel()
        Me.CellEditorPanel = New Panel()
        Me.mainToolStrip = New ToolStrip()
        Me.fileOptionsButton = New ToolStripSplitButton()
        Me.matchCaseItem = New ToolStripMenuItem()
        Me.matchWholeWordItem = New ToolStripMenuItem()
        Me.WildcardItem = New ToolStripMenuItem()
        Me.HighlightItem = New ToolStripMenuItem()
        Me.SearchLevelItem = New ToolStripMenuItem()
        Me.findReplaceOptionsButton = New ToolStripSplitButton()
        Me.extraMenuItem = New ToolStripMenuItem()
        Me.matchDashItem = New ToolStripMenuItem()
        Me.halfAndFullItem = New ToolStripMenuItem()
        Me.TextFormatItem = New ToolStripMenuItem()
        Me.doubleSpaceItem = New ToolStripMenuItem()
        Me.SubscriptItem = New ToolStripMenuItem()
        Me.SuperscriptItem = New ToolStripMenuItem()
        Me.SmallCapsItem = New ToolStripMenuItem()
        Me.allCapsItem = New ToolStripMenuItem()
        Me.NormalTextItem = New ToolStripMenuItem()
        Me.formatToolStrip = New ToolStrip()
        Me.boldButton = New ToolStripButton()
        Me.UnderlineButton = New ToolStripButton()
        Me.ItalicButton = New ToolStripButton()
        Me.OptionsButton = New ToolStripButton()
        Me.label3 = New Label()
        Me.chkEmpty = New CheckBox()
        Me.toolStrip6 = New ToolStrip()
        Me.toolStripMenuItem29 = New ToolStripMenuItem()
        Me.toolStripMenuItem30 = New ToolStripMenuItem()
        Me.toolStripMenuItem31 = New ToolStripMenuItem()
        Me.toolStripMenuItem32 = New ToolStripMenuItem()
        Me.toolStripMenuItem33 = New ToolStripMenuItem()
        Me.toolStripMenuItem34 = New ToolStripMenuItem()
        Me.tlbReplaceSpecial = New ToolStripDropDownButton()
        Me.toolStripMenuItem35 = New ToolStripMenuItem()
        Me.toolStripMenuItem36 = New ToolStripMenuItem()
        Me.toolStripMenuItem37 = New ToolStripMenuItem()
        Me.toolStripMenuItem38 = New ToolStripMenuItem()
        Me.toolStripMenuItem39 = New ToolStripMenuItem()
        Me.toolStripMenuItem40 = New ToolStripMenuItem()
        Me.toolStripMenuItem41 = New ToolStripMenuItem()
        Me.toolStripMenuItem42 = New ToolStripMenuItem()
        Me.toolStripMenuItem43 = New ToolStripMenuItem()
        Me.toolStripMenuItem44 = New ToolStripMenuItem()
        Me.toolStripMenuItem45 = New ToolStripMenuItem()
        Me.toolStripMenuItem46 = New ToolStripMenuItem()
        Me.toolStripMenuItem47 = New ToolStripMenuItem()
        Me.toolStripMenuItem48 = New ToolStripMenuItem()
        Me.toolStripMenuItem49 = New ToolStripMenuItem()
        Me.toolStripMenuItem50 = New ToolStripMenuItem()
        Me.toolStripMenuItem51 = New ToolStripMenuItem()
        Me.toolStripMenuItem52 = New ToolStripMenuItem()
        Me.toolStripMenuItem53 = New ToolStripMenuItem()
        Me.tlbFindFormat = New ToolStripDropDownButton()
        Me.removeFindFormattingToolStripMenuItem = New ToolStripMenuItem()
        Me.toolStripMenuItem54 = New ToolStripMenuItem()
        Me.tlbReplaceFormat = New ToolStripDropDownButton()
        Me.toolStripMenuItem55 = New ToolStripMenuItem()
        Me.toolStripMenuItem56 = New ToolStripMenuItem()
        Me.btnAddSet = New Button()
        Me.lblFindOptions = New Label()
        Me.lblReplaceOptions = New Label()
        Me.panelSearchOptions = New Panel()
        Me.mainSplitContainer2 = New SplitContainer()
        Me.panel6 = New Panel()
        Me.replaceShadowMenu = New ToolStripMenuItem()
        Me.replaceOutlineMenu = New ToolStripMenuItem()
        Me.replaceEmbossMenu = New ToolStripMenuItem()
        Me.replaceEngraveMenu = New ToolStripMenuItem()
        Me.replaceHiddenMenu = New ToolStripMenuItem()
        Me.findMenuSeparator = New ToolStripSeparator()
        Me.findAllCapsMenu = New ToolStripMenuItem()
        Me.replaceAllCapsMenu = New ToolStripMenuItem()
        Me.FontPicker = New FontDialog()
        Me.ColorPicker = New ColorDialog()
        Me.findColorMenu = New ToolStripMenuItem()
        Me.replaceColorMenu = New ToolStripMenuItem()
        Me.findReplaceGrid = New DataGridView()
        Me.StatusLogGrid = New DataGridView()
        Me.autoWordFormatMenu = New ToolStripMenuItem()
        Me.settingsSeparator = New ToolStripSeparator()
        Me.findText = New DataGridViewTextBoxColumn()
        Me.replaceText = New DataGridViewTextBoxColumn()
        Me.status = New DataGridViewTextBoxColumn()
        Me.findInHighlighted = New DataGridViewCheckBoxColumn()
        Me.matchCase = New DataGridViewCheckBoxColumn()
        Me.matchWhole = New DataGridViewCheckBoxColumn()
        Me.wildcard = New DataGridViewCheckBoxColumn()
        Me.findStrike = New DataGridViewCheckBoxColumn()
        Me.findDoubleStrike = New DataGridViewCheckBoxColumn()
        Me.findHidden = New DataGridViewCheckBoxColumn()
        Me.findSmallCaps = New DataGridViewCheckBoxColumn()
        Me.findAllCaps = New DataGridViewCheckBoxColumn()
        Me.findSubscript = New DataGridViewCheckBoxColumn()
        Me.findSuperscript = New DataGridViewCheckBoxColumn()
        Me.findFontName = New DataGridViewTextBoxColumn()
        Me.findFontSize = New DataGridViewTextBoxColumn()
        Me.extra = New DataGridViewTextBoxColumn()
        Me.replaceDoubleStrike = New DataGridViewCheckBoxColumn()
        Me.replaceSubs = New DataGridViewCheckBoxColumn()
        Me.replaceSupers = New DataGridViewCheckBoxColumn()
        Me.replaceSmall = New DataGridViewCheckBoxColumn()
        Me.replaceAll = New DataGridViewCheckBoxColumn()
        Me.replaceHidden = New DataGridViewCheckBoxColumn()
        Me.replaceFontName = New DataGridViewTextBoxColumn()
        Me.replaceFontSize = New DataGridViewTextBoxColumn()
        Me.mainDocument = New DataGridViewCheckBoxColumn()
        Me.headerFooter = New DataGridViewCheckBoxColumn()
        Me.textFrame = New DataGridViewCheckBoxColumn()
        Me.soundLikeEnglish = New DataGridViewCheckBoxColumn()
        Me.allForm = New DataGridViewCheckBoxColumn()
        Me.normalize = New DataGridViewCheckBoxColumn()
        Me.findShadow = New DataGridViewCheckBoxColumn()
        Me.findOutline = New DataGridViewCheckBoxColumn()
        Me.findEmboss = New DataGridViewCheckBoxColumn()
        Me.findEngrave = New DataGridViewCheckBoxColumn()
        Me.replaceShadow = New DataGridViewCheckBoxColumn()
        Me.replaceOutline = New DataGridViewCheckBoxColumn()
        Me.replaceEmboss = New DataGridViewCheckBoxColumn()
        Me.replaceEngrave = New DataGridViewCheckBoxColumn()
        Me.transBG = New DataGridViewCheckBoxColumn()
        Me.empty = New DataGridViewCheckBoxColumn()
        Me.ProgressTimer = New Timer(Me._components)
        Me.dataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn()
        Me.FindFormatsCaption = New Label()
        Me.toolStripSeparator1 = New ToolStripSeparator()
        Me.HintPanel = New Panel()
        Me.label12 = New Label()
        Me.label15 = New Label()
        Me.StatusStrip1 = New StatusStrip()
        Me.SearchInGroup = New GroupBox()

        Me.menuMain.SuspendLayout()
        Me.MainToolStrip3.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.mainSplitContainer.Panel1.SuspendLayout()
        Me.mainSplitContainer.Panel2.SuspendLayout()
        Me.mainSplitContainer.SuspendLayout()
        Me.MainToolStrip2.SuspendLayout()
        Me.centerPanel.SuspendLayout()
        Me.leftPanel.SuspendLayout()
        Me.addWordsPanel.SuspendLayout()
        Me.firstToolStrip.SuspendLayout()
        Me.findReplaceTable.SuspendLayout()
        Me.findOptionsTable.SuspendLayout()
        Me.tabOptions.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SearchOptionsLayout.SuspendLayout()
        Me.SearchInGroup.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.findFormatTab.SuspendLayout()
        Me.findLayoutPanel.SuspendLayout()
        Me.findFontGroup.SuspendLayout()
        Me.fontLayoutPanel.SuspendLayout()
        Me.findFormatGroup.SuspendLayout()
        Me.formattingTable.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.replaceLayoutPanel.SuspendLayout()
        Me.ReplaceFontGroup.SuspendLayout()
        Me.replaceFormatLayoutPanel.SuspendLayout()
        Me.ReplaceFormatGroup.SuspendLayout()
        Me.Step2Layout.SuspendLayout()
        Me.WordsToolStrip.SuspendLayout()
        Me.HintPanel.SuspendLayout()
        CType(Me.findReplaceGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CellEditorPanel.SuspendLayout()
        Me.tableMain.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.mainToolStrip.SuspendLayout()
        Me.formatToolStrip.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.InfoPanel.SuspendLayout()
        Me.LogPanel.SuspendLayout()
        Me.Panel76.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.StatusLogGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.CtxFindSpecial.SuspendLayout()
        Me.CtxReplaceSpecial.SuspendLayout()
        Me.SuspendLayout()
        '
        ' Names
        '
        Me.ChkStrike.Name = "ChkStrike"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.BckColorRc.Name = "BckColorRc"
        Me.FontColorRc.Name = "FontColorRc"
        Me.BtnApply.Name = "BtnApply"
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.CmbEditText.Name = "CmbEditText"
        Me.BtnUpdateText.Name = "BtnUpdateText"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.BtnCancelBar.Name = "BtnCancelBar"
        Me.CtxFindSpecial.Name = "CtxFindSpecial"
        Me.CtxFindMenuPM.Name = "CtxFindMenuPM"
        Me.ctxFindMenuTC.Name = "ctxFindMenuTC"
        Me.CtxFindMenuAD.Name = "CtxFindMenuAD"
        Me.CtxFindMenuAL.Name = "CtxFindMenuAL"
        Me.CtxFindMenuMLB.Name = "CtxFindMenuMLB"
        Me.CtxFindMenuAC.Name = "CtxFindMenuAC"
        Me.CtxReplaceSpecial.Name = "CtxReplaceSpecial"
        Me.CtxReplacePM.Name = "CtxReplacePM"
        Me.CtxReplaceTC.Name = "CtxReplaceTC"
        Me.CtxReplaceCC.Name = "CtxReplaceCC"
        Me.CtxFindMenuCC.Name = "CtxFindMenuCC"
        Me.CtxFindMenuSC.Name = "CtxFindMenuSC"
        Me.CtxFindMenuPC.Name = "CtxFindMenuPC"
        Me.CtxFindMenuCB.Name = "CtxFindMenuCB"
        Me.CtxFindMenuMD.Name = "CtxFindMenuMD"
        Me.CtxFindMenuND.Name = "CtxFindMenuND"
        Me.CtxFindMenuEM.Name = "CtxFindMenuEM"
        Me.CtxFindMenuF.Name = "CtxFindMenuF"
        Me.CtxFindMenuFM.Name = "CtxFindMenuFM"
        Me.CtxFindMenuG.Name = "CtxFindMenuG"
        Me.CtxFindMenuMPB.Name = "CtxFindMenuMPB"
        Me.CtxFindMenuNH.Name = "CtxFindMenuNH"
        Me.CtxFindMenuNS.Name = "CtxFindMenuNS"
        Me.CtxFindMenuOH.Name = "CtxFindMenuOH"
        Me.CtxFindMenuSB.Name = "CtxFindMenuSB"
        Me.ctxFindMenuWS.Name = "ctxFindMenuWS"
        Me.ctxFindMenu1.Name = "ctxFindMenu1"
        Me.ctxFindMenu2.Name = "ctxFindMenu2"
        Me.ctxFindMenu3.Name = "ctxFindMenu3"
        Me.ctxFindMenu4.Name = "ctxFindMenu4"
        Me.ctxReplaceSC.Name = "ctxReplaceSC"
        Me.ctxReplacePC.Name = "ctxReplacePC"
        Me.ctxReplaceDC.Name = "ctxReplaceDC"
        Me.ctxReplaceCB.Name = "ctxReplaceCB"
        Me.ctxReplaceMD.Name = "ctxReplaceMD"
        Me.ctxReplaceND.Name = "ctxReplaceND"
        Me.ctxReplaceFWT.Name = "ctxReplaceFWT"
        Me.ctxReplaceMLB.Name = "ctxReplaceMLB"
        Me.ctxReplaceMPB.Name = "ctxReplaceMPB"
        Me.ctxReplaceNH.Name = "ctxReplaceNH"
        Me.ctxReplaceNS.Name = "ctxReplaceNS"
        Me.ctxReplaceOH.Name = "ctxReplaceOH"
        Me.ctxReplace1.Name = "ctxReplace1"
        Me.ctxReplace2.Name = "ctxReplace2"
        Me.ctxReplace3.Name = "ctxReplace3"
        Me.ctxReplace4.Name = "ctxReplace4"
        Me.btnSpecialF.Name = "btnSpecialF"
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TextFormatCheck.Name = "TextFormatCheck"
        Me.Label16.Name = "Label16"
        Me.HalfAndFullCheck.Name = "HalfAndFullCheck"
        Me.Label13.Name = "Label13"
        Me.MatchDashCheck.Name = "MatchDashCheck"
        Me.chkSLE.Name = "chkSLE"
        Me.chkWildCard.Name = "chkWildCard"
        Me.chkOneMW.Name = "chkOneMW"
        Me.chkOneMC.Name = "chkOneMC"
        Me.tabOptions.Name = "tabOptions"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage4.Name = "TabPage4"
        Me.txtFColor.Name = "txtFColor"
        Me.tlbReplaceDoublestrike.Name = "tlbReplaceDoublestrike"
        Me.tlbReplaceShadow.Name = "tlbReplaceShadow"
        Me.tlbReplaceOutline.Name = "tlbReplaceOutline"
        Me.tlbReplaceEmboss.Name = "tlbReplaceEmboss"
        Me.tlbReplaceEngrave.Name = "tlbReplaceEngrave"
        Me.tlbReplaceHidden.Name = "tlbReplaceHidden"
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.tlbFindAllCaps.Name = "tlbFindAllCaps"
        Me.tlbReplaceAllCaps.Name = "tlbReplaceAllCaps"
        Me.tlbFindColor.Name = "tlbFindColor"
        Me.tlbReplaceColor.Name = "tlbReplaceColor"
        Me.lstFindReplace.Name = "lstFindReplace"
        Me.mnuAWF.Name = "mnuAWF"
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.fontLayoutPanel.Name = "fontLayoutPanel"
        Me.findFontGroup.Name = "findFontGroup"
        Me.FindFontNameBox.Name = "FindFontNameBox"
        Me.findFontNameLabel.Name = "findFontNameLabel"
        Me.findFontSizeLabel.Name = "findFontSizeLabel"
        Me.FindFontSizeBox.Name = "FindFontSizeBox"
        Me.findStyleLabel.Name = "findStyleLabel"
        Me.findLayoutPanel.Name = "findLayoutPanel"
        Me.findFormatTab.Name = "findFormatTab"
        Me.findFormatGroup.Name = "findFormatGroup"
        Me.findEffectsPanel.Name = "findEffectsPanel"
        Me.findStylePanel.Name = "findStylePanel"
        Me.findScriptPanel.Name = "findScriptPanel"
        Me.findColorPanel.Name = "findColorPanel"
        Me.FindSuperscriptCheck.Name = "FindSuperscriptCheck"
        Me.FindSubscriptCheck.Name = "FindSubscriptCheck"
        Me.FindHiddenCheck.Name = "FindHiddenCheck"
        Me.FindAllCheck.Name = "FindAllCheck"
        Me.FindDoubleStrikeCheck.Name = "FindDoubleStrikeCheck"
        Me.FindItalicCheck.Name = "FindItalicCheck"
        Me.FindSmallCapsCheck.Name = "FindSmallCapsCheck"
        Me.FindStrikeCheck.Name = "FindStrikeCheck"
        Me.FindBoldCheck.Name = "FindBoldCheck"
        Me.FindUnderlineCheck.Name = "FindUnderlineCheck"
        Me.FindInHighlightCheck.Name = "FindInHighlightCheck"
        Me.FindEngraveCheck.Name = "FindEngraveCheck"
        Me.FindShadowCheck.Name = "FindShadowCheck"
        Me.FindEmbossCheck.Name = "FindEmbossCheck"
        Me.FindOutlineCheck.Name = "FindOutlineCheck"
        Me.replaceLayoutPanel.Name = "replaceLayoutPanel"
        Me.ReplaceFontGroup.Name = "ReplaceFontGroup"
        Me.replaceFormatLayoutPanel.Name = "replaceFormatLayoutPanel"
        Me.label9.Name = "label9"
        Me.label10.Name = "label10"
        Me.ReplaceFontSizeBox.Name = "ReplaceFontSizeBox"
        Me.label11.Name = "label11"
        Me.ReplaceFontNameBox.Name = "ReplaceFontNameBox"
        Me.ReplaceFormatGroup.Name = "ReplaceFormatGroup"
        Me.panel5.Name = "panel5"
        Me.NormalTextCheck.Name = "NormalTextCheck"
        Me.ReplaceBoldCheck.Name = "ReplaceBoldCheck"
        Me.ReplaceItalicCheck.Name = "ReplaceItalicCheck"
        Me.UnderlineCheckBox.Name = "UnderlineCheckBox"
        Me.BackColorButton.Name = "BackColorButton"
        Me.ReplaceForeColorButton.Name = "ReplaceForeColorButton"
        Me.Panel32.Name = "Panel32"
        Me.EffectGroupPanel.Name = "EffectGroupPanel"
        Me.Panel34.Name = "Panel34"
        Me.SuperCheckBox.Name = "SuperCheckBox"
        Me.SubCheckBox.Name = "SubCheckBox"
        Me.HiddenCheckBox.Name = "HiddenCheckBox"
        Me.AllCheckBox.Name = "AllCheckBox"
        Me.DoubleStrikeCheckBox.Name = "DoubleStrikeCheckBox"
        Me.SmallCapsCheckBox.Name = "SmallCapsCheckBox"
        Me.StrikeCheckBox.Name = "StrikeCheckBox"
        Me.EngraveCheckBox.Name = "EngraveCheckBox"
        Me.ShadowCheckBox.Name = "ShadowCheckBox"
        Me.EmbossCheckBox.Name = "EmbossCheckBox"
        Me.OutlineCheckBox.Name = "OutlineCheckBox"
        Me.Label14.Name = "Label14"
        Me.FindWordTextBox.Name = "FindWordTextBox"
        Me.ReplaceWordTextBox.Name = "ReplaceWordTextBox"
        Me.ExtraMenuItem2.Name = "ExtraMenuItem2"
        Me.ShadowMenuItem.Name = "ShadowMenuItem"
        Me.OutlineMenuItem.Name = "OutlineMenuItem"
        Me.EmbossMenuItem.Name = "EmbossMenuItem"
        Me.EngraveMenuItem.Name = "EngraveMenuItem"
        Me.HiddenMenuItem.Name = "HiddenMenuItem"
        Me.AddFilesMenuItem.Name = "AddFilesMenuItem"
        Me.AddFolderMenuItem.Name = "AddFolderMenuItem"
        Me.LogPanel.Name = "LogPanel"
        Me.Panel72.Name = "Panel72"
        Me.FooterPanel.Name = "FooterPanel"
        Me.Panel75.Name = "Panel75"
        Me.Panel76.Name = "Panel76"
        Me.Label20.Name = "Label20"
        Me.Button7.Name = "Button7"
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.ResultsList.Name = "ResultsList"
        Me.ColumnHeader1.Name = "ColumnHeader1"
        Me.ColumnHeader2.Name = "ColumnHeader2"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.mnuActivate.Name = "mnuActivate"
        Me.BufferRichTextBox.Name = "BufferRichTextBox"
        Me.mnuImportWordsF.Name = "mnuImportWordsF"
        Me.mnuImportWordsR.Name = "mnuImportWordsR"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.mnuImportWords.Name = "mnuImportWords"
        Me.mnuSaveWords.Name = "mnuSaveWords"
        Me.StartFindReplaceToolStripMenuItem.Name = "StartFindReplaceToolStripMenuItem"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.mnuOpenTarget.Name = "mnuOpenTarget"
        Me.ShowLogFileToolStripMenuItem.Name = "ShowLogFileToolStripMenuItem"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.CellFontNameBox.Name = "CellFontNameBox"
        Me.CellFontSizeBox.Name = "CellFontSizeBox"
        Me.btnApplyFontStyle.Name = "btnApplyFontStyle"
        Me.Label21.Name = "Label21"
        Me.Button1.Name = "Button1"
        Me.btnFormat.Name = "btnFormat"
        Me.panelF.Name = "panelF"
        Me.panelR.Name = "panelR"
        Me.btnFormatR.Name = "btnFormatR"
        Me.btnSpecialR.Name = "btnSpecialR"
        Me.Label2.Name = "Label2"
        Me.DefaultColorCheck.Name = "DefaultColorCheck"
        Me.Panel39.Name = "Panel39"
        Me.Label23.Name = "Label23"
        Me.Label24.Name = "Label24"
        Me.MainToolStrip2.Name = "MainToolStrip2"
        Me.AddFilesButton.Name = "AddFilesButton"
        Me.AddFolderButton.Name = "AddFolderButton"
        Me.AddSeparator.Name = "AddSeparator"
        Me.RemoveSelectedButton.Name = "RemoveSelectedButton"
        Me.EmptyListButton.Name = "EmptyListButton"
        Me.RemoveSeparator.Name = "RemoveSeparator"
        Me.StatusLabel.Name = "StatusLabel"
        Me.EmptyCheckBox.Name = "EmptyCheckBox"
        Me.CurrentStatusLabel.Name = "CurrentStatusLabel"
        Me.WordsToolStrip.Name = "WordsToolStrip"
        Me.LoadWordsButton.Name = "LoadWordsButton"
        Me.LoadSeparator.Name = "LoadSeparator"
        Me.FindSeparator2.Name = "FindSeparator2"
        Me.FindSpecialDropDown.Name = "FindSpecialDropDown"
        Me.MenuItem10.Name = "MenuItem10"
        Me.AddSetButton.Name = "AddSetButton"
        Me.MenuItem8.Name = "MenuItem8"
        Me.MenuItem9.Name = "MenuItem9"
        Me.MenuItem11.Name = "MenuItem11"
        Me.MenuItem12.Name = "MenuItem12"
        Me.MenuItem13.Name = "MenuItem13"
        Me.MenuItem14.Name = "MenuItem14"
        Me.MenuItem15.Name = "MenuItem15"
        Me.MenuItem16.Name = "MenuItem16"
        Me.MenuItem17.Name = "MenuItem17"
        Me.MenuItem18.Name = "MenuItem18"
        Me.MenuItem19.Name = "MenuItem19"
        Me.MenuItem20.Name = "MenuItem20"
        Me.MenuItem21.Name = "MenuItem21"
        Me.MenuItem22.Name = "MenuItem22"
        Me.MenuItem23.Name = "MenuItem23"
        Me.MenuItem24.Name = "MenuItem24"
        Me.MenuItem25.Name = "MenuItem25"
        Me.MenuItem26.Name = "MenuItem26"
        Me.MenuItem27.Name = "MenuItem27"
        Me.MenuItem28.Name = "MenuItem28"
        Me.MenuItem29.Name = "MenuItem29"
        Me.findOptionsTable.Name = "findOptionsTable"
        Me.FindAllWordsCheck.Name = "FindAllWordsCheck"
        Me.findOptionsCaption.Name = "findOptionsCaption"
        Me.findFormatsLabel.Name = "findFormatsLabel"
        Me.ReplaceOptionsCaption.Name = "ReplaceOptionsCaption"
        Me.findReplacePanel.Name = "findReplacePanel"
        Me.firstToolStrip.Name = "firstToolStrip"
        Me.secondToolStrip.Name = "secondToolStrip"
        Me.importWordsButton.Name = "importWordsButton"
        Me.importWordsOnlyItem.Name = "importWordsOnlyItem"
        Me.importWordsWithFormatItem.Name = "importWordsWithFormatItem"
        Me.saveWordsButton.Name = "saveWordsButton"
        Me.formatSeparator.Name = "formatSeparator"
        Me.clearFormattingButton.Name = "clearFormattingButton"
        Me.removeSeparator2.Name = "removeSeparator2"
        Me.removeSelectedWordsButton.Name = "removeSelectedWordsButton"
        Me.clearWordsButton.Name = "clearWordsButton"
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.statusSeparator.Name = "statusSeparator"
        Me.filesLabel.Name = "filesLabel"
        Me.TotalWordsLabel.Name = "TotalWordsLabel"
        Me.lblStatus.Name = "lblStatus"
        Me.filterSeparator.Name = "filterSeparator"
        Me.extensionSeparator.Name = "extensionSeparator"
        Me.nameSeparator.Name = "nameSeparator"
        Me.revertSeparator.Name = "revertSeparator"
        Me.filterListButton.Name = "filterListButton"
        Me.filterFileExtItem.Name = "filterFileExtItem"
        Me.filterFileNamesItem.Name = "filterFileNamesItem"
        Me.BackupList.Name = "BackupList"
        Me.columnHeader3.Name = "columnHeader3"
        Me.columnHeader5.Name = "columnHeader5"
        Me.columnHeader8.Name = "columnHeader8"
        Me.AllFilesList.Name = "AllFilesList"
        Me.columnHeader9.Name = "columnHeader9"
        Me.columnHeader10.Name = "columnHeader10"
        Me.columnHeader11.Name = "columnHeader11"
        Me.originalSeparator.Name = "originalSeparator"
        Me.revertListItem.Name = "revertListItem"
        Me.mainSplitContainer.Name = "mainSplitContainer"
        Me.leftPanel.Name = "leftPanel"
        Me.addWordsPanel.Name = "addWordsPanel"
        Me.panel3.Name = "panel3"
        Me.centerPanel.Name = "centerPanel"
        Me.label1.Name = "label1"
        Me.Step2Layout.Name = "Step2Layout"
        Me.SearchOptionsPanel.Name = "SearchOptionsPanel"
        Me.SearchOptionsLayout.Name = "SearchOptionsLayout"
        Me.FormattingPanel.Name = "FormattingPanel"
        Me.SecondaryPanel.Name = "SecondaryPanel"
        Me.MainLayout.Name = "MainLayout"
        Me.InfoLabel.Name = "InfoLabel"
        Me.MainToolStrip3.Name = "MainToolStrip3"
        Me.StartButton.Name = "StartButton"
        Me.StartSeparator.Name = "StartSeparator"
        Me.QuitButton.Name = "QuitButton"
        Me.LogFileButton.Name = "LogFileButton"
        Me.LogSeparator.Name = "LogSeparator"
        Me.HelpSeparator.Name = "HelpSeparator"
        Me.HelpButton.Name = "HelpButton"
        Me.OpenTargetSeparator.Name = "OpenTargetSeparator"
        Me.OpenTargetButton.Name = "OpenTargetButton"
        Me.FindFontMenu.Name = "FindFontMenu"
        Me.FindHighlightMenu.Name = "FindHighlightMenu"
        Me.FindSeparator.Name = "FindSeparator"
        Me.FindAdvanceMenu.Name = "FindAdvanceMenu"
        Me.FindShadowMenu.Name = "FindShadowMenu"
        Me.FindOutlineMenu.Name = "FindOutlineMenu"
        Me.FindEmbossMenu.Name = "FindEmbossMenu"
        Me.FindEngraveMenu.Name = "FindEngraveMenu"
        Me.FindHiddenMenu.Name = "FindHiddenMenu"
        Me.FindSmallCapsMenu.Name = "FindSmallCapsMenu"
        Me.FindSuperscriptMenu.Name = "FindSuperscriptMenu"
        Me.FindSubscriptMenu.Name = "FindSubscriptMenu"
        Me.FindDoublestrikeMenu.Name = "FindDoublestrikeMenu"
        Me.ReplaceFontMenu.Name = "ReplaceFontMenu"
        Me.ReplaceHighlightMenu.Name = "ReplaceHighlightMenu"
        Me.ReplaceAdvanceMenu.Name = "ReplaceAdvanceMenu"
        Me.ReplaceNormalMenu.Name = "ReplaceNormalMenu"
        Me.ReplaceSmallCapsMenu.Name = "ReplaceSmallCapsMenu"
        Me.ReplaceSuperscriptMenu.Name = "ReplaceSuperscriptMenu"
        Me.ReplaceSubscriptMenu.Name = "ReplaceSubscriptMenu"
        Me.ReplaceDoublestrikeMenu.Name = "ReplaceDoublestrikeMenu"
        Me.panelMain.Name = "panelMain"
        Me.tableMain.Name = "tableMain"
        Me.mainSplitter.Name = "mainSplitter"
        Me.splitterStep1N2.Name = "splitterStep1N2"
        Me.tableAddFiles.Name = "tableAddFiles"
        Me.formattingTable.Name = "formattingTable"
        Me.menuMain.Name = "menuMain"
        Me.fileMenuItem.Name = "fileMenuItem"
        Me.toolsMenuItem.Name = "toolsMenuItem"
        Me.helpMenuItem.Name = "helpMenuItem"
        Me.filesPanel.Name = "filesPanel"
        Me.filesList.Name = "filesList"
        Me.clmFileName.Name = "clmFileName"
        Me.columnHeader6.Name = "columnHeader6"
        Me.clmStatus.Name = "clmStatus"
        Me.findReplaceTable.Name = "findReplaceTable"
        Me.findWhatLabel.Name = "findWhatLabel"
        Me.lblReplaceWith.Name = "lblReplaceWith"
        Me.InfoPanel.Name = "InfoPanel"
        Me.CellEditorPanel.Name = "CellEditorPanel"
        Me.mainToolStrip.Name = "mainToolStrip"
        Me.fileOptionsButton.Name = "fileOptionsButton"
        Me.matchCaseItem.Name = "matchCaseItem"
        Me.matchWholeWordItem.Name = "matchWholeWordItem"
        Me.WildcardItem.Name = "WildcardItem"
        Me.HighlightItem.Name = "HighlightItem"
        Me.SearchLevelItem.Name = "SearchLevelItem"
        Me.findReplaceOptionsButton.Name = "findReplaceOptionsButton"
        Me.extraMenuItem.Name = "extraMenuItem"
        Me.matchDashItem.Name = "matchDashItem"
        Me.halfAndFullItem.Name = "halfAndFullItem"
        Me.TextFormatItem.Name = "TextFormatItem"
        Me.doubleSpaceItem.Name = "doubleSpaceItem"
        Me.SubscriptItem.Name = "SubscriptItem"
        Me.SuperscriptItem.Name = "SuperscriptItem"
        Me.SmallCapsItem.Name = "SmallCapsItem"
        Me.allCapsItem.Name = "allCapsItem"
        Me.NormalTextItem.Name = "NormalTextItem"
        Me.formatToolStrip.Name = "formatToolStrip"
        Me.boldButton.Name = "boldButton"
        Me.UnderlineButton.Name = "UnderlineButton"
        Me.ItalicButton.Name = "ItalicButton"
        Me.OptionsButton.Name = "OptionsButton"
        Me.label3.Name = "label3"
        Me.chkEmpty.Name = "chkEmpty"
        Me.toolStrip6.Name = "toolStrip6"
        Me.toolStripMenuItem29.Name = "toolStripMenuItem29"
        Me.toolStripMenuItem30.Name = "toolStripMenuItem30"
        Me.toolStripMenuItem31.Name = "toolStripMenuItem31"
        Me.toolStripMenuItem32.Name = "toolStripMenuItem32"
        Me.toolStripMenuItem33.Name = "toolStripMenuItem33"
        Me.toolStripMenuItem34.Name = "toolStripMenuItem34"
        Me.tlbReplaceSpecial.Name = "tlbReplaceSpecial"
        Me.toolStripMenuItem35.Name = "toolStripMenuItem35"
        Me.toolStripMenuItem36.Name = "toolStripMenuItem36"
        Me.toolStripMenuItem37.Name = "toolStripMenuItem37"
        Me.toolStripMenuItem38.Name = "toolStripMenuItem38"
        Me.toolStripMenuItem39.Name = "toolStripMenuItem39"
        Me.toolStripMenuItem40.Name = "toolStripMenuItem40"
        Me.toolStripMenuItem41.Name = "toolStripMenuItem41"
        Me.toolStripMenuItem42.Name = "toolStripMenuItem42"
        Me.toolStripMenuItem43.Name = "toolStripMenuItem43"
        Me.toolStripMenuItem44.Name = "toolStripMenuItem44"
        Me.toolStripMenuItem45.Name = "toolStripMenuItem45"
        Me.toolStripMenuItem46.Name = "toolStripMenuItem46"
        Me.toolStripMenuItem47.Name = "toolStripMenuItem47"
        Me.toolStripMenuItem48.Name = "toolStripMenuItem48"
        Me.toolStripMenuItem49.Name = "toolStripMenuItem49"
        Me.toolStripMenuItem50.Name = "toolStripMenuItem50"
        Me.toolStripMenuItem51.Name = "toolStripMenuItem51"
        Me.toolStripMenuItem52.Name = "toolStripMenuItem52"
        Me.toolStripMenuItem53.Name = "toolStripMenuItem53"
        Me.tlbFindFormat.Name = "tlbFindFormat"
        Me.removeFindFormattingToolStripMenuItem.Name = "removeFindFormattingToolStripMenuItem"
        Me.toolStripMenuItem54.Name = "toolStripMenuItem54"
        Me.tlbReplaceFormat.Name = "tlbReplaceFormat"
        Me.toolStripMenuItem55.Name = "toolStripMenuItem55"
        Me.toolStripMenuItem56.Name = "toolStripMenuItem56"
        Me.btnAddSet.Name = "btnAddSet"
        Me.lblFindOptions.Name = "lblFindOptions"
        Me.lblReplaceOptions.Name = "lblReplaceOptions"
        Me.panelSearchOptions.Name = "panelSearchOptions"
        Me.mainSplitContainer2.Name = "mainSplitContainer2"
        Me.panel6.Name = "panel6"
        Me.replaceShadowMenu.Name = "replaceShadowMenu"
        Me.replaceOutlineMenu.Name = "replaceOutlineMenu"
        Me.replaceEmbossMenu.Name = "replaceEmbossMenu"
        Me.replaceEngraveMenu.Name = "replaceEngraveMenu"
        Me.replaceHiddenMenu.Name = "replaceHiddenMenu"
        Me.findMenuSeparator.Name = "findMenuSeparator"
        Me.findAllCapsMenu.Name = "findAllCapsMenu"
        Me.replaceAllCapsMenu.Name = "replaceAllCapsMenu"
        Me.findColorMenu.Name = "findColorMenu"
        Me.replaceColorMenu.Name = "replaceColorMenu"
        Me.findReplaceGrid.Name = "findReplaceGrid"
        Me.StatusLogGrid.Name = "StatusLogGrid"
        Me.autoWordFormatMenu.Name = "autoWordFormatMenu"
        Me.settingsSeparator.Name = "settingsSeparator"
        Me.FindFormatsCaption.Name = "FindFormatsCaption"
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.HintPanel.Name = "HintPanel"
        Me.label12.Name = "label12"
        Me.label15.Name = "label15"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.SearchInGroup.Name = "SearchInGroup"
        '
        ' Components
        '
        Me.ProgressTimer.Interval = 1000
        Me.OpenFileDialog.Title = "Open"
        Me.SaveGridDialog.Title = "Save word list"
        Me.FontPicker.ShowEffects = True
        Me.ColorPicker.FullOpen = True
        '
        ' menuMain
        '
        Me.menuMain.Dock = DockStyle.Top
        Me.menuMain.Items.AddRange(New ToolStripItem() {Me.fileMenuItem, Me.toolsMenuItem, Me.helpMenuItem})
        Me.menuMain.Location = New Point(0, 0)
        Me.menuMain.Size = New Size(984, 24)
        Me.menuMain.TabIndex = 0
        '
        ' fileMenuItem
        '
        Me.fileMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.AddFilesMenuItem, Me.AddFolderMenuItem, Me.ToolStripSeparator3, Me.mnuImportWords, Me.mnuImportWordsF, Me.mnuImportWordsR, Me.mnuSaveWords, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.fileMenuItem.Text = "&File"
        Me.AddFilesMenuItem.Text = "Add files..."
        Me.AddFolderMenuItem.Text = "Add folder..."
        Me.mnuImportWords.Text = "Import word list..."
        Me.mnuImportWordsF.Text = "Import find words from file..."
        Me.mnuImportWordsR.Text = "Import replace words from file..."
        Me.mnuSaveWords.Text = "Save word list..."
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        ' toolsMenuItem
        '
        Me.toolsMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.StartFindReplaceToolStripMenuItem, Me.ShowLogFileToolStripMenuItem, Me.mnuOpenTarget, Me.ToolStripSeparator8, Me.ToolStripMenuItem3})
        Me.toolsMenuItem.Text = "&Tools"
        Me.StartFindReplaceToolStripMenuItem.Text = "Start find and replace"
        Me.ShowLogFileToolStripMenuItem.Text = "Show results"
        Me.mnuOpenTarget.Text = "Open output folder"
        Me.mnuOpenTarget.Enabled = False
        Me.ToolStripMenuItem3.Text = "Options..."
        '
        ' helpMenuItem
        '
        Me.helpMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.mnuActivate})
        Me.helpMenuItem.Text = "&Help"
        Me.mnuActivate.Text = "Activate..."
        Me.AboutToolStripMenuItem.Text = "Home page"
        '
        ' MainToolStrip3
        '
        Me.MainToolStrip3.Dock = DockStyle.Top
        Me.MainToolStrip3.GripStyle = ToolStripGripStyle.Hidden
        Me.MainToolStrip3.Items.AddRange(New ToolStripItem() {Me.StartButton, Me.OptionsButton, Me.LogFileButton, Me.OpenTargetSeparator, Me.OpenTargetButton, Me.HelpSeparator, Me.QuitButton})
        Me.MainToolStrip3.Location = New Point(0, 24)
        Me.MainToolStrip3.Size = New Size(984, 25)
        Me.MainToolStrip3.TabIndex = 1
        Me.StartButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.StartButton.Text = "Start"
        Me.StartButton.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        Me.StartButton.ToolTipText = "Start find and replace in the listed files"
        Me.OptionsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.OptionsButton.Text = "Options"
        Me.LogFileButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.LogFileButton.Text = "Results"
        Me.OpenTargetButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.OpenTargetButton.Text = "Open output"
        Me.OpenTargetButton.Enabled = False
        Me.HelpButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.HelpButton.Text = "Help"
        Me.QuitButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.QuitButton.Text = "Exit"
        '
        ' panelMain: the main area. LogPanel covers it when the results are shown.
        '
        Me.panelMain.Controls.Add(Me.mainSplitContainer)
        Me.panelMain.Controls.Add(Me.LogPanel)
        Me.panelMain.Dock = DockStyle.Fill
        Me.panelMain.Location = New Point(0, 49)
        Me.panelMain.Size = New Size(984, 568)
        Me.panelMain.TabIndex = 2
        '
        ' mainSplitContainer: file list on top, words part below
        '
        Me.mainSplitContainer.Dock = DockStyle.Fill
        Me.mainSplitContainer.Orientation = Orientation.Horizontal
        Me.mainSplitContainer.Location = New Point(0, 0)
        Me.mainSplitContainer.Size = New Size(984, 568)
        Me.mainSplitContainer.Panel1MinSize = 80
        Me.mainSplitContainer.Panel2MinSize = 250
        Me.mainSplitContainer.SplitterDistance = 160
        Me.mainSplitContainer.SplitterWidth = 5
        Me.mainSplitContainer.FixedPanel = FixedPanel.Panel1
        Me.mainSplitContainer.TabIndex = 0
        Me.mainSplitContainer.Panel1.Controls.Add(Me.filesList)
        Me.mainSplitContainer.Panel1.Controls.Add(Me.MainToolStrip2)
        Me.mainSplitContainer.Panel2.Controls.Add(Me.findReplaceGrid)
        Me.mainSplitContainer.Panel2.Controls.Add(Me.HintPanel)
        Me.mainSplitContainer.Panel2.Controls.Add(Me.WordsToolStrip)
        Me.mainSplitContainer.Panel2.Controls.Add(Me.centerPanel)
        Me.mainSplitContainer.Panel2.Controls.Add(Me.InfoPanel)
        '
        ' MainToolStrip2: file list commands
        '
        Me.MainToolStrip2.Dock = DockStyle.Top
        Me.MainToolStrip2.GripStyle = ToolStripGripStyle.Hidden
        Me.MainToolStrip2.Items.AddRange(New ToolStripItem() {Me.AddFilesButton, Me.AddFolderButton, Me.AddSeparator, Me.RemoveSelectedButton, Me.EmptyListButton, Me.RemoveSeparator, Me.filterListButton})
        Me.MainToolStrip2.Location = New Point(0, 0)
        Me.MainToolStrip2.Size = New Size(984, 25)
        Me.MainToolStrip2.TabIndex = 0
        Me.AddFilesButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.AddFilesButton.Text = "Add files"
        Me.AddFolderButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.AddFolderButton.Text = "Add folder"
        Me.RemoveSelectedButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.RemoveSelectedButton.Text = "Remove"
        Me.EmptyListButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.EmptyListButton.Text = "Empty list"
        Me.filterListButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.filterListButton.Text = "Filter"
        Me.filterListButton.DropDownItems.AddRange(New ToolStripItem() {Me.filterFileExtItem, Me.filterFileNamesItem, Me.revertSeparator, Me.revertListItem})
        Me.filterFileExtItem.Text = "By extension..."
        Me.filterFileNamesItem.Text = "By name..."
        Me.revertListItem.Text = "Show all files"
        Me.revertListItem.Enabled = False
        '
        ' filesList: name, full path (SubItems(1)), status (SubItems(2))
        '
        Me.filesList.Columns.AddRange(New ColumnHeader() {Me.clmFileName, Me.columnHeader6, Me.clmStatus})
        Me.filesList.Dock = DockStyle.Fill
        Me.filesList.View = View.Details
        Me.filesList.FullRowSelect = True
        Me.filesList.MultiSelect = True
        Me.filesList.HideSelection = False
        Me.filesList.GridLines = True
        Me.filesList.UseCompatibleStateImageBehavior = False
        Me.filesList.Location = New Point(0, 25)
        Me.filesList.Size = New Size(984, 135)
        Me.filesList.TabIndex = 1
        Me.clmFileName.Text = "File name"
        Me.clmFileName.Width = 300
        Me.columnHeader6.Text = "Full path"
        Me.columnHeader6.Width = 460
        Me.clmStatus.Text = "Status"
        Me.clmStatus.Width = 180
        '
        ' AllFilesList (master list the filters read) and BackupList: hidden twins of filesList
        '
        Me.AllFilesList.Columns.AddRange(New ColumnHeader() {Me.columnHeader9, Me.columnHeader10, Me.columnHeader11})
        Me.AllFilesList.View = View.Details
        Me.AllFilesList.FullRowSelect = True
        Me.AllFilesList.UseCompatibleStateImageBehavior = False
        Me.AllFilesList.Visible = False
        Me.AllFilesList.Location = New Point(0, 0)
        Me.AllFilesList.Size = New Size(120, 60)
        Me.columnHeader9.Text = "File name"
        Me.columnHeader10.Text = "Full path"
        Me.columnHeader11.Text = "Status"
        Me.BackupList.Columns.AddRange(New ColumnHeader() {Me.columnHeader3, Me.columnHeader5, Me.columnHeader8})
        Me.BackupList.View = View.Details
        Me.BackupList.FullRowSelect = True
        Me.BackupList.UseCompatibleStateImageBehavior = False
        Me.BackupList.Visible = False
        Me.BackupList.Location = New Point(0, 0)
        Me.BackupList.Size = New Size(120, 60)
        Me.columnHeader3.Text = "File name"
        Me.columnHeader5.Text = "Full path"
        Me.columnHeader8.Text = "Status"
        '
        ' BufferRichTextBox: hidden buffer for saving and importing word lists
        '
        Me.BufferRichTextBox.Visible = False
        Me.BufferRichTextBox.Location = New Point(0, 0)
        Me.BufferRichTextBox.Size = New Size(100, 60)
        Me.BufferRichTextBox.TabStop = False
        '
        ' centerPanel: the inputs (left) and the option tabs (right)
        '
        Me.centerPanel.Controls.Add(Me.leftPanel)
        Me.centerPanel.Controls.Add(Me.tabOptions)
        Me.centerPanel.Dock = DockStyle.Top
        Me.centerPanel.Location = New Point(0, 0)
        Me.centerPanel.Size = New Size(984, 184)
        Me.centerPanel.TabIndex = 0
        '
        ' leftPanel
        '
        Me.leftPanel.Controls.Add(Me.findOptionsTable)
        Me.leftPanel.Controls.Add(Me.addWordsPanel)
        Me.leftPanel.Dock = DockStyle.Fill
        Me.leftPanel.Padding = New Padding(4, 2, 4, 0)
        Me.leftPanel.Location = New Point(0, 0)
        Me.leftPanel.Size = New Size(484, 184)
        Me.leftPanel.TabIndex = 0
        '
        ' addWordsPanel: the input table with its menu strip on the right
        '
        Me.addWordsPanel.Controls.Add(Me.findReplaceTable)
        Me.addWordsPanel.Controls.Add(Me.firstToolStrip)
        Me.addWordsPanel.Dock = DockStyle.Top
        Me.addWordsPanel.Location = New Point(4, 2)
        Me.addWordsPanel.Size = New Size(476, 106)
        Me.addWordsPanel.TabIndex = 0
        '
        ' firstToolStrip: special characters and format menus for the two inputs, stacked
        ' beside them
        '
        Me.firstToolStrip.Dock = DockStyle.Right
        Me.firstToolStrip.GripStyle = ToolStripGripStyle.Hidden
        Me.firstToolStrip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.firstToolStrip.Items.AddRange(New ToolStripItem() {Me.FindSpecialDropDown, Me.tlbFindFormat, Me.ToolStripSeparator27, Me.tlbReplaceSpecial, Me.tlbReplaceFormat})
        Me.firstToolStrip.Location = New Point(346, 0)
        Me.firstToolStrip.Size = New Size(130, 106)
        Me.firstToolStrip.TabIndex = 1
        Me.FindSpecialDropDown.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.FindSpecialDropDown.TextAlign = ContentAlignment.MiddleLeft
        Me.FindSpecialDropDown.Text = "Find special"
        Me.FindSpecialDropDown.DropDown = Me.CtxFindSpecial
        Me.tlbReplaceSpecial.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.tlbReplaceSpecial.TextAlign = ContentAlignment.MiddleLeft
        Me.tlbReplaceSpecial.Text = "Replace special"
        Me.tlbReplaceSpecial.DropDown = Me.CtxReplaceSpecial
        '
        ' tlbFindFormat
        '
        Me.tlbFindFormat.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.tlbFindFormat.TextAlign = ContentAlignment.MiddleLeft
        Me.tlbFindFormat.Text = "Find format"
        Me.tlbFindFormat.DropDownItems.AddRange(New ToolStripItem() {Me.FindFontMenu, Me.findColorMenu, Me.FindHighlightMenu, Me.FindSeparator, Me.FindDoublestrikeMenu, Me.FindSubscriptMenu, Me.FindSuperscriptMenu, Me.FindSmallCapsMenu, Me.findAllCapsMenu, Me.FindHiddenMenu, Me.FindShadowMenu, Me.FindOutlineMenu, Me.FindEmbossMenu, Me.FindEngraveMenu, Me.findMenuSeparator, Me.removeFindFormattingToolStripMenuItem})
        Me.FindFontMenu.Text = "Font..."
        Me.findColorMenu.Text = "Colour..."
        Me.FindHighlightMenu.Text = "Highlighted"
        Me.FindHighlightMenu.CheckOnClick = True
        Me.FindDoublestrikeMenu.Text = "Double line"
        Me.FindDoublestrikeMenu.CheckOnClick = True
        Me.FindSubscriptMenu.Text = "Subscript"
        Me.FindSubscriptMenu.CheckOnClick = True
        Me.FindSuperscriptMenu.Text = "Superscript"
        Me.FindSuperscriptMenu.CheckOnClick = True
        Me.FindSmallCapsMenu.Text = "Small caps"
        Me.FindSmallCapsMenu.CheckOnClick = True
        Me.findAllCapsMenu.Text = "All caps"
        Me.findAllCapsMenu.CheckOnClick = True
        Me.FindHiddenMenu.Text = "Hidden"
        Me.FindHiddenMenu.CheckOnClick = True
        Me.FindShadowMenu.Text = "Shadow"
        Me.FindShadowMenu.CheckOnClick = True
        Me.FindOutlineMenu.Text = "Outline"
        Me.FindOutlineMenu.CheckOnClick = True
        Me.FindEmbossMenu.Text = "Emboss"
        Me.FindEmbossMenu.CheckOnClick = True
        Me.FindEngraveMenu.Text = "Engrave"
        Me.FindEngraveMenu.CheckOnClick = True
        Me.removeFindFormattingToolStripMenuItem.Text = "Clear find format"
        '
        ' tlbReplaceFormat
        '
        Me.tlbReplaceFormat.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.tlbReplaceFormat.TextAlign = ContentAlignment.MiddleLeft
        Me.tlbReplaceFormat.Text = "Replace format"
        Me.tlbReplaceFormat.DropDownItems.AddRange(New ToolStripItem() {Me.ReplaceFontMenu, Me.replaceColorMenu, Me.ReplaceHighlightMenu, Me.ToolStripSeparator25, Me.ReplaceDoublestrikeMenu, Me.ReplaceSubscriptMenu, Me.ReplaceSuperscriptMenu, Me.ReplaceSmallCapsMenu, Me.replaceAllCapsMenu, Me.replaceHiddenMenu, Me.replaceShadowMenu, Me.replaceOutlineMenu, Me.replaceEmbossMenu, Me.replaceEngraveMenu, Me.ReplaceNormalMenu, Me.toolStripSeparator1, Me.toolStripMenuItem54})
        Me.ReplaceFontMenu.Text = "Font..."
        Me.replaceColorMenu.Text = "Text colour..."
        Me.ReplaceHighlightMenu.Text = "Highlight colour..."
        Me.ReplaceDoublestrikeMenu.Text = "Double line"
        Me.ReplaceDoublestrikeMenu.CheckOnClick = True
        Me.ReplaceSubscriptMenu.Text = "Subscript"
        Me.ReplaceSubscriptMenu.CheckOnClick = True
        Me.ReplaceSuperscriptMenu.Text = "Superscript"
        Me.ReplaceSuperscriptMenu.CheckOnClick = True
        Me.ReplaceSmallCapsMenu.Text = "Small caps"
        Me.ReplaceSmallCapsMenu.CheckOnClick = True
        Me.replaceAllCapsMenu.Text = "All caps"
        Me.replaceAllCapsMenu.CheckOnClick = True
        Me.replaceHiddenMenu.Text = "Hidden"
        Me.replaceHiddenMenu.CheckOnClick = True
        Me.replaceShadowMenu.Text = "Shadow"
        Me.replaceShadowMenu.CheckOnClick = True
        Me.replaceOutlineMenu.Text = "Outline"
        Me.replaceOutlineMenu.CheckOnClick = True
        Me.replaceEmbossMenu.Text = "Emboss"
        Me.replaceEmbossMenu.CheckOnClick = True
        Me.replaceEngraveMenu.Text = "Engrave"
        Me.replaceEngraveMenu.CheckOnClick = True
        Me.ReplaceNormalMenu.Text = "Clear formats"
        Me.ReplaceNormalMenu.CheckOnClick = True
        Me.toolStripMenuItem54.Text = "Clear replace format"
        '
        ' findReplaceTable: the two inputs, "Replace with nothing" and Add
        '
        Me.findReplaceTable.ColumnCount = 3
        Me.findReplaceTable.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.findReplaceTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.findReplaceTable.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.findReplaceTable.RowCount = 3
        Me.findReplaceTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0!))
        Me.findReplaceTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0!))
        Me.findReplaceTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0!))
        Me.findReplaceTable.Controls.Add(Me.findWhatLabel, 0, 0)
        Me.findReplaceTable.Controls.Add(Me.FindWordTextBox, 1, 0)
        Me.findReplaceTable.Controls.Add(Me.btnSpecialF, 2, 0)
        Me.findReplaceTable.Controls.Add(Me.lblReplaceWith, 0, 1)
        Me.findReplaceTable.Controls.Add(Me.ReplaceWordTextBox, 1, 1)
        Me.findReplaceTable.Controls.Add(Me.btnSpecialR, 2, 1)
        Me.findReplaceTable.Controls.Add(Me.EmptyCheckBox, 1, 2)
        Me.findReplaceTable.Controls.Add(Me.btnAddSet, 2, 2)
        Me.findReplaceTable.Dock = DockStyle.Fill
        Me.findReplaceTable.Location = New Point(0, 0)
        Me.findReplaceTable.Size = New Size(346, 106)
        Me.findReplaceTable.TabIndex = 0
        Me.findWhatLabel.Anchor = AnchorStyles.Left
        Me.findWhatLabel.AutoSize = True
        Me.findWhatLabel.Text = "Find what:"
        Me.FindWordTextBox.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Me.FindWordTextBox.TabIndex = 0
        Me.btnSpecialF.Anchor = AnchorStyles.Left
        Me.btnSpecialF.Size = New Size(66, 23)
        Me.btnSpecialF.Text = "Special"
        Me.btnSpecialF.UseVisualStyleBackColor = True
        Me.btnSpecialF.TabIndex = 1
        Me.lblReplaceWith.Anchor = AnchorStyles.Left
        Me.lblReplaceWith.AutoSize = True
        Me.lblReplaceWith.Text = "Replace with:"
        Me.ReplaceWordTextBox.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Me.ReplaceWordTextBox.TabIndex = 2
        Me.btnSpecialR.Anchor = AnchorStyles.Left
        Me.btnSpecialR.Size = New Size(66, 23)
        Me.btnSpecialR.Text = "Special"
        Me.btnSpecialR.UseVisualStyleBackColor = True
        Me.btnSpecialR.TabIndex = 3
        Me.EmptyCheckBox.Anchor = AnchorStyles.Left
        Me.EmptyCheckBox.AutoSize = True
        Me.EmptyCheckBox.Text = "Replace with nothing"
        Me.EmptyCheckBox.UseVisualStyleBackColor = True
        Me.EmptyCheckBox.TabIndex = 4
        Me.btnAddSet.Anchor = AnchorStyles.Left
        Me.btnAddSet.Size = New Size(66, 23)
        Me.btnAddSet.Text = "Add"
        Me.btnAddSet.UseVisualStyleBackColor = True
        Me.btnAddSet.TabIndex = 5
        '
        ' findOptionsTable: the three summary lines (caption + text)
        '
        Me.findOptionsTable.ColumnCount = 2
        Me.findOptionsTable.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 96.0!))
        Me.findOptionsTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.findOptionsTable.RowCount = 4
        Me.findOptionsTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 19.0!))
        Me.findOptionsTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 19.0!))
        Me.findOptionsTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 19.0!))
        Me.findOptionsTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.findOptionsTable.Controls.Add(Me.findOptionsCaption, 0, 0)
        Me.findOptionsTable.Controls.Add(Me.lblFindOptions, 1, 0)
        Me.findOptionsTable.Controls.Add(Me.FindFormatsCaption, 0, 1)
        Me.findOptionsTable.Controls.Add(Me.findFormatsLabel, 1, 1)
        Me.findOptionsTable.Controls.Add(Me.ReplaceOptionsCaption, 0, 2)
        Me.findOptionsTable.Controls.Add(Me.lblReplaceOptions, 1, 2)
        Me.findOptionsTable.Dock = DockStyle.Fill
        Me.findOptionsTable.Location = New Point(4, 108)
        Me.findOptionsTable.Size = New Size(476, 76)
        Me.findOptionsTable.TabIndex = 2
        Me.findOptionsCaption.Dock = DockStyle.Fill
        Me.findOptionsCaption.Margin = New Padding(3, 0, 0, 0)
        Me.findOptionsCaption.TextAlign = ContentAlignment.MiddleLeft
        Me.findOptionsCaption.ForeColor = SystemColors.GrayText
        Me.findOptionsCaption.Text = "Options:"
        Me.findOptionsCaption.Visible = False
        Me.FindFormatsCaption.Dock = DockStyle.Fill
        Me.FindFormatsCaption.Margin = New Padding(3, 0, 0, 0)
        Me.FindFormatsCaption.TextAlign = ContentAlignment.MiddleLeft
        Me.FindFormatsCaption.ForeColor = SystemColors.GrayText
        Me.FindFormatsCaption.Text = "Find format:"
        Me.FindFormatsCaption.Visible = False
        Me.ReplaceOptionsCaption.Dock = DockStyle.Fill
        Me.ReplaceOptionsCaption.Margin = New Padding(3, 0, 0, 0)
        Me.ReplaceOptionsCaption.TextAlign = ContentAlignment.MiddleLeft
        Me.ReplaceOptionsCaption.ForeColor = SystemColors.GrayText
        Me.ReplaceOptionsCaption.Text = "Replace format:"
        Me.ReplaceOptionsCaption.Visible = False
        Me.lblFindOptions.AutoEllipsis = True
        Me.lblFindOptions.Dock = DockStyle.Fill
        Me.lblFindOptions.Margin = New Padding(0)
        Me.lblFindOptions.TextAlign = ContentAlignment.MiddleLeft
        Me.lblFindOptions.ForeColor = Color.DarkBlue
        Me.lblFindOptions.Text = ""
        Me.findFormatsLabel.AutoEllipsis = True
        Me.findFormatsLabel.Dock = DockStyle.Fill
        Me.findFormatsLabel.Margin = New Padding(0)
        Me.findFormatsLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.findFormatsLabel.ForeColor = Color.DarkBlue
        Me.findFormatsLabel.Text = ""
        Me.lblReplaceOptions.AutoEllipsis = True
        Me.lblReplaceOptions.Dock = DockStyle.Fill
        Me.lblReplaceOptions.Margin = New Padding(0)
        Me.lblReplaceOptions.TextAlign = ContentAlignment.MiddleLeft
        Me.lblReplaceOptions.ForeColor = Color.DarkBlue
        Me.lblReplaceOptions.Text = ""
        '
        ' tabOptions: 0 search options, 1 find format, 2 replace format (the code selects by index)
        '
        Me.tabOptions.Controls.Add(Me.TabPage3)
        Me.tabOptions.Controls.Add(Me.findFormatTab)
        Me.tabOptions.Controls.Add(Me.TabPage4)
        Me.tabOptions.Dock = DockStyle.Right
        Me.tabOptions.Location = New Point(484, 0)
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New Size(500, 184)
        Me.tabOptions.TabIndex = 1
        '
        ' TabPage3: search options
        '
        Me.TabPage3.Controls.Add(Me.SearchOptionsLayout)
        Me.TabPage3.Padding = New Padding(3)
        Me.TabPage3.Text = "Search options"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.SearchOptionsLayout.ColumnCount = 2
        Me.SearchOptionsLayout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Me.SearchOptionsLayout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        Me.SearchOptionsLayout.RowCount = 6
        Me.SearchOptionsLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.SearchOptionsLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.SearchOptionsLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.SearchOptionsLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.SearchOptionsLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.SearchOptionsLayout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.SearchOptionsLayout.Controls.Add(Me.chkOneMC, 0, 0)
        Me.SearchOptionsLayout.Controls.Add(Me.chkOneMW, 0, 1)
        Me.SearchOptionsLayout.Controls.Add(Me.chkWildCard, 0, 2)
        Me.SearchOptionsLayout.Controls.Add(Me.chkSLE, 0, 3)
        Me.SearchOptionsLayout.Controls.Add(Me.FindAllWordsCheck, 0, 4)
        Me.SearchOptionsLayout.Controls.Add(Me.SearchInGroup, 1, 0)
        Me.SearchOptionsLayout.SetRowSpan(Me.SearchInGroup, 6)
        Me.SearchOptionsLayout.Dock = DockStyle.Fill
        Me.chkOneMC.Anchor = AnchorStyles.Left
        Me.chkOneMC.AutoSize = True
        Me.chkOneMC.Margin = New Padding(3, 0, 3, 0)
        Me.chkOneMC.Text = "Match case"
        Me.chkOneMC.UseVisualStyleBackColor = True
        Me.chkOneMW.Anchor = AnchorStyles.Left
        Me.chkOneMW.AutoSize = True
        Me.chkOneMW.Margin = New Padding(3, 0, 3, 0)
        Me.chkOneMW.Text = "Whole words only"
        Me.chkOneMW.UseVisualStyleBackColor = True
        Me.chkWildCard.Anchor = AnchorStyles.Left
        Me.chkWildCard.AutoSize = True
        Me.chkWildCard.Margin = New Padding(3, 0, 3, 0)
        Me.chkWildCard.Text = "Use wildcards"
        Me.chkWildCard.UseVisualStyleBackColor = True
        Me.chkSLE.Anchor = AnchorStyles.Left
        Me.chkSLE.AutoSize = True
        Me.chkSLE.Margin = New Padding(3, 0, 3, 0)
        Me.chkSLE.Text = "Sounds like"
        Me.chkSLE.UseVisualStyleBackColor = True
        Me.FindAllWordsCheck.Anchor = AnchorStyles.Left
        Me.FindAllWordsCheck.AutoSize = True
        Me.FindAllWordsCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindAllWordsCheck.Text = "All word forms"
        Me.FindAllWordsCheck.UseVisualStyleBackColor = True
        '
        ' SearchInGroup: where to search
        '
        Me.SearchInGroup.Controls.Add(Me.TableLayoutPanel11)
        Me.SearchInGroup.Dock = DockStyle.Fill
        Me.SearchInGroup.Text = "Search in"
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.RowCount = 4
        Me.TableLayoutPanel11.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New RowStyle(SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.MatchDashCheck, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.HalfAndFullCheck, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.TextFormatCheck, 0, 2)
        Me.TableLayoutPanel11.Dock = DockStyle.Fill
        Me.MatchDashCheck.Anchor = AnchorStyles.Left
        Me.MatchDashCheck.AutoSize = True
        Me.MatchDashCheck.Margin = New Padding(3, 0, 3, 0)
        Me.MatchDashCheck.Text = "Main document"
        Me.MatchDashCheck.Checked = True
        Me.MatchDashCheck.CheckState = CheckState.Checked
        Me.MatchDashCheck.UseVisualStyleBackColor = True
        Me.HalfAndFullCheck.Anchor = AnchorStyles.Left
        Me.HalfAndFullCheck.AutoSize = True
        Me.HalfAndFullCheck.Margin = New Padding(3, 0, 3, 0)
        Me.HalfAndFullCheck.Text = "Headers and footers"
        Me.HalfAndFullCheck.UseVisualStyleBackColor = True
        Me.TextFormatCheck.Anchor = AnchorStyles.Left
        Me.TextFormatCheck.AutoSize = True
        Me.TextFormatCheck.Margin = New Padding(3, 0, 3, 0)
        Me.TextFormatCheck.Text = "Text frames"
        Me.TextFormatCheck.UseVisualStyleBackColor = True
        '
        ' findFormatTab: find font (left) and find effects (right)
        '
        Me.findFormatTab.Controls.Add(Me.findLayoutPanel)
        Me.findFormatTab.Padding = New Padding(3)
        Me.findFormatTab.Text = "Find format"
        Me.findFormatTab.UseVisualStyleBackColor = True
        Me.findLayoutPanel.ColumnCount = 2
        Me.findLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
        Me.findLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.findLayoutPanel.RowCount = 1
        Me.findLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.findLayoutPanel.Controls.Add(Me.findFontGroup, 0, 0)
        Me.findLayoutPanel.Controls.Add(Me.findFormatGroup, 1, 0)
        Me.findLayoutPanel.Dock = DockStyle.Fill
        Me.findFontGroup.Controls.Add(Me.fontLayoutPanel)
        Me.findFontGroup.Dock = DockStyle.Fill
        Me.findFontGroup.Text = "Font"
        Me.fontLayoutPanel.ColumnCount = 2
        Me.fontLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.fontLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.fontLayoutPanel.RowCount = 5
        Me.fontLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.fontLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.fontLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.fontLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.fontLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.fontLayoutPanel.Controls.Add(Me.findFontNameLabel, 0, 0)
        Me.fontLayoutPanel.Controls.Add(Me.FindFontNameBox, 1, 0)
        Me.fontLayoutPanel.Controls.Add(Me.findFontSizeLabel, 0, 1)
        Me.fontLayoutPanel.Controls.Add(Me.FindFontSizeBox, 1, 1)
        Me.fontLayoutPanel.Controls.Add(Me.btnFormat, 0, 2)
        Me.fontLayoutPanel.SetColumnSpan(Me.btnFormat, 2)
        Me.fontLayoutPanel.Controls.Add(Me.txtFColor, 0, 3)
        Me.fontLayoutPanel.SetColumnSpan(Me.txtFColor, 2)
        Me.fontLayoutPanel.Dock = DockStyle.Fill
        Me.findFontNameLabel.Anchor = AnchorStyles.Left
        Me.findFontNameLabel.AutoSize = True
        Me.findFontNameLabel.Text = "Name:"
        Me.FindFontNameBox.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Me.FindFontNameBox.DropDownWidth = 220
        Me.FindFontNameBox.MaxDropDownItems = 16
        Me.findFontSizeLabel.Anchor = AnchorStyles.Left
        Me.findFontSizeLabel.AutoSize = True
        Me.findFontSizeLabel.Text = "Size:"
        Me.FindFontSizeBox.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Me.FindFontSizeBox.MaxDropDownItems = 16
        Me.btnFormat.Dock = DockStyle.Fill
        Me.btnFormat.Margin = New Padding(3, 1, 3, 1)
        Me.btnFormat.Text = "Font..."
        Me.btnFormat.UseVisualStyleBackColor = True
        Me.txtFColor.Dock = DockStyle.Fill
        Me.txtFColor.Margin = New Padding(3, 1, 3, 1)
        Me.txtFColor.Text = "Colour"
        Me.txtFColor.ForeColor = Color.White
        Me.txtFColor.SelectedColor = Color.Black
        '
        ' findFormatGroup: find effects, three columns
        '
        Me.findFormatGroup.Controls.Add(Me.formattingTable)
        Me.findFormatGroup.Dock = DockStyle.Fill
        Me.findFormatGroup.Text = "Effects"
        Me.formattingTable.ColumnCount = 3
        Me.formattingTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 31.0!))
        Me.formattingTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 31.0!))
        Me.formattingTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 38.0!))
        Me.formattingTable.RowCount = 6
        Me.formattingTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 21.0!))
        Me.formattingTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 21.0!))
        Me.formattingTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 21.0!))
        Me.formattingTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 21.0!))
        Me.formattingTable.RowStyles.Add(New RowStyle(SizeType.Absolute, 21.0!))
        Me.formattingTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.formattingTable.Controls.Add(Me.FindBoldCheck, 0, 0)
        Me.formattingTable.Controls.Add(Me.FindItalicCheck, 1, 0)
        Me.formattingTable.Controls.Add(Me.FindUnderlineCheck, 2, 0)
        Me.formattingTable.Controls.Add(Me.FindStrikeCheck, 0, 1)
        Me.formattingTable.Controls.Add(Me.FindDoubleStrikeCheck, 1, 1)
        Me.formattingTable.Controls.Add(Me.FindSubscriptCheck, 2, 1)
        Me.formattingTable.Controls.Add(Me.FindSuperscriptCheck, 0, 2)
        Me.formattingTable.Controls.Add(Me.FindSmallCapsCheck, 1, 2)
        Me.formattingTable.Controls.Add(Me.FindAllCheck, 2, 2)
        Me.formattingTable.Controls.Add(Me.FindHiddenCheck, 0, 3)
        Me.formattingTable.Controls.Add(Me.FindShadowCheck, 1, 3)
        Me.formattingTable.Controls.Add(Me.FindOutlineCheck, 2, 3)
        Me.formattingTable.Controls.Add(Me.FindEmbossCheck, 0, 4)
        Me.formattingTable.Controls.Add(Me.FindEngraveCheck, 1, 4)
        Me.formattingTable.Controls.Add(Me.FindInHighlightCheck, 2, 4)
        Me.formattingTable.Dock = DockStyle.Fill
        Me.FindBoldCheck.Anchor = AnchorStyles.Left
        Me.FindBoldCheck.AutoSize = True
        Me.FindBoldCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindBoldCheck.Text = "Bold"
        Me.FindBoldCheck.UseVisualStyleBackColor = True
        Me.FindItalicCheck.Anchor = AnchorStyles.Left
        Me.FindItalicCheck.AutoSize = True
        Me.FindItalicCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindItalicCheck.Text = "Italic"
        Me.FindItalicCheck.UseVisualStyleBackColor = True
        Me.FindUnderlineCheck.Anchor = AnchorStyles.Left
        Me.FindUnderlineCheck.AutoSize = True
        Me.FindUnderlineCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindUnderlineCheck.Text = "Underline"
        Me.FindUnderlineCheck.UseVisualStyleBackColor = True
        Me.FindStrikeCheck.Anchor = AnchorStyles.Left
        Me.FindStrikeCheck.AutoSize = True
        Me.FindStrikeCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindStrikeCheck.Text = "Strikethrough"
        Me.FindStrikeCheck.UseVisualStyleBackColor = True
        Me.FindDoubleStrikeCheck.Anchor = AnchorStyles.Left
        Me.FindDoubleStrikeCheck.AutoSize = True
        Me.FindDoubleStrikeCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindDoubleStrikeCheck.Text = "Double line"
        Me.FindDoubleStrikeCheck.UseVisualStyleBackColor = True
        Me.FindSubscriptCheck.Anchor = AnchorStyles.Left
        Me.FindSubscriptCheck.AutoSize = True
        Me.FindSubscriptCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindSubscriptCheck.Text = "Subscript"
        Me.FindSubscriptCheck.UseVisualStyleBackColor = True
        Me.FindSuperscriptCheck.Anchor = AnchorStyles.Left
        Me.FindSuperscriptCheck.AutoSize = True
        Me.FindSuperscriptCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindSuperscriptCheck.Text = "Superscript"
        Me.FindSuperscriptCheck.UseVisualStyleBackColor = True
        Me.FindSmallCapsCheck.Anchor = AnchorStyles.Left
        Me.FindSmallCapsCheck.AutoSize = True
        Me.FindSmallCapsCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindSmallCapsCheck.Text = "Small caps"
        Me.FindSmallCapsCheck.UseVisualStyleBackColor = True
        Me.FindAllCheck.Anchor = AnchorStyles.Left
        Me.FindAllCheck.AutoSize = True
        Me.FindAllCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindAllCheck.Text = "All caps"
        Me.FindAllCheck.UseVisualStyleBackColor = True
        Me.FindHiddenCheck.Anchor = AnchorStyles.Left
        Me.FindHiddenCheck.AutoSize = True
        Me.FindHiddenCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindHiddenCheck.Text = "Hidden"
        Me.FindHiddenCheck.UseVisualStyleBackColor = True
        Me.FindShadowCheck.Anchor = AnchorStyles.Left
        Me.FindShadowCheck.AutoSize = True
        Me.FindShadowCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindShadowCheck.Text = "Shadow"
        Me.FindShadowCheck.UseVisualStyleBackColor = True
        Me.FindOutlineCheck.Anchor = AnchorStyles.Left
        Me.FindOutlineCheck.AutoSize = True
        Me.FindOutlineCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindOutlineCheck.Text = "Outline"
        Me.FindOutlineCheck.UseVisualStyleBackColor = True
        Me.FindEmbossCheck.Anchor = AnchorStyles.Left
        Me.FindEmbossCheck.AutoSize = True
        Me.FindEmbossCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindEmbossCheck.Text = "Emboss"
        Me.FindEmbossCheck.UseVisualStyleBackColor = True
        Me.FindEngraveCheck.Anchor = AnchorStyles.Left
        Me.FindEngraveCheck.AutoSize = True
        Me.FindEngraveCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindEngraveCheck.Text = "Engrave"
        Me.FindEngraveCheck.UseVisualStyleBackColor = True
        Me.FindInHighlightCheck.Anchor = AnchorStyles.Left
        Me.FindInHighlightCheck.AutoSize = True
        Me.FindInHighlightCheck.Margin = New Padding(3, 0, 3, 0)
        Me.FindInHighlightCheck.Text = "Highlighted"
        Me.FindInHighlightCheck.UseVisualStyleBackColor = True
        '
        ' TabPage4: replace font (left) and replace effects and colours (right)
        '
        Me.TabPage4.Controls.Add(Me.replaceLayoutPanel)
        Me.TabPage4.Padding = New Padding(3)
        Me.TabPage4.Text = "Replace format"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.replaceLayoutPanel.ColumnCount = 2
        Me.replaceLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
        Me.replaceLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.replaceLayoutPanel.RowCount = 1
        Me.replaceLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.replaceLayoutPanel.Controls.Add(Me.ReplaceFontGroup, 0, 0)
        Me.replaceLayoutPanel.Controls.Add(Me.ReplaceFormatGroup, 1, 0)
        Me.replaceLayoutPanel.Dock = DockStyle.Fill
        Me.ReplaceFontGroup.Controls.Add(Me.replaceFormatLayoutPanel)
        Me.ReplaceFontGroup.Dock = DockStyle.Fill
        Me.ReplaceFontGroup.Text = "Font"
        Me.replaceFormatLayoutPanel.ColumnCount = 2
        Me.replaceFormatLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.replaceFormatLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.replaceFormatLayoutPanel.RowCount = 4
        Me.replaceFormatLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.replaceFormatLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.replaceFormatLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.replaceFormatLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.replaceFormatLayoutPanel.Controls.Add(Me.label9, 0, 0)
        Me.replaceFormatLayoutPanel.Controls.Add(Me.ReplaceFontNameBox, 1, 0)
        Me.replaceFormatLayoutPanel.Controls.Add(Me.label10, 0, 1)
        Me.replaceFormatLayoutPanel.Controls.Add(Me.ReplaceFontSizeBox, 1, 1)
        Me.replaceFormatLayoutPanel.Controls.Add(Me.btnFormatR, 0, 2)
        Me.replaceFormatLayoutPanel.SetColumnSpan(Me.btnFormatR, 2)
        Me.replaceFormatLayoutPanel.Dock = DockStyle.Fill
        Me.label9.Anchor = AnchorStyles.Left
        Me.label9.AutoSize = True
        Me.label9.Text = "Name:"
        Me.ReplaceFontNameBox.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Me.ReplaceFontNameBox.DropDownWidth = 220
        Me.ReplaceFontNameBox.MaxDropDownItems = 16
        Me.label10.Anchor = AnchorStyles.Left
        Me.label10.AutoSize = True
        Me.label10.Text = "Size:"
        Me.ReplaceFontSizeBox.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        Me.ReplaceFontSizeBox.MaxDropDownItems = 16
        Me.btnFormatR.Dock = DockStyle.Fill
        Me.btnFormatR.Margin = New Padding(3, 1, 3, 1)
        Me.btnFormatR.Text = "Font..."
        Me.btnFormatR.UseVisualStyleBackColor = True
        '
        ' ReplaceFormatGroup: replace effects, colours and "Keep text colour", three columns
        '
        Me.ReplaceFormatGroup.Controls.Add(Me.Step2Layout)
        Me.ReplaceFormatGroup.Dock = DockStyle.Fill
        Me.ReplaceFormatGroup.Text = "Effects"
        Me.Step2Layout.ColumnCount = 3
        Me.Step2Layout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 31.0!))
        Me.Step2Layout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 31.0!))
        Me.Step2Layout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 38.0!))
        Me.Step2Layout.RowCount = 7
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 24.0!))
        Me.Step2Layout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.Step2Layout.Controls.Add(Me.ReplaceBoldCheck, 0, 0)
        Me.Step2Layout.Controls.Add(Me.ReplaceItalicCheck, 1, 0)
        Me.Step2Layout.Controls.Add(Me.UnderlineCheckBox, 2, 0)
        Me.Step2Layout.Controls.Add(Me.StrikeCheckBox, 0, 1)
        Me.Step2Layout.Controls.Add(Me.DoubleStrikeCheckBox, 1, 1)
        Me.Step2Layout.Controls.Add(Me.SubCheckBox, 2, 1)
        Me.Step2Layout.Controls.Add(Me.SuperCheckBox, 0, 2)
        Me.Step2Layout.Controls.Add(Me.SmallCapsCheckBox, 1, 2)
        Me.Step2Layout.Controls.Add(Me.AllCheckBox, 2, 2)
        Me.Step2Layout.Controls.Add(Me.HiddenCheckBox, 0, 3)
        Me.Step2Layout.Controls.Add(Me.ShadowCheckBox, 1, 3)
        Me.Step2Layout.Controls.Add(Me.OutlineCheckBox, 2, 3)
        Me.Step2Layout.Controls.Add(Me.EmbossCheckBox, 0, 4)
        Me.Step2Layout.Controls.Add(Me.EngraveCheckBox, 1, 4)
        Me.Step2Layout.Controls.Add(Me.NormalTextCheck, 2, 4)
        Me.Step2Layout.Controls.Add(Me.ReplaceForeColorButton, 0, 5)
        Me.Step2Layout.Controls.Add(Me.BackColorButton, 1, 5)
        Me.Step2Layout.Controls.Add(Me.DefaultColorCheck, 2, 5)
        Me.Step2Layout.Dock = DockStyle.Fill
        Me.ReplaceBoldCheck.Anchor = AnchorStyles.Left
        Me.ReplaceBoldCheck.AutoSize = True
        Me.ReplaceBoldCheck.Margin = New Padding(3, 0, 3, 0)
        Me.ReplaceBoldCheck.Text = "Bold"
        Me.ReplaceBoldCheck.UseVisualStyleBackColor = True
        Me.ReplaceItalicCheck.Anchor = AnchorStyles.Left
        Me.ReplaceItalicCheck.AutoSize = True
        Me.ReplaceItalicCheck.Margin = New Padding(3, 0, 3, 0)
        Me.ReplaceItalicCheck.Text = "Italic"
        Me.ReplaceItalicCheck.UseVisualStyleBackColor = True
        Me.UnderlineCheckBox.Anchor = AnchorStyles.Left
        Me.UnderlineCheckBox.AutoSize = True
        Me.UnderlineCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.UnderlineCheckBox.Text = "Underline"
        Me.UnderlineCheckBox.UseVisualStyleBackColor = True
        Me.StrikeCheckBox.Anchor = AnchorStyles.Left
        Me.StrikeCheckBox.AutoSize = True
        Me.StrikeCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.StrikeCheckBox.Text = "Strikethrough"
        Me.StrikeCheckBox.UseVisualStyleBackColor = True
        Me.DoubleStrikeCheckBox.Anchor = AnchorStyles.Left
        Me.DoubleStrikeCheckBox.AutoSize = True
        Me.DoubleStrikeCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.DoubleStrikeCheckBox.Text = "Double line"
        Me.DoubleStrikeCheckBox.UseVisualStyleBackColor = True
        Me.SubCheckBox.Anchor = AnchorStyles.Left
        Me.SubCheckBox.AutoSize = True
        Me.SubCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.SubCheckBox.Text = "Subscript"
        Me.SubCheckBox.UseVisualStyleBackColor = True
        Me.SuperCheckBox.Anchor = AnchorStyles.Left
        Me.SuperCheckBox.AutoSize = True
        Me.SuperCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.SuperCheckBox.Text = "Superscript"
        Me.SuperCheckBox.UseVisualStyleBackColor = True
        Me.SmallCapsCheckBox.Anchor = AnchorStyles.Left
        Me.SmallCapsCheckBox.AutoSize = True
        Me.SmallCapsCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.SmallCapsCheckBox.Text = "Small caps"
        Me.SmallCapsCheckBox.UseVisualStyleBackColor = True
        Me.AllCheckBox.Anchor = AnchorStyles.Left
        Me.AllCheckBox.AutoSize = True
        Me.AllCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.AllCheckBox.Text = "All caps"
        Me.AllCheckBox.UseVisualStyleBackColor = True
        Me.HiddenCheckBox.Anchor = AnchorStyles.Left
        Me.HiddenCheckBox.AutoSize = True
        Me.HiddenCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.HiddenCheckBox.Text = "Hidden"
        Me.HiddenCheckBox.UseVisualStyleBackColor = True
        Me.ShadowCheckBox.Anchor = AnchorStyles.Left
        Me.ShadowCheckBox.AutoSize = True
        Me.ShadowCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.ShadowCheckBox.Text = "Shadow"
        Me.ShadowCheckBox.UseVisualStyleBackColor = True
        Me.OutlineCheckBox.Anchor = AnchorStyles.Left
        Me.OutlineCheckBox.AutoSize = True
        Me.OutlineCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.OutlineCheckBox.Text = "Outline"
        Me.OutlineCheckBox.UseVisualStyleBackColor = True
        Me.EmbossCheckBox.Anchor = AnchorStyles.Left
        Me.EmbossCheckBox.AutoSize = True
        Me.EmbossCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.EmbossCheckBox.Text = "Emboss"
        Me.EmbossCheckBox.UseVisualStyleBackColor = True
        Me.EngraveCheckBox.Anchor = AnchorStyles.Left
        Me.EngraveCheckBox.AutoSize = True
        Me.EngraveCheckBox.Margin = New Padding(3, 0, 3, 0)
        Me.EngraveCheckBox.Text = "Engrave"
        Me.EngraveCheckBox.UseVisualStyleBackColor = True
        Me.NormalTextCheck.Anchor = AnchorStyles.Left
        Me.NormalTextCheck.AutoSize = True
        Me.NormalTextCheck.Margin = New Padding(3, 0, 3, 0)
        Me.NormalTextCheck.Text = "Clear formats"
        Me.NormalTextCheck.UseVisualStyleBackColor = True
        Me.DefaultColorCheck.Anchor = AnchorStyles.Left
        Me.DefaultColorCheck.AutoSize = True
        Me.DefaultColorCheck.Margin = New Padding(3, 0, 3, 0)
        Me.DefaultColorCheck.Text = "Keep text colour"
        Me.DefaultColorCheck.UseVisualStyleBackColor = True
        Me.ReplaceForeColorButton.Dock = DockStyle.Fill
        Me.ReplaceForeColorButton.Margin = New Padding(3, 1, 3, 1)
        Me.ReplaceForeColorButton.Text = "Text colour"
        Me.ReplaceForeColorButton.ForeColor = Color.White
        Me.ReplaceForeColorButton.SelectedColor = Color.Black
        Me.BackColorButton.Dock = DockStyle.Fill
        Me.BackColorButton.Margin = New Padding(3, 1, 3, 1)
        Me.BackColorButton.Text = "Highlight colour"
        Me.BackColorButton.SelectedColor = Color.Empty
        '
        ' Font boxes: a placeholder text, font names from the system, common sizes
        '
        For Each family As FontFamily In FontFamily.Families
            Me.FindFontNameBox.Items.Add(family.Name)
            Me.ReplaceFontNameBox.Items.Add(family.Name)
            Me.CellFontNameBox.Items.Add(family.Name)
        Next
        Dim fontSizes As Object() = New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"}
        Me.FindFontSizeBox.Items.AddRange(fontSizes)
        Me.ReplaceFontSizeBox.Items.AddRange(fontSizes)
        Me.CellFontSizeBox.Items.AddRange(fontSizes)
        Me.FindFontNameBox.Text = StringTable.GetText859()
        Me.FindFontSizeBox.Text = StringTable.GetText861()
        Me.ReplaceFontNameBox.Text = StringTable.GetText859()
        Me.ReplaceFontSizeBox.Text = StringTable.GetText861()
        Me.CellFontNameBox.Text = StringTable.GetText859()
        Me.CellFontSizeBox.Text = StringTable.GetText861()
        '
        ' WordsToolStrip: word list commands above the grid
        '
        Me.WordsToolStrip.Dock = DockStyle.Top
        Me.WordsToolStrip.GripStyle = ToolStripGripStyle.Hidden
        Me.WordsToolStrip.Items.AddRange(New ToolStripItem() {Me.LoadWordsButton, Me.importWordsButton, Me.saveWordsButton, Me.LoadSeparator, Me.AddSetButton, Me.FindSeparator2, Me.removeSelectedWordsButton, Me.clearWordsButton, Me.formatSeparator, Me.clearFormattingButton})
        Me.WordsToolStrip.Location = New Point(0, 184)
        Me.WordsToolStrip.Size = New Size(984, 25)
        Me.WordsToolStrip.TabIndex = 1
        Me.LoadWordsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.LoadWordsButton.Text = "Import list"
        Me.importWordsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.importWordsButton.Text = "Import"
        Me.importWordsButton.DropDownItems.AddRange(New ToolStripItem() {Me.importWordsOnlyItem, Me.importWordsWithFormatItem})
        Me.importWordsOnlyItem.Text = "Words only"
        Me.importWordsWithFormatItem.Text = "Words with formats"
        Me.saveWordsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.saveWordsButton.Text = "Save list"
        Me.AddSetButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.AddSetButton.Text = "Add pair"
        Me.removeSelectedWordsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.removeSelectedWordsButton.Text = "Remove pairs"
        Me.clearWordsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.clearWordsButton.Text = "Clear pairs"
        Me.clearFormattingButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.clearFormattingButton.Text = "Clear formats"
        '
        ' HintPanel: a thin closable hint above the grid
        '
        Me.HintPanel.BackColor = SystemColors.Info
        Me.HintPanel.Controls.Add(Me.label12)
        Me.HintPanel.Controls.Add(Me.label15)
        Me.HintPanel.Dock = DockStyle.Top
        Me.HintPanel.Location = New Point(0, 209)
        Me.HintPanel.Size = New Size(984, 20)
        Me.HintPanel.TabIndex = 2
        Me.label12.Dock = DockStyle.Fill
        Me.label12.ForeColor = SystemColors.InfoText
        Me.label12.Padding = New Padding(4, 0, 0, 0)
        Me.label12.Text = "Click a find or replace cell to edit its text and format."
        Me.label12.TextAlign = ContentAlignment.MiddleLeft
        Me.label15.Cursor = Cursors.Hand
        Me.label15.Dock = DockStyle.Right
        Me.label15.ForeColor = SystemColors.InfoText
        Me.label15.Size = New Size(22, 20)
        Me.label15.Text = "x"
        Me.label15.TextAlign = ContentAlignment.MiddleCenter
        '
        ' findReplaceGrid: the find/replace pairs, 41 columns saved by index
        '
        Me.findReplaceGrid.AllowUserToAddRows = False
        Me.findReplaceGrid.AllowUserToResizeRows = False
        Me.findReplaceGrid.BackgroundColor = SystemColors.Window
        Me.findReplaceGrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.findReplaceGrid.Columns.AddRange(New DataGridViewColumn() {Me.findText, Me.replaceText, Me.status, Me.findInHighlighted, Me.matchCase, Me.matchWhole, Me.wildcard, Me.findStrike, Me.findDoubleStrike, Me.findHidden, Me.findSmallCaps, Me.findAllCaps, Me.findSubscript, Me.findSuperscript, Me.findFontName, Me.findFontSize, Me.extra, Me.replaceDoubleStrike, Me.replaceSubs, Me.replaceSupers, Me.replaceSmall, Me.replaceAll, Me.replaceHidden, Me.replaceFontName, Me.replaceFontSize, Me.mainDocument, Me.headerFooter, Me.textFrame, Me.soundLikeEnglish, Me.allForm, Me.normalize, Me.findShadow, Me.findOutline, Me.findEmboss, Me.findEngrave, Me.replaceShadow, Me.replaceOutline, Me.replaceEmboss, Me.replaceEngrave, Me.transBG, Me.empty})
        Me.findReplaceGrid.Controls.Add(Me.CellEditorPanel)
        Me.findReplaceGrid.Dock = DockStyle.Fill
        Me.findReplaceGrid.Location = New Point(0, 229)
        Me.findReplaceGrid.MultiSelect = True
        Me.findReplaceGrid.RowHeadersVisible = False
        Me.findReplaceGrid.SelectionMode = DataGridViewSelectionMode.CellSelect
        Me.findReplaceGrid.Size = New Size(984, 174)
        Me.findReplaceGrid.TabIndex = 3
        '
        ' findText (cell 0)
        '
        Me.findText.Name = StringTable.GetString578()
        Me.findText.HeaderText = "Find"
        Me.findText.Width = 250
        Me.findText.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        ' replaceText (cell 1)
        '
        Me.replaceText.Name = StringTable.GetString579()
        Me.replaceText.HeaderText = "Replace"
        Me.replaceText.Width = 250
        Me.replaceText.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        ' status (cell 2)
        '
        Me.status.Name = StringTable.GetString580()
        Me.status.HeaderText = "Result"
        Me.status.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.status.ReadOnly = True
        Me.status.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        ' findInHighlighted (cell 3)
        '
        Me.findInHighlighted.Name = StringTable.GetString581()
        Me.findInHighlighted.HeaderText = "findInHighlighted"
        Me.findInHighlighted.Visible = False
        '
        ' matchCase (cell 4)
        '
        Me.matchCase.Name = StringTable.GetString582()
        Me.matchCase.HeaderText = "matchCase"
        Me.matchCase.Visible = False
        '
        ' matchWhole (cell 5)
        '
        Me.matchWhole.Name = StringTable.GetString583()
        Me.matchWhole.HeaderText = "matchWhole"
        Me.matchWhole.Visible = False
        '
        ' wildcard (cell 6)
        '
        Me.wildcard.Name = StringTable.GetString584()
        Me.wildcard.HeaderText = "wildcard"
        Me.wildcard.Visible = False
        '
        ' findStrike (cell 7)
        '
        Me.findStrike.Name = StringTable.GetString585()
        Me.findStrike.HeaderText = "findStrike"
        Me.findStrike.Visible = False
        '
        ' findDoubleStrike (cell 8)
        '
        Me.findDoubleStrike.Name = StringTable.GetString586()
        Me.findDoubleStrike.HeaderText = "findDoubleStrike"
        Me.findDoubleStrike.Visible = False
        '
        ' findHidden (cell 9)
        '
        Me.findHidden.Name = StringTable.GetString587()
        Me.findHidden.HeaderText = "findHidden"
        Me.findHidden.Visible = False
        '
        ' findSmallCaps (cell 10)
        '
        Me.findSmallCaps.Name = StringTable.GetString588()
        Me.findSmallCaps.HeaderText = "findSmallCaps"
        Me.findSmallCaps.Visible = False
        '
        ' findAllCaps (cell 11)
        '
        Me.findAllCaps.Name = StringTable.GetString589()
        Me.findAllCaps.HeaderText = "findAllCaps"
        Me.findAllCaps.Visible = False
        '
        ' findSubscript (cell 12)
        '
        Me.findSubscript.Name = StringTable.GetString590()
        Me.findSubscript.HeaderText = "findSubscript"
        Me.findSubscript.Visible = False
        '
        ' findSuperscript (cell 13)
        '
        Me.findSuperscript.Name = StringTable.GetString591()
        Me.findSuperscript.HeaderText = "findSuperscript"
        Me.findSuperscript.Visible = False
        '
        ' findFontName (cell 14)
        '
        Me.findFontName.Name = StringTable.GetString592()
        Me.findFontName.HeaderText = "findFontName"
        Me.findFontName.Visible = False
        '
        ' findFontSize (cell 15)
        '
        Me.findFontSize.Name = StringTable.GetString593()
        Me.findFontSize.HeaderText = "findFontSize"
        Me.findFontSize.Visible = False
        '
        ' extra (cell 16)
        '
        Me.extra.Name = StringTable.GetString594()
        Me.extra.HeaderText = "extra"
        Me.extra.Visible = False
        '
        ' replaceDoubleStrike (cell 17)
        '
        Me.replaceDoubleStrike.Name = StringTable.GetString595()
        Me.replaceDoubleStrike.HeaderText = "replaceDoubleStrike"
        Me.replaceDoubleStrike.Visible = False
        '
        ' replaceSubs (cell 18)
        '
        Me.replaceSubs.Name = StringTable.GetString596()
        Me.replaceSubs.HeaderText = "replaceSubs"
        Me.replaceSubs.Visible = False
        '
        ' replaceSupers (cell 19)
        '
        Me.replaceSupers.Name = StringTable.GetString597()
        Me.replaceSupers.HeaderText = "replaceSupers"
        Me.replaceSupers.Visible = False
        '
        ' replaceSmall (cell 20)
        '
        Me.replaceSmall.Name = StringTable.GetString598()
        Me.replaceSmall.HeaderText = "replaceSmall"
        Me.replaceSmall.Visible = False
        '
        ' replaceAll (cell 21)
        '
        Me.replaceAll.Name = StringTable.GetString599()
        Me.replaceAll.HeaderText = "replaceAll"
        Me.replaceAll.Visible = False
        '
        ' replaceHidden (cell 22)
        '
        Me.replaceHidden.Name = StringTable.GetString600()
        Me.replaceHidden.HeaderText = "replaceHidden"
        Me.replaceHidden.Visible = False
        '
        ' replaceFontName (cell 23)
        '
        Me.replaceFontName.Name = StringTable.GetString601()
        Me.replaceFontName.HeaderText = "replaceFontName"
        Me.replaceFontName.Visible = False
        '
        ' replaceFontSize (cell 24)
        '
        Me.replaceFontSize.Name = StringTable.GetString602()
        Me.replaceFontSize.HeaderText = "replaceFontSize"
        Me.replaceFontSize.Visible = False
        '
        ' mainDocument (cell 25)
        '
        Me.mainDocument.Name = StringTable.GetString603()
        Me.mainDocument.HeaderText = "mainDocument"
        Me.mainDocument.Visible = False
        '
        ' headerFooter (cell 26)
        '
        Me.headerFooter.Name = StringTable.GetString604()
        Me.headerFooter.HeaderText = "headerFooter"
        Me.headerFooter.Visible = False
        '
        ' textFrame (cell 27)
        '
        Me.textFrame.Name = StringTable.GetString605()
        Me.textFrame.HeaderText = "textFrame"
        Me.textFrame.Visible = False
        '
        ' soundLikeEnglish (cell 28)
        '
        Me.soundLikeEnglish.Name = StringTable.GetString606()
        Me.soundLikeEnglish.HeaderText = "soundLikeEnglish"
        Me.soundLikeEnglish.Visible = False
        '
        ' allForm (cell 29)
        '
        Me.allForm.Name = StringTable.GetString607()
        Me.allForm.HeaderText = "allForm"
        Me.allForm.Visible = False
        '
        ' normalize (cell 30)
        '
        Me.normalize.Name = StringTable.GetString608()
        Me.normalize.HeaderText = "normalize"
        Me.normalize.Visible = False
        '
        ' findShadow (cell 31)
        '
        Me.findShadow.Name = StringTable.GetString609()
        Me.findShadow.HeaderText = "findShadow"
        Me.findShadow.Visible = False
        '
        ' findOutline (cell 32)
        '
        Me.findOutline.Name = StringTable.GetString610()
        Me.findOutline.HeaderText = "findOutline"
        Me.findOutline.Visible = False
        '
        ' findEmboss (cell 33)
        '
        Me.findEmboss.Name = StringTable.GetString611()
        Me.findEmboss.HeaderText = "findEmboss"
        Me.findEmboss.Visible = False
        '
        ' findEngrave (cell 34)
        '
        Me.findEngrave.Name = StringTable.GetString612()
        Me.findEngrave.HeaderText = "findEngrave"
        Me.findEngrave.Visible = False
        '
        ' replaceShadow (cell 35)
        '
        Me.replaceShadow.Name = StringTable.GetString613()
        Me.replaceShadow.HeaderText = "replaceShadow"
        Me.replaceShadow.Visible = False
        '
        ' replaceOutline (cell 36)
        '
        Me.replaceOutline.Name = StringTable.GetString614()
        Me.replaceOutline.HeaderText = "replaceOutline"
        Me.replaceOutline.Visible = False
        '
        ' replaceEmboss (cell 37)
        '
        Me.replaceEmboss.Name = StringTable.GetString615()
        Me.replaceEmboss.HeaderText = "replaceEmboss"
        Me.replaceEmboss.Visible = False
        '
        ' replaceEngrave (cell 38)
        '
        Me.replaceEngrave.Name = StringTable.GetString616()
        Me.replaceEngrave.HeaderText = "replaceEngrave"
        Me.replaceEngrave.Visible = False
        '
        ' transBG (cell 39)
        '
        Me.transBG.Name = StringTable.GetString617()
        Me.transBG.HeaderText = "transBG"
        Me.transBG.Visible = False
        '
        ' empty (cell 40)
        '
        Me.empty.Name = StringTable.GetString618()
        Me.empty.HeaderText = "empty"
        Me.empty.Visible = False
        '
        ' CellEditorPanel: the cell editor, a child of the grid placed over the current cell
        '
        Me.CellEditorPanel.BackColor = SystemColors.Control
        Me.CellEditorPanel.BorderStyle = BorderStyle.FixedSingle
        Me.CellEditorPanel.Controls.Add(Me.MainLayout)
        Me.CellEditorPanel.Controls.Add(Me.tableMain)
        Me.CellEditorPanel.Location = New Point(250, 0)
        Me.CellEditorPanel.Size = New Size(466, 56)
        Me.CellEditorPanel.TabIndex = 0
        Me.CellEditorPanel.Visible = False
        Me.tableMain.ColumnCount = 3
        Me.tableMain.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.tableMain.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.tableMain.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.tableMain.RowCount = 1
        Me.tableMain.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.tableMain.Controls.Add(Me.mainToolStrip, 0, 0)
        Me.tableMain.Controls.Add(Me.formatToolStrip, 1, 0)
        Me.tableMain.Dock = DockStyle.Top
        Me.tableMain.Size = New Size(464, 27)
        Me.MainLayout.ColumnCount = 3
        Me.MainLayout.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.MainLayout.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.MainLayout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.MainLayout.RowCount = 1
        Me.MainLayout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.MainLayout.Controls.Add(Me.ToolStrip3, 1, 0)
        Me.MainLayout.Dock = DockStyle.Top
        Me.MainLayout.Size = New Size(464, 27)
        '
        ' mainToolStrip: find options and formats of the current cell
        '
        Me.mainToolStrip.Dock = DockStyle.None
        Me.mainToolStrip.Font = Control.DefaultFont
        Me.mainToolStrip.GripStyle = ToolStripGripStyle.Hidden
        Me.mainToolStrip.CanOverflow = False
        Me.mainToolStrip.Margin = New Padding(0)
        Me.mainToolStrip.Items.AddRange(New ToolStripItem() {Me.fileOptionsButton, Me.findReplaceOptionsButton})
        Me.fileOptionsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.fileOptionsButton.Text = "Find options"
        Me.fileOptionsButton.DropDownItems.AddRange(New ToolStripItem() {Me.matchCaseItem, Me.matchWholeWordItem, Me.WildcardItem, Me.HighlightItem, Me.SearchLevelItem, Me.autoWordFormatMenu})
        Me.matchCaseItem.Text = "Match case"
        Me.matchCaseItem.CheckOnClick = True
        Me.matchWholeWordItem.Text = "Whole words"
        Me.matchWholeWordItem.CheckOnClick = True
        Me.WildcardItem.Text = "Wildcards"
        Me.WildcardItem.CheckOnClick = True
        Me.HighlightItem.Text = "Highlighted"
        Me.HighlightItem.CheckOnClick = True
        Me.SearchLevelItem.Text = "Sounds like"
        Me.SearchLevelItem.CheckOnClick = True
        Me.autoWordFormatMenu.Text = "All word forms"
        Me.autoWordFormatMenu.CheckOnClick = True
        Me.findReplaceOptionsButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.findReplaceOptionsButton.Text = "Format"
        Me.findReplaceOptionsButton.DropDownItems.AddRange(New ToolStripItem() {Me.matchDashItem, Me.halfAndFullItem, Me.TextFormatItem, Me.settingsSeparator, Me.doubleSpaceItem, Me.SubscriptItem, Me.SuperscriptItem, Me.SmallCapsItem, Me.allCapsItem, Me.NormalTextItem, Me.ShadowMenuItem, Me.OutlineMenuItem, Me.EmbossMenuItem, Me.EngraveMenuItem, Me.HiddenMenuItem})
        Me.matchDashItem.Text = "Main document"
        Me.matchDashItem.CheckOnClick = True
        Me.halfAndFullItem.Text = "Headers and footers"
        Me.halfAndFullItem.CheckOnClick = True
        Me.TextFormatItem.Text = "Text frames"
        Me.TextFormatItem.CheckOnClick = True
        Me.doubleSpaceItem.Text = "Double line"
        Me.doubleSpaceItem.CheckOnClick = True
        Me.SubscriptItem.Text = "Subscript"
        Me.SubscriptItem.CheckOnClick = True
        Me.SuperscriptItem.Text = "Superscript"
        Me.SuperscriptItem.CheckOnClick = True
        Me.SmallCapsItem.Text = "Small caps"
        Me.SmallCapsItem.CheckOnClick = True
        Me.allCapsItem.Text = "All caps"
        Me.allCapsItem.CheckOnClick = True
        Me.NormalTextItem.Text = "Clear formats"
        Me.NormalTextItem.CheckOnClick = True
        Me.ShadowMenuItem.Text = "Shadow"
        Me.ShadowMenuItem.CheckOnClick = True
        Me.OutlineMenuItem.Text = "Outline"
        Me.OutlineMenuItem.CheckOnClick = True
        Me.EmbossMenuItem.Text = "Emboss"
        Me.EmbossMenuItem.CheckOnClick = True
        Me.EngraveMenuItem.Text = "Engrave"
        Me.EngraveMenuItem.CheckOnClick = True
        Me.HiddenMenuItem.Text = "Hidden"
        Me.HiddenMenuItem.CheckOnClick = True
        '
        ' formatToolStrip: font style, colours, apply
        '
        Me.formatToolStrip.Dock = DockStyle.None
        Me.formatToolStrip.Font = Control.DefaultFont
        Me.formatToolStrip.GripStyle = ToolStripGripStyle.Hidden
        Me.formatToolStrip.CanOverflow = False
        Me.formatToolStrip.Margin = New Padding(0)
        Me.formatToolStrip.Items.AddRange(New ToolStripItem() {Me.boldButton, Me.ItalicButton, Me.UnderlineButton, Me.ChkStrike, Me.ToolStripSeparator7, Me.FontColorRc, Me.BckColorRc, Me.BtnApply})
        Me.boldButton.CheckOnClick = True
        Me.boldButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.boldButton.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        Me.boldButton.Text = "B"
        Me.boldButton.ToolTipText = "Bold"
        Me.ItalicButton.CheckOnClick = True
        Me.ItalicButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.ItalicButton.Font = New Font(Control.DefaultFont, FontStyle.Italic)
        Me.ItalicButton.Text = "I"
        Me.ItalicButton.ToolTipText = "Italic"
        Me.UnderlineButton.CheckOnClick = True
        Me.UnderlineButton.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.UnderlineButton.Font = New Font(Control.DefaultFont, FontStyle.Underline)
        Me.UnderlineButton.Text = "U"
        Me.UnderlineButton.ToolTipText = "Underline"
        Me.ChkStrike.CheckOnClick = True
        Me.ChkStrike.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.ChkStrike.Font = New Font(Control.DefaultFont, FontStyle.Strikeout)
        Me.ChkStrike.Text = "S"
        Me.ChkStrike.ToolTipText = "Strikethrough"
        Me.FontColorRc.Text = "Colour"
        Me.FontColorRc.ToolTipText = "Text colour"
        Me.BckColorRc.Text = "Highlight"
        Me.BckColorRc.ToolTipText = "Highlight colour (replace cell)"
        Me.BtnApply.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.BtnApply.Text = "Apply"
        Me.BtnApply.ToolTipText = "Apply these formats to the selected cells"
        '
        ' ToolStrip2: font of the current cell
        '
        Me.ToolStrip2.Dock = DockStyle.None
        Me.ToolStrip2.Font = Control.DefaultFont
        Me.ToolStrip2.GripStyle = ToolStripGripStyle.Hidden
        Me.ToolStrip2.CanOverflow = False
        Me.ToolStrip2.Margin = New Padding(0)
        Me.ToolStrip2.Items.AddRange(New ToolStripItem() {Me.CellFontNameBox, Me.CellFontSizeBox, Me.btnApplyFontStyle})
        Me.CellFontNameBox.AutoSize = False
        Me.CellFontNameBox.Size = New Size(100, 23)
        Me.CellFontNameBox.DropDownWidth = 220
        Me.CellFontNameBox.ToolTipText = "Font"
        Me.CellFontSizeBox.AutoSize = False
        Me.CellFontSizeBox.Size = New Size(45, 23)
        Me.CellFontSizeBox.ToolTipText = "Size"
        Me.btnApplyFontStyle.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.btnApplyFontStyle.Text = "Set font"
        '
        ' ToolStrip3: text of the current cell
        '
        Me.ToolStrip3.Dock = DockStyle.None
        Me.ToolStrip3.Font = Control.DefaultFont
        Me.ToolStrip3.GripStyle = ToolStripGripStyle.Hidden
        Me.ToolStrip3.CanOverflow = False
        Me.ToolStrip3.Margin = New Padding(0)
        Me.ToolStrip3.Items.AddRange(New ToolStripItem() {Me.CmbEditText, Me.BtnUpdateText})
        Me.CmbEditText.AutoSize = False
        Me.CmbEditText.Size = New Size(110, 23)
        Me.CmbEditText.ToolTipText = "Cell text"
        Me.BtnUpdateText.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.BtnUpdateText.Text = "Update text"
        Me.BtnCancelBar.DisplayStyle = ToolStripItemDisplayStyle.Text
        Me.BtnCancelBar.Text = "Close"
        '
        ' InfoPanel: hidden; no control of the window shows it
        '
        Me.InfoPanel.BackColor = SystemColors.Info
        Me.InfoPanel.Controls.Add(Me.InfoLabel)
        Me.InfoPanel.Dock = DockStyle.Bottom
        Me.InfoPanel.Size = New Size(984, 24)
        Me.InfoPanel.TabIndex = 4
        Me.InfoPanel.Visible = False
        Me.InfoLabel.Dock = DockStyle.Fill
        Me.InfoLabel.Padding = New Padding(4, 0, 0, 0)
        Me.InfoLabel.TextAlign = ContentAlignment.MiddleLeft
        '
        ' LogPanel: the results log over the main area
        '
        Me.LogPanel.Controls.Add(Me.TableLayoutPanel5)
        Me.LogPanel.Controls.Add(Me.Panel76)
        Me.LogPanel.Dock = DockStyle.Fill
        Me.LogPanel.Location = New Point(0, 0)
        Me.LogPanel.Size = New Size(984, 568)
        Me.LogPanel.TabIndex = 1
        Me.LogPanel.Visible = False
        Me.Panel76.BackColor = SystemColors.ControlDark
        Me.Panel76.Controls.Add(Me.Label20)
        Me.Panel76.Controls.Add(Me.Button7)
        Me.Panel76.Dock = DockStyle.Top
        Me.Panel76.Padding = New Padding(2)
        Me.Panel76.Size = New Size(984, 29)
        Me.Label20.Dock = DockStyle.Fill
        Me.Label20.Font = New Font(Control.DefaultFont, FontStyle.Bold)
        Me.Label20.ForeColor = SystemColors.HighlightText
        Me.Label20.Padding = New Padding(4, 0, 0, 0)
        Me.Label20.Text = "Results"
        Me.Label20.TextAlign = ContentAlignment.MiddleLeft
        Me.Button7.Dock = DockStyle.Right
        Me.Button7.Size = New Size(75, 25)
        Me.Button7.Text = "Close"
        Me.Button7.UseVisualStyleBackColor = True
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 45.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 55.0!))
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.ResultsList, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.StatusLogGrid, 1, 0)
        Me.TableLayoutPanel5.Dock = DockStyle.Fill
        Me.ResultsList.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ResultsList.Dock = DockStyle.Fill
        Me.ResultsList.FullRowSelect = True
        Me.ResultsList.HideSelection = False
        Me.ResultsList.MultiSelect = False
        Me.ResultsList.UseCompatibleStateImageBehavior = False
        Me.ResultsList.View = View.Details
        Me.ColumnHeader1.Text = "File"
        Me.ColumnHeader1.Width = 160
        Me.ColumnHeader2.Text = "Saved as"
        Me.ColumnHeader2.Width = 260
        Me.StatusLogGrid.AllowUserToAddRows = False
        Me.StatusLogGrid.AllowUserToDeleteRows = False
        Me.StatusLogGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.StatusLogGrid.BackgroundColor = SystemColors.Window
        Me.StatusLogGrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StatusLogGrid.Columns.AddRange(New DataGridViewColumn() {Me.dataGridViewTextBoxColumn1, Me.dataGridViewTextBoxColumn2, Me.dataGridViewTextBoxColumn3})
        Me.StatusLogGrid.Dock = DockStyle.Fill
        Me.StatusLogGrid.ReadOnly = True
        Me.StatusLogGrid.RowHeadersVisible = False
        Me.dataGridViewTextBoxColumn1.HeaderText = "Find"
        Me.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1"
        Me.dataGridViewTextBoxColumn2.HeaderText = "Replace"
        Me.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2"
        Me.dataGridViewTextBoxColumn3.HeaderText = "Result"
        Me.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3"
        '
        ' FooterPanel: status text (left) and current item (right)
        '
        Me.FooterPanel.Controls.Add(Me.StatusLabel)
        Me.FooterPanel.Controls.Add(Me.CurrentStatusLabel)
        Me.FooterPanel.Dock = DockStyle.Bottom
        Me.FooterPanel.Padding = New Padding(4, 0, 4, 0)
        Me.FooterPanel.Size = New Size(984, 20)
        Me.FooterPanel.TabIndex = 3
        Me.StatusLabel.AutoEllipsis = True
        Me.StatusLabel.Dock = DockStyle.Fill
        Me.StatusLabel.Text = "Ready"
        Me.StatusLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.CurrentStatusLabel.AutoEllipsis = True
        Me.CurrentStatusLabel.Dock = DockStyle.Right
        Me.CurrentStatusLabel.Size = New Size(420, 20)
        Me.CurrentStatusLabel.Text = ""
        Me.CurrentStatusLabel.TextAlign = ContentAlignment.MiddleRight
        '
        ' StatusStrip1: counts and progress at the very bottom
        '
        Me.StatusStrip1.Dock = DockStyle.Bottom
        Me.StatusStrip1.Items.AddRange(New ToolStripItem() {Me.filesLabel, Me.statusSeparator, Me.TotalWordsLabel, Me.lblStatus, Me.StatusProgressBar})
        Me.StatusStrip1.Size = New Size(984, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.filesLabel.Text = "Files: 0"
        Me.TotalWordsLabel.Text = "Words: 0"
        Me.lblStatus.Spring = True
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = ContentAlignment.MiddleLeft
        Me.StatusProgressBar.Size = New Size(160, 16)
        Me.StatusProgressBar.Visible = False
        '
        ' CtxFindSpecial: special characters for the find text
        '
        Me.CtxFindSpecial.Items.AddRange(New ToolStripItem() {Me.CtxFindMenuPM, Me.ctxFindMenuTC, Me.CtxFindMenuAD, Me.CtxFindMenuAL, Me.CtxFindMenuAC, Me.CtxFindMenuCC, Me.CtxFindMenuSC, Me.CtxFindMenuPC, Me.CtxFindMenuCB, Me.CtxFindMenuMD, Me.CtxFindMenuND, Me.CtxFindMenuEM, Me.CtxFindMenuF, Me.CtxFindMenuFM, Me.CtxFindMenuG, Me.CtxFindMenuMLB, Me.CtxFindMenuMPB, Me.CtxFindMenuNH, Me.CtxFindMenuNS, Me.CtxFindMenuOH, Me.CtxFindMenuSB, Me.ctxFindMenuWS, Me.ctxFindMenu1, Me.ctxFindMenu2, Me.ctxFindMenu3, Me.ctxFindMenu4})
        Me.CtxFindMenuPM.Text = "Paragraph mark"
        Me.ctxFindMenuTC.Text = "Tab"
        Me.CtxFindMenuAD.Text = "Any digit"
        Me.CtxFindMenuAL.Text = "Any letter"
        Me.CtxFindMenuAC.Text = "Any character"
        Me.CtxFindMenuCC.Text = "Caret"
        Me.CtxFindMenuSC.Text = "Section character"
        Me.CtxFindMenuPC.Text = "Paragraph character"
        Me.CtxFindMenuCB.Text = "Column break"
        Me.CtxFindMenuMD.Text = "Em dash"
        Me.CtxFindMenuND.Text = "En dash"
        Me.CtxFindMenuEM.Text = "Endnote mark"
        Me.CtxFindMenuF.Text = "Field"
        Me.CtxFindMenuFM.Text = "Footnote mark"
        Me.CtxFindMenuG.Text = "Graphic"
        Me.CtxFindMenuMLB.Text = "Manual line break"
        Me.CtxFindMenuMPB.Text = "Manual page break"
        Me.CtxFindMenuNH.Text = "Nonbreaking hyphen"
        Me.CtxFindMenuNS.Text = "Nonbreaking space"
        Me.CtxFindMenuOH.Text = "Optional hyphen"
        Me.CtxFindMenuSB.Text = "Section break"
        Me.ctxFindMenuWS.Text = "White space"
        Me.ctxFindMenu1.Text = "Copyright sign"
        Me.ctxFindMenu2.Text = "Registered sign"
        Me.ctxFindMenu3.Text = "Trademark sign"
        Me.ctxFindMenu4.Text = "Section sign"
        '
        ' CtxReplaceSpecial: special characters for the replace text
        '
        Me.CtxReplaceSpecial.Items.AddRange(New ToolStripItem() {Me.CtxReplacePM, Me.CtxReplaceTC, Me.CtxReplaceCC, Me.ctxReplaceSC, Me.ctxReplacePC, Me.ctxReplaceDC, Me.ctxReplaceCB, Me.ctxReplaceMD, Me.ctxReplaceND, Me.ctxReplaceFWT, Me.ctxReplaceMLB, Me.ctxReplaceMPB, Me.ctxReplaceNH, Me.ctxReplaceNS, Me.ctxReplaceOH, Me.ctxReplace1, Me.ctxReplace2, Me.ctxReplace3, Me.ctxReplace4})
        Me.CtxReplacePM.Text = "Paragraph mark"
        Me.CtxReplaceTC.Text = "Tab"
        Me.CtxReplaceCC.Text = "Caret"
        Me.ctxReplaceSC.Text = "Section character"
        Me.ctxReplacePC.Text = "Paragraph character"
        Me.ctxReplaceDC.Text = "Clipboard contents"
        Me.ctxReplaceCB.Text = "Column break"
        Me.ctxReplaceMD.Text = "Em dash"
        Me.ctxReplaceND.Text = "En dash"
        Me.ctxReplaceFWT.Text = "Find what text"
        Me.ctxReplaceMLB.Text = "Manual line break"
        Me.ctxReplaceMPB.Text = "Manual page break"
        Me.ctxReplaceNH.Text = "Nonbreaking hyphen"
        Me.ctxReplaceNS.Text = "Nonbreaking space"
        Me.ctxReplaceOH.Text = "Optional hyphen"
        Me.ctxReplace1.Text = "Copyright sign"
        Me.ctxReplace2.Text = "Registered sign"
        Me.ctxReplace3.Text = "Trademark sign"
        Me.ctxReplace4.Text = "Section sign"
        '
        ' FormToolTip
        '
        Me.FormToolTip.SetToolTip(Me.btnSpecialF, "Insert a special character into the find text")
        Me.FormToolTip.SetToolTip(Me.btnSpecialR, "Insert a special character into the replace text")
        Me.FormToolTip.SetToolTip(Me.btnAddSet, "Add the find and replace pair to the list")
        Me.FormToolTip.SetToolTip(Me.label15, "Close this hint")
        '
        ' FindReplaceForm
        '
        Me.AcceptButton = Me.btnAddSet
        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(984, 661)
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.FooterPanel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MainToolStrip3)
        Me.Controls.Add(Me.menuMain)
        Me.Controls.Add(Me.AllFilesList)
        Me.Controls.Add(Me.BackupList)
        Me.Controls.Add(Me.BufferRichTextBox)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.menuMain
        Me.MinimumSize = New Size(820, 600)
        Me.Name = "FindReplaceForm"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Batch Find and Replace"

        Me.CtxReplaceSpecial.ResumeLayout(False)
        Me.CtxFindSpecial.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.FooterPanel.ResumeLayout(False)
        CType(Me.StatusLogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.Panel76.ResumeLayout(False)
        Me.LogPanel.ResumeLayout(False)
        Me.InfoPanel.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.formatToolStrip.ResumeLayout(False)
        Me.formatToolStrip.PerformLayout()
        Me.mainToolStrip.ResumeLayout(False)
        Me.mainToolStrip.PerformLayout()
        Me.MainLayout.ResumeLayout(False)
        Me.MainLayout.PerformLayout()
        Me.tableMain.ResumeLayout(False)
        Me.tableMain.PerformLayout()
        Me.CellEditorPanel.ResumeLayout(False)
        CType(Me.findReplaceGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HintPanel.ResumeLayout(False)
        Me.WordsToolStrip.ResumeLayout(False)
        Me.WordsToolStrip.PerformLayout()
        Me.Step2Layout.ResumeLayout(False)
        Me.Step2Layout.PerformLayout()
        Me.ReplaceFormatGroup.ResumeLayout(False)
        Me.replaceFormatLayoutPanel.ResumeLayout(False)
        Me.replaceFormatLayoutPanel.PerformLayout()
        Me.ReplaceFontGroup.ResumeLayout(False)
        Me.replaceLayoutPanel.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.formattingTable.ResumeLayout(False)
        Me.formattingTable.PerformLayout()
        Me.findFormatGroup.ResumeLayout(False)
        Me.fontLayoutPanel.ResumeLayout(False)
        Me.fontLayoutPanel.PerformLayout()
        Me.findFontGroup.ResumeLayout(False)
        Me.findLayoutPanel.ResumeLayout(False)
        Me.findFormatTab.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.SearchInGroup.ResumeLayout(False)
        Me.SearchOptionsLayout.ResumeLayout(False)
        Me.SearchOptionsLayout.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.tabOptions.ResumeLayout(False)
        Me.findOptionsTable.ResumeLayout(False)
        Me.findReplaceTable.ResumeLayout(False)
        Me.findReplaceTable.PerformLayout()
        Me.firstToolStrip.ResumeLayout(False)
        Me.firstToolStrip.PerformLayout()
        Me.addWordsPanel.ResumeLayout(False)
        Me.addWordsPanel.PerformLayout()
        Me.leftPanel.ResumeLayout(False)
        Me.leftPanel.PerformLayout()
        Me.centerPanel.ResumeLayout(False)
        Me.MainToolStrip2.ResumeLayout(False)
        Me.MainToolStrip2.PerformLayout()
        Me.mainSplitContainer.Panel1.ResumeLayout(False)
        Me.mainSplitContainer.Panel1.PerformLayout()
        Me.mainSplitContainer.Panel2.ResumeLayout(False)
        Me.mainSplitContainer.Panel2.PerformLayout()
        Me.mainSplitContainer.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.MainToolStrip3.ResumeLayout(False)
        Me.MainToolStrip3.PerformLayout()
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
        WireHandlers()
    End Sub

End Class
