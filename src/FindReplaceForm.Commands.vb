' Event handlers and helpers behind the find-and-replace window's menus, toolbars, text boxes and
' check boxes, plus the routine that starts a batch run. StartProcessing checks the file list,
' builds the output folder and file suffix from the options on DialogProvider.ProgressForm, turns
' that form into a progress view, clears old results, seeds StatusLogGrid from FindReplaceGrid and
' then calls RunBatchConversion. The one ProgressForm instance is opened in several roles, with
' AppState.DefinedAction set before it is shown. State shared across handlers includes
' _outputFolder, _fileSuffix, _runFolderName, _cellValues and the _isRefreshing flag, which is
' held True around each call to ApplySelectedCellStyles made from this code.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits Form

    ''' <summary>
    ''' Only raises AppState.ExitRequested, with no dialog, unlike ConfirmExitRequest, which asks
    ''' first and also sets _exitConfirmed.
    ''' </summary>
    Private Sub ExitWithoutPrompt(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppState.ExitRequested = True
    End Sub

    ''' <summary>
    ''' Process.Kill ends the process at once, so FormClosing never fires: ConfirmClose and its
    ''' ReleaseComObjectSafely call are skipped. Any exception from the kill is caught and ignored.
    ''' </summary>
    Private Sub KillCurrentProcess(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Process.GetCurrentProcess().Kill()
        Catch ex As Exception

        End Try


    End Sub

#Region "Modules"

    ''' <summary>
    ''' Resets column 2 of every entry in FilesList to the GetString31 text before a run. The
    ''' comparison skips items that already hold it, so only changed cells are assigned.
    ''' </summary>
    Public Sub UpdateItemStatuses()
        Dim i As ListViewItem

        For Each i In FilesList.Items
            If i.SubItems.Item(2).Text <> StringTable.GetString31() Then
                i.SubItems.Item(2).Text = StringTable.GetString31()
            End If
        Next
    End Sub

#End Region

#Region "Start Verification"

    ''' <summary>
    ''' Runs a batch in a fixed order: validate, reset statuses, pick the output folder, pick the
    ''' suffix, reshape the progress form, clear old results, optionally seed the log, convert, then
    ''' restore the UI. Each early exit returns before the progress form is changed.
    ''' </summary>
    Friend Sub StartProcessing(ByVal captionLabel As Label, ByVal infoLabel As Label, ByVal fileProgressBar As ProgressBar, ByVal totalProgressBar As ProgressBar, ByVal stepLabel As Label)


        ' With no files, the user is told so and the form's CancelButton is cleared before
        ' returning.
        If FilesList.Items.Count = 0 Then
            MsgBox(StringTable.GetText913(), Nothing, Nothing)
            Me.CancelButton = Nothing
            Exit Sub
        End If


        UpdateItemStatuses()


        ' With NewFolderCheckBox on, the current date and time is taken as text. Table strings are
        ' substituted into it before it becomes a subfolder name under OutputFolderBox. Otherwise
        ' the output goes straight into OutputFolderBox.
        If DialogProvider.ProgressForm.NewFolderCheckBox.Checked = True Then
            _runFolderName = Now
            ' In these Replace calls, start 1 and count -1 replace every occurrence.
            ' CompareMethod.Binary matches case exactly.
            _runFolderName = Replace(_runFolderName, StringTable.GetString227(), StringTable.GetText914(), 1, -1, CompareMethod.Binary)
            _runFolderName = Replace(_runFolderName, StringTable.GetText915(), StringTable.GetString31(), 1, -1, CompareMethod.Binary)

            ' CreateDirectory does nothing if the folder already exists, so reruns within the same
            ' timestamp do not fail here. _outputFolder is then set to the same combined path.
            System.IO.Directory.CreateDirectory(DialogProvider.ProgressForm.OutputFolderBox.Text + StringTable.GetText829() + _runFolderName)
            _outputFolder = DialogProvider.ProgressForm.OutputFolderBox.Text + StringTable.GetText829() + _runFolderName

        Else

            _outputFolder = DialogProvider.ProgressForm.OutputFolderBox.Text

        End If


        ' If the suffix box matches the GetString31 text while SaveOriginalCheckBox is on, the
        ' user must answer Yes to go on. Any other answer leaves the whole run, and _fileSuffix
        ' keeps its previous value. A non-matching suffix is stored with GetText830 placed in
        ' front of it.
        If DialogProvider.ProgressForm.SuffixTextBox.Text = StringTable.GetString31() Then
            If DialogProvider.ProgressForm.SaveOriginalCheckBox.Checked = True Then
                ' This one-line If runs Exit Sub on anything but Yes, and sets _fileSuffix only on
                ' Yes.
                If MsgBox(StringTable.GetText916(), MsgBoxStyle.YesNo, StringTable.GetText917()) <> MsgBoxResult.Yes Then Exit Sub Else _fileSuffix = StringTable.GetString31()
            Else
                _fileSuffix = StringTable.GetString31()
            End If
        Else

            _fileSuffix = StringTable.GetText830() + DialogProvider.ProgressForm.SuffixTextBox.Text
        End If

        ' Turns the options form into a compact progress window: no control box, a fixed 380 by
        ' 152 size, and ProgressPanel on top at (2,2).
        DialogProvider.ProgressForm.ControlBox = False
        DialogProvider.ProgressForm.Text = StringTable.GetString114()
        DialogProvider.ProgressForm.ProgressPanel.Location = New Point(2, 2)
        DialogProvider.ProgressForm.ProgressPanel.BringToFront()


        DialogProvider.ProgressForm.Width = ProgressForm.CompactWidth
        DialogProvider.ProgressForm.Height = ProgressForm.CompactHeight
        DialogProvider.ProgressForm.StartPosition = FormStartPosition.CenterParent

        ' Update and DoEvents let the reshaped progress form and this window repaint before the
        ' run below takes over the thread.
        Update()
        System.Windows.Forms.Application.DoEvents()


        ' Both result views are emptied, so a run never mixes its output with the previous run's
        ' rows.
        ResultsList.Items.Clear()
        StatusLogGrid.Rows.Clear()


        ' When KeepResultsLogCheck is on, StatusLogGrid first gets one row per find/replace pair.
        If DialogProvider.ProgressForm.KeepResultsLogCheck.Checked = True Then CopyRowsToGrid()



        ' The lines after this one run only once RunBatchConversion returns. They re-enable
        ' StartButton, close the progress form and hide the status bar.
        RunBatchConversion(captionLabel, infoLabel, fileProgressBar, totalProgressBar, stepLabel)


        StartButton.Enabled = True
        DialogProvider.ProgressForm.Close()
        Me.StatusProgressBar.Visible = False


    End Sub


    ''' <summary>
    ''' Sizes StatusLogGrid through RowCount first, so each target row exists before it is written
    ''' by index. Then, row by row, it assigns the value and Style of columns 0 and 1 from
    ''' FindReplaceGrid. Column 2 is left for ShowSelectedItemValues to fill per result item.
    ''' </summary>
    Public Sub CopyRowsToGrid()

        StatusLogGrid.RowCount = FindReplaceGrid.Rows.Count


        Dim loopCount As Integer

        For loopCount = 0 To FindReplaceGrid.Rows.Count - 1

            Dim tmpGridRow As DataGridViewRow = FindReplaceGrid.Rows(loopCount)
            StatusLogGrid.Rows(loopCount).Cells(0).Value = tmpGridRow.Cells(0).Value
            StatusLogGrid.Rows(loopCount).Cells(0).Style = tmpGridRow.Cells(0).Style
            StatusLogGrid.Rows(loopCount).Cells(1).Value = tmpGridRow.Cells(1).Value
            StatusLogGrid.Rows(loopCount).Cells(1).Style = tmpGridRow.Cells(1).Style

        Next

    End Sub

#End Region

    Public Sub PlaceholderRefresh()

    End Sub

    ''' <summary>
    ''' Clearing Form.CancelButton stops the Esc key from clicking a button on this form.
    ''' ClearCancelButtonB and C do the same.
    ''' </summary>
    Private Sub ClearCancelButtonA(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.CancelButton = Nothing
    End Sub

    Private Sub ClearCancelButtonB(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.CancelButton = Nothing
    End Sub

    ''' <summary>
    ''' Setting SelectedText replaces the current selection in FindWordTextBox, or inserts at the
    ''' caret when nothing is selected. The 26 handlers A01 to A26 each insert one table entry,
    ''' GetText918 to GetText943 in order.
    ''' </summary>
    Private Sub InsertEditorAText01(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText918()
    End Sub

    Private Sub InsertEditorAText02(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText919()
    End Sub

    Private Sub InsertEditorAText03(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText920()
    End Sub

    Private Sub InsertEditorAText04(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText921()
    End Sub

    Private Sub InsertEditorAText05(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText922()
    End Sub

    Private Sub InsertEditorAText06(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText923()
    End Sub

    Private Sub InsertEditorAText07(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText924()
    End Sub

    Private Sub InsertEditorAText08(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText925()
    End Sub

    Private Sub InsertEditorAText09(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText926()
    End Sub

    Private Sub InsertEditorAText10(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText927()
    End Sub

    Private Sub InsertEditorAText11(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText928()
    End Sub

    Private Sub InsertEditorAText12(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText929()
    End Sub

    Private Sub InsertEditorAText13(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText930()
    End Sub

    Private Sub InsertEditorAText14(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText931()
    End Sub

    Private Sub InsertEditorAText15(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText932()
    End Sub

    Private Sub InsertEditorAText16(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText933()
    End Sub

    Private Sub InsertEditorAText17(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText934()
    End Sub

    Private Sub InsertEditorAText18(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText935()
    End Sub

    Private Sub InsertEditorAText19(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText936()
    End Sub

    Private Sub InsertEditorAText20(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText937()
    End Sub

    Private Sub InsertEditorAText21(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText938()
    End Sub

    Private Sub InsertEditorAText22(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText939()
    End Sub

    Private Sub InsertEditorAText23(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText940()
    End Sub

    Private Sub InsertEditorAText24(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText941()
    End Sub

    Private Sub InsertEditorAText25(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText942()
    End Sub

    Private Sub InsertEditorAText26(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindWordTextBox.SelectedText = StringTable.GetText943()
    End Sub

    ''' <summary>
    ''' The B handlers insert into ReplaceWordTextBox. They use most of the same entries as the A
    ''' set, but skip GetText920 to 922, 929 to 932, 938 and 939, and add GetText944 and GetText945.
    ''' </summary>
    Private Sub InsertEditorBText01(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText918()
    End Sub

    Private Sub InsertEditorBText02(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText919()
    End Sub

    Private Sub InsertEditorBText03(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText923()
    End Sub

    Private Sub InsertEditorBText04(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText924()
    End Sub

    Private Sub InsertEditorBText05(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText925()
    End Sub

    Private Sub InsertEditorBText06(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText944()
    End Sub

    Private Sub InsertEditorBText07(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText926()
    End Sub

    Private Sub InsertEditorBText08(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText927()
    End Sub

    Private Sub InsertEditorBText09(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText928()
    End Sub

    Private Sub InsertEditorBText10(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText945()
    End Sub

    Private Sub InsertEditorBText11(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText933()
    End Sub

    Private Sub InsertEditorBText12(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText934()
    End Sub

    Private Sub InsertEditorBText13(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText935()
    End Sub

    Private Sub InsertEditorBText14(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText936()
    End Sub

    Private Sub InsertEditorBText15(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText937()
    End Sub

    Private Sub InsertEditorBText16(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText940()
    End Sub

    Private Sub InsertEditorBText17(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText941()
    End Sub

    Private Sub InsertEditorBText18(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText942()
    End Sub

    Private Sub InsertEditorBText19(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReplaceWordTextBox.SelectedText = StringTable.GetText943()
    End Sub

    ''' <summary>
    ''' AppState.ExitRequested and _exitConfirmed are both set only on Yes. Any other answer leaves
    ''' the flags as they were.
    ''' </summary>
    Private Sub ConfirmExitRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MessageBox.Show(StringTable.GetText946(), StringTable.GetText947(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            _exitConfirmed = True
            AppState.ExitRequested = True
        End If
    End Sub

    ''' <summary>
    ''' Menu and toolbar entries share AddFiles and AddFolder, so adding files behaves the same from
    ''' every entry point.
    ''' </summary>
    Private Sub AddFilesFromMenu(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFiles()
    End Sub

    Private Sub AddFolderFromMenu(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFolder()
    End Sub

    ''' <summary>
    ''' The radio button on ProgressForm is set before PerformClick, so the choice is in place when
    ''' LoadWordsButton's Click handlers run. ImportWordsWithFormats follows the same order with the
    ''' other radio.
    ''' </summary>
    Private Sub ImportWordsOnly(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogProvider.ProgressForm.WordsOnlyRadio.Checked = True
        LoadWordsButton.PerformClick()
    End Sub

    Private Sub ImportWordsWithFormats(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogProvider.ProgressForm.WithFormatsRadio.Checked = True
        LoadWordsButton.PerformClick()
    End Sub

    Private Sub SaveListFromToolbar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BrowseForFile()
    End Sub

    ''' <summary>
    ''' Forwards to ImportWordsWithFormatItem, so this menu entry always imports with formats.
    ''' </summary>
    Private Sub ImportWordsMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportWordsWithFormatItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the folder typed in OutputFolderBox, not _outputFolder. When a run subfolder was
    ''' created, this opens its parent.
    ''' </summary>
    Private Sub OpenOutputFolder(ByVal sender As System.Object, ByVal e As System.EventArgs)

        InfoPanel.Visible = False
        Process.Start(DialogProvider.ProgressForm.OutputFolderBox.Text)

    End Sub

    ''' <summary>
    ''' The log panel is shown only when results exist. Selecting the first item makes the panel
    ''' open with an entry chosen; with no results, a message is shown instead.
    ''' </summary>
    Private Sub ShowLogPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)

        InfoPanel.Visible = False
        If ResultsList.Items.Count <> 0 Then
            ResultsList.Items(0).Selected = True
            LogPanel.BringToFront()
            LogPanel.Visible = True
        Else
            MsgBox(StringTable.GetText948(), Nothing, Nothing)
        End If

    End Sub

    Private Sub OpenHomePage(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start(AppState.HomePageUrl)
    End Sub

    Private Sub ShowSettingsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogProvider.ProgressForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' _isRefreshing is True only while ApplySelectedCellStyles runs. RefreshViewOnChangeB to F
    ''' repeat this same sequence for other controls.
    ''' </summary>
    Private Sub RefreshViewOnChangeA(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    ''' <summary>
    ''' _cellValues is indexed as (result item, grid row). For example, selecting the item at index
    ''' 2 with four log rows writes _cellValues(2,0) through _cellValues(2,3) into column 2 of rows
    ''' 0 to 3. Nothing happens when no item is selected.
    ''' </summary>
    Private Sub ShowSelectedItemValues(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ResultsList.SelectedItems.Count > 0 Then
            Dim rowIndex As Integer
            Dim itemIndex As Integer = ResultsList.SelectedItems(0).Index
            With StatusLogGrid
                For rowIndex = 0 To .Rows.Count - 1
                    .Rows(rowIndex).Cells(2).Value = _cellValues(itemIndex, rowIndex)
                Next
            End With
        End If
    End Sub

    Private Sub CloseLogPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LogPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Clearing Form.AcceptButton stops the Enter key from clicking a button on this form.
    ''' </summary>
    Private Sub ClearAcceptButtonA(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.AcceptButton = Nothing
    End Sub

    Private Sub ClearAcceptButtonB(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.AcceptButton = Nothing
    End Sub

    Private Sub AddFolderExtra(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFolder()
    End Sub

    ''' <summary>
    ''' Starts whatever path or link is in subitem 1 of the first selected result. With no
    ''' selection, SelectedIndices(0) throws. That and any failure of Process.Start are caught and
    ''' ignored.
    ''' </summary>
    Private Sub OpenListItemLink(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Process.Start(ResultsList.Items(ResultsList.SelectedIndices(0)).SubItems(1).Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ClearCancelButtonC(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.CancelButton = Nothing
    End Sub

    Private Sub RefreshViewOnChangeB(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub RefreshViewOnChangeC(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub RefreshViewOnChangeD(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub RefreshViewOnChangeE(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    ''' <summary>
    ''' OK releases the COM object through ReleaseComObjectSafely and lets the close proceed. Cancel
    ''' sets e.Cancel so the form stays open.
    ''' </summary>
    Private Sub ConfirmClose(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        If MessageBox.Show(StringTable.GetText949(), Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
            ReleaseComObjectSafely()
            e.Cancel = False
        Else
            e.Cancel = True
        End If


    End Sub

    Private Sub HideLogPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LogPanel.Visible = False
    End Sub

    ''' <summary>
    ''' EnsureGroupOptionChecked runs before styling, so ApplySelectedCellStyles always sees at
    ''' least one of the three group menu items checked. RebuildAndRefreshB and C share this order.
    ''' </summary>
    Private Sub RebuildAndRefreshA(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        EnsureGroupOptionChecked()
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub RebuildAndRefreshB(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        EnsureGroupOptionChecked()
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub RefreshViewOnChangeF(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub EnsureSortOptionOnClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EnsureSortOptionChecked()
    End Sub

    Public Sub EnsureSortOptionChecked()
        ' After this call at least one sort option is checked, with MatchDashCheck as the
        ' fallback.
        If Not HalfAndFullCheck.Checked And Not TextFormatCheck.Checked And Not MatchDashCheck.Checked Then
            MatchDashCheck.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same fallback as EnsureSortOptionChecked, applied to the three menu items. MatchDashItem is
    ''' checked when all three are clear.
    ''' </summary>
    Public Sub EnsureGroupOptionChecked()
        If Not HalfAndFullItem.Checked And Not TextFormatItem.Checked And Not MatchDashItem.Checked Then
            MatchDashItem.Checked = True
        End If
    End Sub

    Private Sub EnsureSortOptionOnChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EnsureSortOptionChecked()
    End Sub

    Private Sub RebuildAndRefreshC(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        EnsureGroupOptionChecked()
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    ''' <summary>
    ''' The DoWorkEventArgs signature fits BackgroundWorker.DoWork. Wired there, ProcessFile runs on
    ''' a worker thread rather than the UI thread.
    ''' </summary>
    Private Sub RunBackgroundWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ProcessFile()

    End Sub

    Private Sub ClearBusyFlag(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isBusy = False
    End Sub

    ''' <summary>
    ''' Checking EmptyCheckBox warns the user and sets the replace text to the GetString31 text. It
    ''' then disables the replace box and both replace format groups and moves to tab 0. Unchecking
    ''' re-enables them but does not restore the earlier text.
    ''' </summary>
    Private Sub ToggleEditorLock(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EmptyCheckBox.Checked Then
            MsgBox(StringTable.GetText950(), Nothing, Nothing)
            ReplaceWordTextBox.Text = StringTable.GetString31()
            ReplaceWordTextBox.Enabled = False
            FindWordTextBox.Focus()
            ReplaceFontGroup.Enabled = False
            ReplaceFormatGroup.Enabled = False
            TabOptions.SelectedIndex = 0
        Else
            ReplaceWordTextBox.Enabled = True
            ReplaceWordTextBox.Focus()
            ReplaceFontGroup.Enabled = True
            ReplaceFormatGroup.Enabled = True
        End If
    End Sub

    Private Sub AddFilesFromToolbar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFiles()
    End Sub

    Private Sub AddFolderFromToolbar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddFolder()
    End Sub

    ''' <summary>
    ''' Needs at least one file in FilesList and at least one selected, each checked with its own
    ''' message. The dialog opens in the GetString209 action.
    ''' </summary>
    Private Sub ShowRunDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If FilesList.Items.Count = 0 Then
            MsgBox(StringTable.GetText951(), Nothing, Nothing)
            Exit Sub
        End If

        If FilesList.SelectedItems.Count = 0 Then
            MsgBox(StringTable.GetText952(), Nothing, Nothing)
            Exit Sub
        End If

        ' DefinedAction is set before ShowDialog so it is in place when the modal form opens.
        AppState.DefinedAction = StringTable.GetString209()
        DialogProvider.ProgressForm.Text = StringTable.GetText791()
        ' ShowDialog blocks until the dialog closes. The Update and the CloseButton caption change
        ' therefore act on the closed form, ready for the next time it opens.
        DialogProvider.ProgressForm.ShowDialog()
        DialogProvider.ProgressForm.Update()
        DialogProvider.ProgressForm.CloseButton.Text = StringTable.GetText792()
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' FilesList, AllFilesList and BackupList are cleared together so they stay in step. The count
    ''' label is refreshed in every branch, showing 0 after a clear or the old count if the user
    ''' declines.
    ''' </summary>
    Private Sub ClearAllItemsWithConfirm(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If FilesList.Items.Count > 0 Then
            If MsgBox(StringTable.GetText953(), MsgBoxStyle.YesNo, StringTable.GetText954()) = MsgBoxResult.Yes Then
                FilesList.Items.Clear()
                AllFilesList.Items.Clear()
                BackupList.Items.Clear()
            End If
        Else
            MsgBox(StringTable.GetText955(), Nothing, Nothing)
        End If

        FilesLabel.Text = StringTable.GetText745() + CStr(FilesList.Items.Count)

    End Sub

    ''' <summary>Removes the rows that hold the selected cells, and the cell editor with them.</summary>
    Private Sub RemoveSelectedPairs(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The distinct owning rows are collected into a list before any removal, so removing rows
        ' does not disturb the collection being enumerated. Distinct makes sure a row with several
        ' selected cells is removed once.
        For Each row As DataGridViewRow In FindReplaceGrid.SelectedCells.Cast(Of DataGridViewCell).Select(Function(c) c.OwningRow).Distinct().ToList()
            FindReplaceGrid.Rows.Remove(row)
        Next
        CellEditorPanel.Visible = False
        TotalWordsLabel.Text = StringTable.GetText766() & FindReplaceGrid.Rows.Count
    End Sub

    Private Sub ClearPairsWithConfirm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' AndAlso skips the prompt entirely when the grid is already empty. The label below is
        ' refreshed either way.
        If FindReplaceGrid.Rows.Count > 0 AndAlso MsgBox(StringTable.GetText1212(), MsgBoxStyle.YesNo, StringTable.GetText954()) = MsgBoxResult.Yes Then
            FindReplaceGrid.Rows.Clear()
            CellEditorPanel.Visible = False
        End If
        TotalWordsLabel.Text = StringTable.GetText766() & FindReplaceGrid.Rows.Count
    End Sub

    ''' <summary>
    ''' Opens the same ProgressForm as ShowRunDialog, but with the GetString205 action set first.
    ''' </summary>
    Private Sub ShowOptionsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppState.DefinedAction = StringTable.GetString205()
        DialogProvider.ProgressForm.ShowDialog()
    End Sub

    Private Sub AddPairFromButton(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddStyledRow()
    End Sub

    Private Sub SelectFindFormatTab(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabOptions.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Acts only on tab 1 (find formats) or tab 2 (replace formats), the tabs chosen by
    ''' SelectFindFormatTab and SelectReplaceFormatTab. On any other tab it does nothing. After
    ''' confirmation, every effect box is cleared and the font name and size return to GetText859
    ''' and GetText861. Colors return to black, and the replace side also sets a white back color.
    ''' </summary>
    Private Sub ResetFormattingOptions(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TabOptions.SelectedIndex = 1 Then
            If MsgBox(StringTable.GetText956(), MsgBoxStyle.OkCancel, StringTable.GetText957()) = MsgBoxResult.Ok Then
                FindBoldCheck.Checked = False
                FindItalicCheck.Checked = False
                FindUnderlineCheck.Checked = False
                FindSubscriptCheck.Checked = False
                FindSuperscriptCheck.Checked = False
                FindDoubleStrikeCheck.Checked = False
                FindStrikeCheck.Checked = False
                FindSmallCapsCheck.Checked = False
                FindAllCheck.Checked = False
                FindHiddenCheck.Checked = False
                FindInHighlightCheck.Checked = False
                FindShadowCheck.Checked = False
                FindOutlineCheck.Checked = False
                FindEmbossCheck.Checked = False
                FindEngraveCheck.Checked = False
                FindFontNameBox.Text = StringTable.GetText859()
                FindFontSizeBox.Text = StringTable.GetText861()
                TxtFColor.SelectedColor = Color.Black
            End If
        ElseIf TabOptions.SelectedIndex = 2 Then
            If MsgBox(StringTable.GetText958(), MsgBoxStyle.OkCancel, StringTable.GetText959()) = MsgBoxResult.Ok Then
                ReplaceBoldCheck.Checked = False
                ReplaceItalicCheck.Checked = False
                UnderlineCheckBox.Checked = False
                SubCheckBox.Checked = False
                SuperCheckBox.Checked = False
                DoubleStrikeCheckBox.Checked = False
                StrikeCheckBox.Checked = False
                SmallCapsCheckBox.Checked = False
                AllCheckBox.Checked = False
                HiddenCheckBox.Checked = False
                NormalTextCheck.Checked = False
                ShadowCheckBox.Checked = False
                OutlineCheckBox.Checked = False
                EmbossCheckBox.Checked = False
                EngraveCheckBox.Checked = False
                ReplaceFontNameBox.Text = StringTable.GetText859()
                ReplaceFontSizeBox.Text = StringTable.GetText861()
                ReplaceForeColorButton.SelectedColor = Color.Black
                BackColorButton.SelectedColor = Color.White
            End If
        End If
    End Sub

    Private Sub SelectReplaceFormatTab(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabOptions.SelectedIndex = 2
    End Sub

    Private Sub ClearFormattingClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RemoveFindFormattingToolStripMenuItem.PerformClick()
    End Sub

    Private Sub AddPairFromToolbar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddStyledRow()
    End Sub

    ''' <summary>
    ''' Keeps targetLabel as a list of option texts joined by the GetText960 separator. Checking
    ''' appends the text, or sets it when the label is empty. Unchecking tries four patterns in
    ''' order: at the start followed by the separator, at the start alone, between two separators,
    ''' then after a separator at the end. With separator s and label "AsBsC", unchecking B gives
    ''' "AsC" and unchecking A gives "BsC".
    ''' </summary>
    Public Sub ToggleOptionLabel(ByVal optionCheck As CheckBox, ByVal optionText As String, ByVal targetLabel As Label)
        If optionCheck.Checked Then
            If targetLabel.Text.Length = 0 Then
                targetLabel.Text = optionText
            ElseIf targetLabel.Text.Length > 0 Then
                targetLabel.Text = targetLabel.Text + StringTable.GetText960() + optionText
            End If
        Else
            ' Replace removes every occurrence of the matched pattern, not only the first.
            If targetLabel.Text.StartsWith(optionText + StringTable.GetText960()) Then
                targetLabel.Text = targetLabel.Text.Replace(optionText + StringTable.GetText960(), StringTable.GetString31())
            ElseIf targetLabel.Text.StartsWith(optionText) Then
                targetLabel.Text = targetLabel.Text.Replace(optionText, StringTable.GetString31())
            ElseIf targetLabel.Text.Contains(StringTable.GetText960() + optionText + StringTable.GetText960()) Then
                targetLabel.Text = targetLabel.Text.Replace(StringTable.GetText960() + optionText + StringTable.GetText960(), StringTable.GetText960())
            ElseIf targetLabel.Text.Contains(StringTable.GetText960() + optionText) Then
                targetLabel.Text = targetLabel.Text.Replace(StringTable.GetText960() + optionText, StringTable.GetText960())
            End If
            ' Catches a leftover separator at the end. Unchecking C in "AsBsC" leaves "AsBs" after
            ' the fourth pattern; Mid then drops the last two characters.
            If targetLabel.Text.EndsWith(StringTable.GetText960()) Then
                targetLabel.Text = Mid(targetLabel.Text, 1, Len(targetLabel.Text) - 2)
            End If
        End If

        ' All three caption labels are re-evaluated on every call, whichever label was changed.
        ' Each caption is visible only while its list label has text.
        If lblFindOptions.Text.Length > 0 Then
            FindOptionsCaption.Visible = True
        Else
            FindOptionsCaption.Visible = False
        End If

        If FindFormatsLabel.Text.Length > 0 Then
            FindFormatsCaption.Visible = True
        Else
            FindFormatsCaption.Visible = False
        End If

        If lblReplaceOptions.Text.Length > 0 Then
            ReplaceOptionsCaption.Visible = True
        Else
            ReplaceOptionsCaption.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The check box's own Text is the option text added to or removed from lblFindOptions.
    ''' UpdateLabelOnCheckB does the same for another group of check boxes.
    ''' </summary>
    Private Sub UpdateLabelOnCheckA(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderCheck As CheckBox = DirectCast(sender, CheckBox)
        ToggleOptionLabel(senderCheck, senderCheck.Text, lblFindOptions)
    End Sub

    Private Sub UpdateLabelOnCheckB(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderCheck As CheckBox = DirectCast(sender, CheckBox)
        ToggleOptionLabel(senderCheck, senderCheck.Text, lblFindOptions)
    End Sub


End Class
