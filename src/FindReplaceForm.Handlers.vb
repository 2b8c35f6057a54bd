' Joins the handler subs that carry no Handles clause to their controls. InitializeComponent
' calls WireHandlers() once, at its end, after every control exists.
'
' Handlers deliberately left unwired, and why:
'
' - Panel2_MouseLeave, Panel2_MouseMove: no Panel2 exists. Both hide tlbFindFormat and
'   tlbReplaceFormat, and nothing shows them again, so the find-format and replace-format drop-downs
'   would vanish for good. They also swap btnSpecialF and btnSpecialR, which the layout shows side
'   by side. Their one other effect, AcceptButton = btnAddSet, is already the layout's setting.
' - Label19_Click, ClearCancelButtonA, ClearCancelButtonB, ClearCancelButtonC: no Label19 exists,
'   and they set CancelButton = Nothing although nothing ever sets CancelButton. No control fits.
' - ClearAcceptButtonA, ClearAcceptButtonB: they would clear AcceptButton (btnAddSet), and only the
'   unwired Panel2_* handlers set it again. Enter would then stop adding the pair.
' - OnFindStrikeChanged, OnFindSubscriptChanged, OnFindSuperscriptChanged,
'   OnFindSmallCapsChanged, OnFindAllCapsChanged, OnStrikeChanged, OnDoubleStrikeChanged,
'   OnSubChanged, OnSuperChanged, OnSmallCapsChanged, OnAllCapsChanged (the SyncCheckBoxes set):
'   they serve the same exclusive pairs as OnExclusiveFilterCheckChanged01..12 (the
'   UncheckIfChecked set), which is wired instead. The UncheckIfChecked set unchecks the partner
'   and keeps the summary labels up to date. SyncCheckBoxes never touches the labels. Wiring both
'   sets would make them fight.
' - OnFormatOptionsClick: its body is empty.
' - OnExitClick: the window has two exit controls. ExitToolStripMenuItem has ExitApplication and
'   QuitButton has CloseForm. A second Me.Close on either one would ask the close question twice.
' - KillCurrentProcess: it kills the process, so the close prompt (ConfirmClose) and
'   ReleaseComObjectSafely never run. The exit controls already close the form properly.
' - ExitWithoutPrompt, ConfirmExitRequest: they set AppState.ExitRequested and _exitConfirmed, and
'   nothing reads either. No control fits.
' - ShowSettingsDialog: it opens the shared options/progress dialog without setting
'   AppState.DefinedAction, so it would rerun whichever job was handed over last (for example
'   GetString209, the batch run). OptionsButton and ToolStripMenuItem3 use ShowOptionsDialog.
' - AddFolderExtra: AddFolderMenuItem (AddFolderFromMenu) and AddFolderButton (AddFolderFromToolbar)
'   are the only add-folder controls. A second handler on either one
'   would open the folder dialog twice.
' - TriggerDefaultButton: its only job is btnAddSet.PerformClick(). btnAddSet (AddPairFromButton)
'   and AddSetButton (AddPairFromToolbar) both add the pair directly, so on either control it
'   would add the pair twice.
' - ClearBusyFlag: it clears _isBusy, and nothing reads that flag. No control fits.
' - ShowDialogAndRefresh, OpenDialogAndRefresh: they hide InfoPanel and open ProcessingDialog in
'   mode GetString212, so they are buttons for InfoPanel. The layout leaves InfoPanel hidden and
'   without buttons, so no control fits.
' - FilterByNameNotContaining, FilterByNameContaining: they open ProcessingDialog in mode
'   GetString204 with a radio preset. The layout has no control for that mode. The filter
'   drop-down's three items are taken by FilterByExtensionClick, FilterByNameClick and
'   LoadAllFiles.
' - OpenHomePage, OpenHomePage2: AppState.HomePageUrl holds no address (none is known), and
'   Process.Start of an empty name throws; the home-page item and button are left out of the window.
'
' Not wired here: LoadWordsButton.Click, mnuImportWordsF.Click, mnuImportWordsR.Click,
' RemoveSelectedButton.Click and mnuActivate.Click have Handles clauses in FindReplaceForm.Dialogs.vb.

Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds each event handler to its control. Call it exactly once, or every handler runs twice.
    ''' Setting Checked in code raises CheckedChanged, so the check-box handlers below also run
    ''' when other code (font picker, menu items, reset) changes a box. A CheckOnClick item toggles
    ''' Checked before Click runs. The cell editor restyles only on Click, never on
    ''' CheckedChanged, because LoadCellStyleIntoControls sets those items in code while it loads
    ''' a cell.
    ''' </summary>
    Private Sub WireHandlers()

        ' ---- Form, workers, timer ----------------------------------------------------------
        ' HandleRunKey sees keys typed in child controls only when KeyPreview is True.
        AddHandler Me.KeyDown, AddressOf HandleRunKey
        AddHandler DefaultWorker.DoWork, AddressOf DefaultWorker_DoWork
        AddHandler SecondWorker.DoWork, AddressOf RunBackgroundWork
        AddHandler ProgressTimer.Tick, AddressOf RunTimer_Tick

        ' ---- File menu -----------------------------------------------------------------------
        AddHandler AddFilesMenuItem.Click, AddressOf AddFilesFromMenu
        AddHandler AddFolderMenuItem.Click, AddressOf AddFolderFromMenu
        AddHandler mnuImportWords.Click, AddressOf ImportWordsMenuClick
        AddHandler mnuSaveWords.Click, AddressOf SaveListFromMenu
        AddHandler ExitToolStripMenuItem.Click, AddressOf ExitApplication

        ' ---- Tools menu ----------------------------------------------------------------------
        AddHandler StartFindReplaceToolStripMenuItem.Click, AddressOf ShowRunDialog
        AddHandler ShowLogFileToolStripMenuItem.Click, AddressOf SelectFirstResult
        AddHandler mnuOpenTarget.Click, AddressOf OpenOutputFolder
        AddHandler ToolStripMenuItem3.Click, AddressOf ShowOptionsDialog

        ' ---- Help menu -----------------------------------------------------------------------

        ' ---- MainToolStrip3 ------------------------------------------------------------------
        AddHandler StartButton.Click, AddressOf ShowRunDialog
        AddHandler OptionsButton.Click, AddressOf ShowOptionsDialog
        AddHandler LogFileButton.Click, AddressOf ShowLogPanel
        AddHandler OpenTargetButton.Click, AddressOf OpenOutputFolder
        AddHandler QuitButton.Click, AddressOf CloseForm

        ' ---- MainToolStrip2 and the file list ------------------------------------------------
        AddHandler AddFilesButton.Click, AddressOf AddFilesFromToolbar
        AddHandler AddFolderButton.Click, AddressOf AddFolderFromToolbar
        AddHandler EmptyListButton.Click, AddressOf ClearAllItemsWithConfirm
        AddHandler filterFileExtItem.Click, AddressOf FilterByExtensionClick
        AddHandler filterFileNamesItem.Click, AddressOf FilterByNameClick
        AddHandler revertListItem.Click, AddressOf LoadAllFiles
        AddHandler filesList.MouseDoubleClick, AddressOf OpenSelectedLink

        ' ---- Find / replace inputs -----------------------------------------------------------
        AddHandler btnSpecialF.Click, AddressOf BtnSpecialF_Click
        AddHandler btnSpecialR.Click, AddressOf BtnSpecialR_Click
        AddHandler EmptyCheckBox.CheckedChanged, AddressOf ToggleEditorLock
        AddHandler btnAddSet.Click, AddressOf AddPairFromButton

        ' Clicking a summary label (or its caption) opens the tab it summarises.
        AddHandler findFormatsLabel.Click, AddressOf SelectFindFormatTab
        AddHandler FindFormatsCaption.Click, AddressOf FindFormatsCaption_Click
        AddHandler lblReplaceOptions.Click, AddressOf SelectReplaceFormatTab
        AddHandler ReplaceOptionsCaption.Click, AddressOf ReplaceOptionsCaption_Click
        ' SetToolTipText copies the label text, so it runs once that text has changed.
        AddHandler findFormatsLabel.TextChanged, AddressOf SetToolTipText

        ' Click runs only for the user's own tab clicks. The code switches tabs in many places
        ' (font and colour pickers, drop-down openings, ToggleEditorLock), and there it must not
        ' move the focus or show the message.
        AddHandler tabOptions.Click, AddressOf HandleNextClick

        ' ---- Tab 0: search options -----------------------------------------------------------
        AddHandler chkOneMC.CheckedChanged, AddressOf UpdateLabelOnCheckA
        AddHandler chkOneMW.CheckedChanged, AddressOf UpdateLabelOnCheckB
        ' Each handler names the other two members of the group, which shows whose handler it is.
        AddHandler chkWildCard.CheckedChanged, AddressOf OnFilterCheckChanged01
        AddHandler chkSLE.CheckedChanged, AddressOf OnFilterCheckChanged02
        AddHandler FindAllWordsCheck.CheckedChanged, AddressOf OnFilterCheckChanged03
        ' At least one place to search stays checked. MatchDashCheck is the fallback, and its
        ' Click catches the user unchecking the last one. Only EnsureSortOptionChecked sets it
        ' in code, and that only checks it.
        AddHandler MatchDashCheck.Click, AddressOf EnsureSortOptionOnClick
        AddHandler HalfAndFullCheck.CheckedChanged, AddressOf EnsureSortOptionOnChange
        AddHandler TextFormatCheck.CheckedChanged, AddressOf EnsureSortOptionOnChange

        ' ---- Tab 1: find format --------------------------------------------------------------
        AddHandler btnFormat.Click, AddressOf PickFindFontClick
        ' Exclusive pairs: each handler unchecks the box it names, so it belongs to the partner.
        AddHandler FindStrikeCheck.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged01
        AddHandler FindSubscriptCheck.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged02
        AddHandler FindSuperscriptCheck.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged03
        AddHandler FindDoubleStrikeCheck.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged04
        AddHandler FindSmallCapsCheck.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged05
        AddHandler FindAllCheck.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged06
        ' The other find-format boxes only update the summary label.
        AddHandler FindBoldCheck.CheckedChanged, AddressOf OnFilterCheckChanged04
        AddHandler FindItalicCheck.CheckedChanged, AddressOf OnFilterCheckChanged05
        AddHandler FindUnderlineCheck.CheckedChanged, AddressOf OnFilterCheckChanged06
        AddHandler FindHiddenCheck.CheckedChanged, AddressOf OnFilterCheckChanged07
        AddHandler FindInHighlightCheck.CheckedChanged, AddressOf OnFilterCheckChanged08
        AddHandler FindShadowCheck.CheckedChanged, AddressOf OnFilterCheckChanged09
        AddHandler FindOutlineCheck.CheckedChanged, AddressOf OnFilterCheckChanged10
        AddHandler FindEmbossCheck.CheckedChanged, AddressOf OnFilterCheckChanged11
        AddHandler FindEngraveCheck.CheckedChanged, AddressOf OnFilterCheckChanged12

        ' ---- Tab 2: replace format -----------------------------------------------------------
        AddHandler btnFormatR.Click, AddressOf PickReplaceFontClick
        AddHandler StrikeCheckBox.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged07
        AddHandler DoubleStrikeCheckBox.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged08
        AddHandler SubCheckBox.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged09
        AddHandler SuperCheckBox.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged10
        AddHandler SmallCapsCheckBox.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged11
        AddHandler AllCheckBox.CheckedChanged, AddressOf OnExclusiveFilterCheckChanged12
        AddHandler ReplaceBoldCheck.CheckedChanged, AddressOf OnFilterCheckChanged13
        AddHandler ReplaceItalicCheck.CheckedChanged, AddressOf OnFilterCheckChanged14
        AddHandler UnderlineCheckBox.CheckedChanged, AddressOf OnFilterCheckChanged15
        AddHandler HiddenCheckBox.CheckedChanged, AddressOf OnFilterCheckChanged16
        AddHandler NormalTextCheck.CheckedChanged, AddressOf OnFilterCheckChanged17
        AddHandler ShadowCheckBox.CheckedChanged, AddressOf OnFilterCheckChanged18
        AddHandler OutlineCheckBox.CheckedChanged, AddressOf OnFilterCheckChanged19
        AddHandler EmbossCheckBox.CheckedChanged, AddressOf OnFilterCheckChanged20
        AddHandler EngraveCheckBox.CheckedChanged, AddressOf OnFilterCheckChanged21

        ' ---- tlbFindFormat drop-down ---------------------------------------------------------
        ' Opening it selects the find-format tab and mirrors the boxes into the menu items. The
        ' items copy their state back to the boxes on Click, which only the user raises.
        AddHandler tlbFindFormat.DropDownOpening, AddressOf SwitchToFindTabAndCopyHighlight
        AddHandler tlbFindFormat.DropDownOpening, AddressOf CopyPresetChecksFromFirstGroup
        AddHandler FindFontMenu.Click, AddressOf PickFindFontClick
        AddHandler findColorMenu.Click, AddressOf ChooseColor
        AddHandler FindHighlightMenu.Click, AddressOf SyncCheckState
        AddHandler FindSuperscriptMenu.Click, AddressOf ApplyPresetOneClick
        AddHandler FindSubscriptMenu.Click, AddressOf ApplyPresetTwoClick
        AddHandler FindDoublestrikeMenu.Click, AddressOf ApplyPresetThreeClick
        AddHandler FindShadowMenu.Click, AddressOf ApplyPresetFourClick
        AddHandler FindOutlineMenu.Click, AddressOf ApplyPresetFiveClick
        AddHandler FindEmbossMenu.Click, AddressOf ApplyPresetSixClick
        AddHandler FindEngraveMenu.Click, AddressOf ApplyPresetSevenClick
        AddHandler FindHiddenMenu.Click, AddressOf ApplyPresetEightClick
        AddHandler findAllCapsMenu.Click, AddressOf SyncMenuItemOne
        AddHandler FindSmallCapsMenu.Click, AddressOf SyncMenuItemTwo
        ' ResetFormattingOptions clears the side whose tab is selected. Opening either drop-down
        ' has already selected that tab.
        AddHandler removeFindFormattingToolStripMenuItem.Click, AddressOf ResetFormattingOptions

        ' ---- tlbReplaceFormat drop-down ------------------------------------------------------
        AddHandler tlbReplaceFormat.DropDownOpening, AddressOf SwitchToReplaceTab
        AddHandler tlbReplaceFormat.DropDownOpening, AddressOf CopyAltPresetChecks
        AddHandler ReplaceFontMenu.Click, AddressOf PickReplaceFontClick
        AddHandler replaceColorMenu.Click, AddressOf PickForeColorClick
        AddHandler ReplaceHighlightMenu.Click, AddressOf PickBackColorClick
        AddHandler replaceAllCapsMenu.Click, AddressOf ApplyAltPresetOneClick
        AddHandler ReplaceSmallCapsMenu.Click, AddressOf ApplyAltPresetTwoClick
        AddHandler ReplaceSuperscriptMenu.Click, AddressOf ApplyAltPresetThreeClick
        AddHandler ReplaceSubscriptMenu.Click, AddressOf ApplyAltPresetFourClick
        AddHandler ReplaceDoublestrikeMenu.Click, AddressOf ApplyAltPresetFiveClick
        AddHandler replaceShadowMenu.Click, AddressOf ApplyAltPresetSixClick
        AddHandler replaceOutlineMenu.Click, AddressOf ApplyAltPresetSevenClick
        AddHandler replaceEmbossMenu.Click, AddressOf ApplyAltPresetEightClick
        AddHandler replaceEngraveMenu.Click, AddressOf ApplyAltPresetNineClick
        AddHandler replaceHiddenMenu.Click, AddressOf ApplyAltPresetTenClick
        AddHandler ReplaceNormalMenu.Click, AddressOf ApplyAltPresetElevenClick
        AddHandler toolStripMenuItem54.Click, AddressOf ResetFormattingOptions

        ' ---- CtxFindSpecial (also the drop-down of FindSpecialDropDown) ----------------------
        AddHandler CtxFindMenuPM.Click, AddressOf InsertEditorAText01
        AddHandler ctxFindMenuTC.Click, AddressOf InsertEditorAText02
        AddHandler CtxFindMenuAD.Click, AddressOf InsertEditorAText03
        AddHandler CtxFindMenuAL.Click, AddressOf InsertEditorAText04
        AddHandler CtxFindMenuAC.Click, AddressOf InsertEditorAText05
        AddHandler CtxFindMenuCC.Click, AddressOf InsertEditorAText06
        AddHandler CtxFindMenuSC.Click, AddressOf InsertEditorAText07
        AddHandler CtxFindMenuPC.Click, AddressOf InsertEditorAText08
        AddHandler CtxFindMenuCB.Click, AddressOf InsertEditorAText09
        AddHandler CtxFindMenuMD.Click, AddressOf InsertEditorAText10
        AddHandler CtxFindMenuND.Click, AddressOf InsertEditorAText11
        AddHandler CtxFindMenuEM.Click, AddressOf InsertEditorAText12
        AddHandler CtxFindMenuF.Click, AddressOf InsertEditorAText13
        AddHandler CtxFindMenuFM.Click, AddressOf InsertEditorAText14
        AddHandler CtxFindMenuG.Click, AddressOf InsertEditorAText15
        AddHandler CtxFindMenuMLB.Click, AddressOf InsertEditorAText16
        AddHandler CtxFindMenuMPB.Click, AddressOf InsertEditorAText17
        AddHandler CtxFindMenuNH.Click, AddressOf InsertEditorAText18
        AddHandler CtxFindMenuNS.Click, AddressOf InsertEditorAText19
        AddHandler CtxFindMenuOH.Click, AddressOf InsertEditorAText20
        AddHandler CtxFindMenuSB.Click, AddressOf InsertEditorAText21
        AddHandler ctxFindMenuWS.Click, AddressOf InsertEditorAText22
        AddHandler ctxFindMenu1.Click, AddressOf InsertEditorAText23
        AddHandler ctxFindMenu2.Click, AddressOf InsertEditorAText24
        AddHandler ctxFindMenu3.Click, AddressOf InsertEditorAText25
        AddHandler ctxFindMenu4.Click, AddressOf InsertEditorAText26

        ' ---- CtxReplaceSpecial (also the drop-down of tlbReplaceSpecial) ---------------------
        AddHandler CtxReplacePM.Click, AddressOf InsertEditorBText01
        AddHandler CtxReplaceTC.Click, AddressOf InsertEditorBText02
        AddHandler CtxReplaceCC.Click, AddressOf InsertEditorBText03
        AddHandler ctxReplaceSC.Click, AddressOf InsertEditorBText04
        AddHandler ctxReplacePC.Click, AddressOf InsertEditorBText05
        AddHandler ctxReplaceDC.Click, AddressOf InsertEditorBText06
        AddHandler ctxReplaceCB.Click, AddressOf InsertEditorBText07
        AddHandler ctxReplaceMD.Click, AddressOf InsertEditorBText08
        AddHandler ctxReplaceND.Click, AddressOf InsertEditorBText09
        AddHandler ctxReplaceFWT.Click, AddressOf InsertEditorBText10
        AddHandler ctxReplaceMLB.Click, AddressOf InsertEditorBText11
        AddHandler ctxReplaceMPB.Click, AddressOf InsertEditorBText12
        AddHandler ctxReplaceNH.Click, AddressOf InsertEditorBText13
        AddHandler ctxReplaceNS.Click, AddressOf InsertEditorBText14
        AddHandler ctxReplaceOH.Click, AddressOf InsertEditorBText15
        AddHandler ctxReplace1.Click, AddressOf InsertEditorBText16
        AddHandler ctxReplace2.Click, AddressOf InsertEditorBText17
        AddHandler ctxReplace3.Click, AddressOf InsertEditorBText18
        AddHandler ctxReplace4.Click, AddressOf InsertEditorBText19

        ' ---- WordsToolStrip ------------------------------------------------------------------
        ' LoadWordsButton.Click has a Handles clause in FindReplaceForm.Dialogs.vb.
        AddHandler importWordsOnlyItem.Click, AddressOf ImportWordsOnly
        AddHandler importWordsWithFormatItem.Click, AddressOf ImportWordsWithFormats
        AddHandler saveWordsButton.Click, AddressOf SaveListFromToolbar
        AddHandler AddSetButton.Click, AddressOf AddPairFromToolbar
        AddHandler removeSelectedWordsButton.Click, AddressOf RemoveSelectedPairs
        AddHandler clearWordsButton.Click, AddressOf ClearPairsWithConfirm
        AddHandler clearFormattingButton.Click, AddressOf ClearFormattingClick

        ' ---- Grid and cell editor ------------------------------------------------------------
        ' CellClick runs only for the user's clicks. CellEnter and CellValueChanged also run while
        ' rows are added or imported, and they would pop the editor over half-written rows.
        AddHandler findReplaceGrid.CellClick, AddressOf HandleGridCellEvent
        AddHandler BtnApply.Click, AddressOf OnApplyStylesClick
        AddHandler btnApplyFontStyle.Click, AddressOf OnApplyFontStyleClick
        AddHandler BtnUpdateText.Click, AddressOf OnUpdateTextClick
        ' formatToolStrip (CheckOnClick buttons and the two colour items; a colour item's own
        ' dialog has closed by the time Click runs).
        AddHandler boldButton.Click, AddressOf OnBoldClick
        AddHandler ItalicButton.Click, AddressOf OnItalicClick
        AddHandler UnderlineButton.Click, AddressOf OnUnderlineClick
        AddHandler ChkStrike.Click, AddressOf OnStrikeClick
        AddHandler FontColorRc.Click, AddressOf OnColorClick
        AddHandler BckColorRc.Click, AddressOf OnColorClick
        ' fileOptionsButton items.
        AddHandler matchCaseItem.Click, AddressOf OnOptionOneClick
        AddHandler matchWholeWordItem.Click, AddressOf OnOptionTwoClick
        AddHandler WildcardItem.Click, AddressOf OnOptionThreeClick
        AddHandler HighlightItem.Click, AddressOf OnOptionFourClick
        AddHandler SearchLevelItem.Click, AddressOf OnOptionFiveClick
        AddHandler autoWordFormatMenu.Click, AddressOf OnOptionSixClick
        ' findReplaceOptionsButton items: where to search (at least one stays checked)...
        AddHandler matchDashItem.Click, AddressOf RebuildAndRefreshA
        AddHandler halfAndFullItem.Click, AddressOf RebuildAndRefreshB
        AddHandler TextFormatItem.Click, AddressOf RebuildAndRefreshC
        ' ...the exclusive pairs (each handler unchecks the partner it names)...
        AddHandler SubscriptItem.Click, AddressOf OnExclusiveLeftChanged
        AddHandler SuperscriptItem.Click, AddressOf OnExclusiveRightChanged
        AddHandler SmallCapsItem.Click, AddressOf OnMutualLeftChanged
        AddHandler allCapsItem.Click, AddressOf OnMutualRightChanged
        ' ...and the plain toggles.
        AddHandler doubleSpaceItem.Click, AddressOf RefreshViewOnChangeA
        AddHandler NormalTextItem.Click, AddressOf RefreshViewOnChangeB
        AddHandler ShadowMenuItem.Click, AddressOf RefreshViewOnChangeC
        AddHandler OutlineMenuItem.Click, AddressOf RefreshViewOnChangeD
        AddHandler EmbossMenuItem.Click, AddressOf RefreshViewOnChangeE
        AddHandler EngraveMenuItem.Click, AddressOf RefreshViewOnChangeF
        AddHandler HiddenMenuItem.Click, AddressOf RefreshViewOnChangeF

        ' ---- Results (LogPanel), hint -----------------------------------------------------------
        AddHandler ResultsList.SelectedIndexChanged, AddressOf ShowSelectedItemValues
        AddHandler ResultsList.MouseDoubleClick, AddressOf OpenListItemLink
        ' Both only hide LogPanel, so running both on one click does no harm.
        AddHandler Button7.Click, AddressOf HideLogPanel
        AddHandler Button7.Click, AddressOf CloseLogPanel
        AddHandler label15.Click, AddressOf OnHideHintClick

    End Sub

End Class
