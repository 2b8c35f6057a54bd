' Handles the form's option check boxes, menu items and file-list filters. The check-box handlers
' keep groups of options mutually exclusive, then pass each change to ToggleOptionLabel together
' with the label for that group. The filters read from AllFilesList, which is the full set. They
' write the matches into FilesList and first save the previous FilesList in BackupList, so an
' empty result can restore it. Menu handlers set AppState.DefinedAction and then open
' DialogProvider.ProcessingDialog modally. The three filter routines each close that dialog when
' they finish. Long loops call Application.DoEvents, so the UI keeps updating and
' AppState.CancelRequested can change while a run is in progress.
Imports System.IO
Imports App.Strings
Imports u

Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes source, second and third mutually exclusive, and ties ChkOneMC and ChkOneMW to them.
    ''' While any box of the three is checked, those two are unchecked and disabled. They are
    ''' re-enabled only when all three boxes are clear.
    ''' </summary>
    Public Sub UpdateCheckGroup(source As CheckBox, second As CheckBox, third As CheckBox)

        ' Checking source clears the other two and both ChkOne boxes. It returns early, so the
        ' re-enable step below cannot run while source is on.
        If source.Checked Then
            ChkOneMC.Checked = False
            ChkOneMW.Checked = False
            ChkOneMC.Enabled = False
            ChkOneMW.Enabled = False
            second.Checked = False
            third.Checked = False
            Return
        End If

        ' This point is reached only when source has just been unchecked. The two ChkOne boxes
        ' come back only if neither of the other two is still checked. For example, if ChkSLE is
        ' still on, they stay disabled.
        If second.Checked = False And third.Checked = False Then
            ChkOneMC.Enabled = True
            ChkOneMW.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each of these three handlers names a different pair out of ChkSLE, ChkWildCard and
    ''' FindAllWordsCheck. The three options therefore exclude one another, and their changes are
    ''' reported to lblFindOptions.
    ''' </summary>
    Private Sub OnFilterCheckChanged01(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UpdateCheckGroup(box, ChkSLE, FindAllWordsCheck)
        ToggleOptionLabel(box, box.Text, lblFindOptions)
    End Sub

    Private Sub OnFilterCheckChanged02(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UpdateCheckGroup(box, ChkWildCard, FindAllWordsCheck)
        ToggleOptionLabel(box, box.Text, lblFindOptions)
    End Sub

    Private Sub OnFilterCheckChanged03(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UpdateCheckGroup(box, ChkSLE, ChkWildCard)
        ToggleOptionLabel(box, box.Text, lblFindOptions)
    End Sub

    ''' <summary>
    ''' A plain find-format option with no partner to clear. It only reports the change to
    ''' FindFormatsLabel.
    ''' </summary>
    Private Sub OnFilterCheckChanged04(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged05(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged06(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    ''' <summary>
    ''' The exclusive handlers on the find side clear one partner each. The partners are
    ''' FindDoubleStrikeCheck, FindSuperscriptCheck, FindSubscriptCheck, FindStrikeCheck,
    ''' FindAllCheck and FindSmallCapsCheck. The partner is cleared before the label is updated.
    ''' </summary>
    Private Sub OnExclusiveFilterCheckChanged01(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, FindDoubleStrikeCheck)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged02(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, FindSuperscriptCheck)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged03(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, FindSubscriptCheck)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged04(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, FindStrikeCheck)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged07(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged08(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged05(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, FindAllCheck)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged06(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, FindSmallCapsCheck)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged09(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    ''' <summary>
    ''' Clears target only when source has just been checked. Unchecking source leaves target as it
    ''' is, so both boxes may end up clear but never both checked through this path.
    ''' </summary>
    Public Sub UncheckIfChecked(source As CheckBox, target As CheckBox)
        If source.Checked Then target.Checked = False
    End Sub

    Private Sub OnFilterCheckChanged10(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged11(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    Private Sub OnFilterCheckChanged12(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, FindFormatsLabel)
    End Sub

    ''' <summary>
    ''' Sets the tooltip of FindFormatsLabel to the label's current text, so hovering over it shows
    ''' that text.
    ''' </summary>
    Private Sub SetToolTipText(sender As Object, e As EventArgs)
        FormToolTip.SetToolTip(FindFormatsLabel, FindFormatsLabel.Text)
    End Sub

    ''' <summary>
    ''' The replace side mirrors the find side. These handlers clear DoubleStrikeCheckBox,
    ''' StrikeCheckBox, SuperCheckBox, SubCheckBox, AllCheckBox or SmallCapsCheckBox, and they
    ''' report to lblReplaceOptions instead of FindFormatsLabel.
    ''' </summary>
    Private Sub OnExclusiveFilterCheckChanged07(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, DoubleStrikeCheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged13(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged14(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged15(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged16(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged08(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, StrikeCheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged17(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged09(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, SuperCheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged10(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, SubCheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged18(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged11(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, AllCheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnExclusiveFilterCheckChanged12(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        UncheckIfChecked(box, SmallCapsCheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged19(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged20(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub OnFilterCheckChanged21(sender As Object, e As EventArgs)
        Dim box As CheckBox = CType(sender, CheckBox)
        ToggleOptionLabel(box, box.Text, lblReplaceOptions)
    End Sub

    Private Sub SaveListFromMenu(sender As Object, e As EventArgs)
        BrowseForFile()
    End Sub

    ''' <summary>
    ''' InfoPanel is hidden in both outcomes. LogPanel is shown only when there is a first result to
    ''' select.
    ''' </summary>
    Private Sub SelectFirstResult(sender As Object, e As EventArgs)
        InfoPanel.Visible = False

        If ResultsList.Items.Count <> 0 Then
            ResultsList.Items(0).Selected = True
            LogPanel.BringToFront()
            LogPanel.Visible = True
            Return
        End If

        ' With an empty ResultsList, a message is shown and no panel is brought forward.
        MsgBox(StringTable.GetText948())
    End Sub

    ''' <summary>
    ''' DefinedAction must be set before the modal ShowDialog call. Update runs only after the dialog
    ''' has closed.
    ''' </summary>
    Private Sub ShowDialogAndRefresh(sender As Object, e As EventArgs)
        InfoPanel.Visible = False
        AppState.DefinedAction = StringTable.GetString212()
        DialogProvider.ProcessingDialog.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so this call comes after the user is done
        ' with it.
        DialogProvider.ProcessingDialog.Update()
    End Sub

    Private Sub FilterByNameNotContaining(sender As Object, e As EventArgs)
        AppState.DefinedAction = StringTable.GetString204()
        ' Checking the option before ShowDialog makes the dialog open with it already selected.
        ' The containing variant below differs only in which button it checks; both set the same
        ' action.
        DialogProvider.ProcessingDialog.NotContainsButton.Checked = True
        DialogProvider.ProcessingDialog.ShowDialog()
    End Sub

    Private Sub FilterByNameContaining(sender As Object, e As EventArgs)
        AppState.DefinedAction = StringTable.GetString204()
        DialogProvider.ProcessingDialog.ContainsButton.Checked = True
        DialogProvider.ProcessingDialog.ShowDialog()
    End Sub

    Public Sub FilterItemsByExtension(extension As String, targetLabel As Label)
        ' With On Error Resume Next, a failing statement is skipped and the loop continues. This
        ' means EndUpdate and the dialog Close below still run after an error on a single item.
        On Error Resume Next
        FilesList.BeginUpdate()

        ' It walks a copy of the items, since a removal from the list walked makes the loop skip.
        For Each item As ListViewItem In FilesList.Items.Cast(Of ListViewItem).ToArray()
            ' Path.GetExtension keeps the dot and is case-sensitive here. For example, with
            ' extension ".txt", "a.txt" is kept, but "b.TXT" (".TXT") and "c" ("") are removed.
            If extension <> Path.GetExtension(item.Text) Then
                item.Remove()
            Else
                ' The label ends up showing the last item kept, prefixed with
                ' StringTable.GetText961.
                targetLabel.Text = StringTable.GetText961() + item.Text
            End If
            ' Called once per item, kept or removed. This lets the UI process events while the
            ' list is frozen by BeginUpdate.
            Application.DoEvents()
        Next

        FilesList.EndUpdate()
        ' Closes the dialog that started the filter. This assumes the dialog is the modal caller
        ' that is waiting on this run.
        DialogProvider.ProcessingDialog.Close()
    End Sub

    Private Sub FilterByExtensionClick(sender As Object, e As EventArgs)

        ' Both guards run before the dialog opens. Without loaded info, or with nothing in
        ' FilesList, no action is set and no dialog is shown.
        If AppState.InfoRead = False Then
            MsgBox(StringTable.GetText962())
            Exit Sub
        End If

        If FilesList.Items.Count = 0 Then
            MsgBox(StringTable.GetText951())
            Exit Sub
        End If

        ' Extension filtering and name filtering differ only in the action string they store
        ' before opening the same dialog.
        AppState.DefinedAction = StringTable.GetString210()
        DialogProvider.ProcessingDialog.ShowDialog()
    End Sub

    Private Sub FilterByNameClick(sender As Object, e As EventArgs)

        If AppState.InfoRead = False Then
            MsgBox(StringTable.GetText962())
            Exit Sub
        End If

        If FilesList.Items.Count = 0 Then
            MsgBox(StringTable.GetText951())
            Exit Sub
        End If

        AppState.DefinedAction = StringTable.GetString211()
        DialogProvider.ProcessingDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' A new item with the texts, colours and image of item. Under Mono a Clone() keeps the
    ''' sub-item positions of its source, so its full path would be drawn on the source's row.
    ''' </summary>
    Private Function CopyOfItem(item As ListViewItem) As ListViewItem
        ' The first sub-item supplies the new item's Text, and each later one becomes a column.
        ' Text, colours and font are copied per sub-item, along with ImageIndex. Tag and Checked
        ' are not set on the copy.
        Dim copy As New ListViewItem(item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(
            Function(s) New ListViewItem.ListViewSubItem(Nothing, s.Text, s.ForeColor, s.BackColor, s.Font)).ToArray(), item.ImageIndex)
        ' Copied so that per-sub-item colours show the same way as on the source item.
        copy.UseItemStyleForSubItems = item.UseItemStyleForSubItems
        Return copy
    End Function

    ''' <summary>
    ''' Appends a copy of every item in source to target, keeping source's order, and never clears
    ''' target. Callers clear target first whenever they want a replacement rather than an addition.
    ''' </summary>
    Private Sub CopyListViewItems(source As ListView, target As ListView)

        Dim original As ListViewItem
        Dim copy As ListViewItem

        For Each entry In source.Items

            original = CType(entry, ListViewItem)
            ' A copy, not the original, is added, since an item cannot sit in two ListViews at
            ' once.
            copy = CopyOfItem(original)

            For Each subEntry In original.SubItems
                ' Sub-items are matched to the copy by their index in the original. For example,
                ' the third column of the original replaces the copy's third column.
                Dim subItem As ListViewItem.ListViewSubItem = CType(subEntry, ListViewItem.ListViewSubItem)

                ' The copy already holds every sub-item, so each is replaced in its place, not added.
                copy.SubItems(original.SubItems.IndexOf(subItem)) = New ListViewItem.ListViewSubItem(copy, subItem.Text, subItem.ForeColor, subItem.BackColor, subItem.Font)
            Next

            ' Items are added one at a time, with no BeginUpdate, so a long list redraws as it
            ' grows.
            target.Items.Add(copy)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds FilesList from AllFilesList, keeping only the items whose extension appears in
    ''' extensions. The current FilesList is saved to BackupList first, so an empty result can be
    ''' undone here and RevertListItem can offer it afterwards.
    ''' </summary>
    Public Sub LoadMatchingFiles(targetLabel As Label, extensions As String)
        Dim extension As String

        Try
            ' Reset at the start so that a cancel from an earlier run does not stop this one
            ' immediately.
            AppState.CancelRequested = False
            StatusProgressBar.Visible = True
            ' Maximum is Count - 1 because Value is later set to item.Index, which runs from 0 to
            ' Count - 1. With 5 items, Maximum is 4 and the last Value is 4. An empty
            ' AllFilesList gives -1, which ProgressBar rejects, so the Catch shows the
            ' exception.
            StatusProgressBar.Maximum = AllFilesList.Items.Count - 1
            Application.DoEvents()

            ' The order matters. BackupList is emptied, FilesList is copied into it, and only then
            ' is FilesList cleared. Clearing FilesList first would leave nothing to restore.
            BackupList.Items.Clear()

            CopyListViewItems(FilesList, BackupList)

            FilesList.Items.Clear()

            ' The scan reads AllFilesList, not FilesList. Each filter therefore starts from the
            ' full set rather than narrowing the previous result.
            For Each entry In AllFilesList.Items

                Dim item As ListViewItem = CType(entry, ListViewItem)
                ' The test is a substring search of extensions for the extension with
                ' StringTable.GetString227 appended. A name without an extension contributes only
                ' that appended text.
                extension = Path.GetExtension(item.Text) + StringTable.GetString227()

                ' Items are added through CallByName with the method name from
                ' StringTable.GetText734, and a fresh copy is passed each time.
                If extensions.Contains(extension) Then
                    ' A copy is added because the original stays in AllFilesList, and a
                    ' ListViewItem can belong to only one ListView.
                    CallByName(FilesList.Items, StringTable.GetText734(), CallType.Method, CopyOfItem(item))
                    targetLabel.Text = StringTable.GetText961() + item.Text
                    StatusLabel.Text = item.Text
                End If

                ' Checked after each item. DoEvents lets a handler elsewhere set the flag, and the
                ' loop then stops with whatever matched so far.
                If AppState.CancelRequested Then Exit For

                StatusProgressBar.Value = item.Index
                Application.DoEvents()
            Next

            ' If nothing matched, the backed-up list is copied back, so the user never sees an
            ' empty FilesList as the result of a filter.
            If FilesList.Items.Count = 0 Then
                MsgBox(StringTable.GetText963())
                CopyListViewItems(BackupList, FilesList)
            End If

            ' Revert is enabled even after a restore, since BackupList now holds the list from
            ' before the filter.
            RevertListItem.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            ' Runs after success, cancel or exception. It closes the dialog, hides the progress
            ' bar and shows the final FilesList count.
            DialogProvider.ProcessingDialog.Close()
            StatusProgressBar.Visible = False
            FilesLabel.Text = StringTable.GetText742() + CStr(FilesList.Items.Count)
            StatusLabel.Text = StringTable.GetString31()
        End Try
    End Sub

    ''' <summary>
    ''' AllFilesList is the full set that every filter reads from. A full reload makes revert
    ''' meaningless, so it is turned off.
    ''' </summary>
    Private Sub LoadAllFiles(sender As Object, e As EventArgs)

        If AppState.InfoRead = False Then
            MsgBox(StringTable.GetText962())
            Exit Sub
        End If

        FilesList.Items.Clear()
        CopyListViewItems(AllFilesList, FilesList)
        RevertListItem.Enabled = False
        FilesLabel.Text = StringTable.GetText745() + CStr(FilesList.Items.Count)
    End Sub

    ''' <summary>
    ''' Rebuilds FilesList from AllFilesList using one of five tests on the name without its
    ''' extension. In digit mode, include with the StringTable.GetText964 term keeps all-numeric
    ''' names, include with any other term keeps names with a digit, and exclude keeps names with no
    ''' digit. Outside digit mode, the term is matched as a substring, either to keep or to drop the
    ''' name.
    ''' </summary>
    Public Sub ApplySearchFilter(targetLabel As Label, include As Boolean, digitMode As Boolean, term As String)
        Dim fileName As String

        Try
            AppState.CancelRequested = False
            StatusProgressBar.Visible = True
            StatusProgressBar.Maximum = AllFilesList.Items.Count - 1
            Application.DoEvents()

            BackupList.Items.Clear()

            CopyListViewItems(FilesList, BackupList)

            FilesList.Items.Clear()

            For Each entry In AllFilesList.Items

                Dim item As ListViewItem = CType(entry, ListViewItem)

                ' Only the base name is tested. For example, "Report2.txt" is tested as "Report2",
                ' so the digit in an extension like ".mp3" never counts.
                fileName = Path.GetFileNameWithoutExtension(item.Text)

                If digitMode Then
                    If include Then
                        ' The term is compared to the StringTable text only in this branch.
                        ' Outside digit mode, term is used as the substring.
                        If term = StringTable.GetText964() Then

                            ' IsNumeric tests the whole base name. For example, "12345" is kept,
                            ' while "v2" and "12a" are not.
                            If IsNumeric(fileName) Then
                                CallByName(FilesList.Items, StringTable.GetText734(), CallType.Method, CopyOfItem(item))
                                targetLabel.Text = StringTable.GetText961() + item.Text
                                StatusLabel.Text = item.Text
                            End If
                            If AppState.CancelRequested Then Exit For

                            StatusProgressBar.Value = item.Index
                            Application.DoEvents()
                        Else

                            ' Each character is tested as a one-character string. The first
                            ' numeric one adds the item once and leaves this inner loop, so "a1b2"
                            ' is added a single time.
                            For Each character As String In fileName

                                If IsNumeric(character) Then
                                    CallByName(FilesList.Items, StringTable.GetText734(), CallType.Method, CopyOfItem(item))
                                    targetLabel.Text = StringTable.GetText961() + item.Text
                                    StatusLabel.Text = item.Text
                                    If AppState.CancelRequested Then Exit For

                                    StatusProgressBar.Value = item.Index
                                    Application.DoEvents()
                                    Exit For
                                End If
                            Next
                            ' The check inside the character loop only leaves that loop; this one
                            ' leaves the item loop, for names with and without a digit.
                            If AppState.CancelRequested Then Exit For
                        End If

                    Else

                        ' This branch keeps names in which no character is numeric. For example,
                        ' "notes" is kept and "notes1" is dropped. Here the progress bar and
                        ' DoEvents run only for kept items.
                        Dim hasDigit As Boolean = False

                        For Each character As String In fileName

                            If IsNumeric(character) Then
                                hasDigit = True
                                Exit For
                            End If
                        Next

                        If hasDigit = False Then
                            CallByName(FilesList.Items, StringTable.GetText734(), CallType.Method, CopyOfItem(item))
                            targetLabel.Text = StringTable.GetText961() + item.Text
                            StatusLabel.Text = item.Text
                            If AppState.CancelRequested Then Exit For

                            StatusProgressBar.Value = item.Index
                            Application.DoEvents()
                        End If
                    End If
                Else

                    If include Then
                        ' String.Contains is ordinal and case-sensitive. With the term "log",
                        ' "Backlog" is kept but "LOG" is not. An empty term matches every name.
                        If fileName.Contains(term) Then
                            CallByName(FilesList.Items, StringTable.GetText734(), CallType.Method, CopyOfItem(item))
                            targetLabel.Text = StringTable.GetText961() + item.Text
                            StatusLabel.Text = item.Text
                        End If
                        If AppState.CancelRequested Then Exit For

                        StatusProgressBar.Value = item.Index
                        Application.DoEvents()
                    Else
                        ' With an empty term, every name contains it, so nothing is kept and the
                        ' backup is restored below.
                        If Not fileName.Contains(term) Then
                            CallByName(FilesList.Items, StringTable.GetText734(), CallType.Method, CopyOfItem(item))
                            targetLabel.Text = StringTable.GetText961() + item.Text
                            StatusLabel.Text = item.Text
                        End If
                        If AppState.CancelRequested Then Exit For

                        StatusProgressBar.Value = item.Index
                        Application.DoEvents()
                    End If
                End If
            Next

            ' As in LoadMatchingFiles, an empty result brings back the list from before the
            ' filter.
            If FilesList.Items.Count = 0 Then
                MsgBox(StringTable.GetText963())
                CopyListViewItems(BackupList, FilesList)
            End If
            RevertListItem.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            DialogProvider.ProcessingDialog.Close()

            StatusProgressBar.Visible = False
            FilesLabel.Text = StringTable.GetText742() + CStr(FilesList.Items.Count)
            StatusLabel.Text = StringTable.GetString31()
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as ShowDialogAndRefresh. The action is set before the modal dialog opens.
    ''' </summary>
    Private Sub OpenDialogAndRefresh(sender As Object, e As EventArgs)
        InfoPanel.Visible = False
        AppState.DefinedAction = StringTable.GetString212()
        DialogProvider.ProcessingDialog.ShowDialog()
        DialogProvider.ProcessingDialog.Update()
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs)

        Me.Close()
    End Sub

    Private Sub OpenHomePage2(sender As Object, e As EventArgs)
        ' Opens the address held in AppState.HomePageUrl through the system's handler for it.
        Process.Start(AppState.HomePageUrl)
    End Sub

    Private Sub ExitApplication(sender As Object, e As EventArgs)

        Me.Close()
    End Sub

    Public Sub ResizeColumns(sender As Object, e As EventArgs) Handles Me.Resize

        Try
            ' The widths follow the form width. For example, a 1000-pixel form gives 310 for the
            ' first column and 180 for the third. Any exception, such as when fewer than three
            ' columns exist, is discarded.
            FilesList.Columns.Item(0).Width = CInt(Width * 0.31)
            FilesList.Columns.Item(2).Width = CInt(Width * 0.18)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TriggerDefaultButton(sender As Object, e As EventArgs)

        btnAddSet.PerformClick()
    End Sub

    Private Sub PickFindFontClick(sender As Object, e As EventArgs)

        ' Switches to the second tab before the font dialog opens, so the controls it fills are
        ' the ones on view.
        TabOptions.SelectedIndex = 1
        PickFontIntoControls(FindFontNameBox, FindFontSizeBox, FindBoldCheck, FindItalicCheck, FindUnderlineCheck, FindStrikeCheck)
    End Sub

    Public Sub PickFontIntoControls(nameBox As ComboBox, sizeBox As ComboBox, boldCheck As CheckBox, italicCheck As CheckBox, underlineCheck As CheckBox, strikeCheck As CheckBox)

        If FontPicker.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        nameBox.Text = FontPicker.Font.Name
        ' Math.Round uses banker's rounding, so 10.5 becomes "10" and 11.5 becomes "12". The size
        ' box therefore holds a whole number.
        sizeBox.Text = CStr(Math.Round(FontPicker.Font.Size))
        boldCheck.Checked = FontPicker.Font.Bold
        italicCheck.Checked = FontPicker.Font.Italic
        underlineCheck.Checked = FontPicker.Font.Underline
        strikeCheck.Checked = FontPicker.Font.Strikeout

    End Sub

    Private Sub ChooseColor(sender As Object, e As EventArgs)

        ' The tab switch happens even if the colour dialog is cancelled. Only OK changes
        ' TxtFColor.
        TabOptions.SelectedIndex = 1
        If ColorPicker.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        TxtFColor.SelectedColor = ColorPicker.Color

    End Sub

    Private Sub SyncCheckState(sender As Object, e As EventArgs)

        ' Copies the menu item's state one way, from the menu to the check box.
        FindInHighlightCheck.Checked = FindHighlightMenu.Checked
    End Sub

    Private Sub SyncMenuItemOne(sender As Object, e As EventArgs)

        CopyMenuItemChecked(CType(sender, ToolStripMenuItem), FindAllCheck)
    End Sub

    Public Sub CopyMenuItemChecked(menuItem As ToolStripMenuItem, target As CheckBox)
        Try

            ' Setting Checked can raise the box's CheckedChanged handlers. Any exception from that
            ' is discarded, so the menu click itself never fails.
            target.Checked = menuItem.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SyncMenuItemTwo(sender As Object, e As EventArgs)

        CopyMenuItemChecked(CType(sender, ToolStripMenuItem), FindSmallCapsCheck)
    End Sub

End Class
