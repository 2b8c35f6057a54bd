' Runs the batch part of the find-and-replace form. Click and check-change handlers send style
' edits to ApplySelectedCellStyles, mostly with _isRefreshing raised for the length of that call.
' Paired check boxes are kept from both being checked through SyncCheckBoxes and its _isDirty
' guard. RunBatchConversion goes through the FilesList items, puts each item's path and extension
' in shared fields, starts SecondWorker and pumps messages until the worker finishes, then marks
' the item using _hasError. After the loop it releases the automation object through
' ReleaseComObjectSafely and turns the start and options buttons back on.
Imports System.IO
Imports App.Strings
Imports u

Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

    ''' <summary>
    ''' Maps a color label to a numeric index returned as text, by comparing it with localized
    ''' strings from StringTable. Cases are tested top to bottom and the first match wins, so if two
    ''' table entries held the same text, only the earlier index would come back. A label matching
    ''' none of them falls to Case Else and yields "0".
    ''' </summary>
    Private Function HighlightIndexOfColor(ByVal colorName As String) As String
        Select Case colorName
            Case StringTable.GetText774()
                Return "1"
            Case StringTable.GetText775()
                Return "2"
            Case StringTable.GetText776()
                Return "4"
            Case StringTable.GetText777()
                Return "9"
            Case StringTable.GetText778()
                Return "13"
            Case StringTable.GetText779()
                Return "14"
            Case StringTable.GetText780()
                Return "16"
            Case StringTable.GetText781()
                Return "15"
            Case StringTable.GetText782()
                Return "11"
            Case StringTable.GetText783()
                Return "5"
            Case StringTable.GetText784()
                Return "6"
            Case StringTable.GetText785()
                Return "10"
            Case StringTable.GetText786()
                Return "3"
            Case StringTable.GetText787()
                Return "12"
            Case StringTable.GetText788()
                ' This one label yields "0", the same as an unknown label, while _noHighlight is
                ' set.
                If _noHighlight = True Then Return "0"
                Return "8"
            Case StringTable.GetText789()
                Return "7"
            Case Else
                Return "0"
        End Select
    End Function

    ''' <summary>
    ''' This handler and the next reapply the styles without raising _isRefreshing, unlike the bold,
    ''' italic and option handlers below.
    ''' </summary>
    Private Sub OnApplyStylesClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplySelectedCellStyles()
    End Sub

    Private Sub OnApplyFontStyleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplySelectedCellStyles()
    End Sub

    Private Sub OnUpdateTextClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplyCurrentCellText()
    End Sub

    Private Sub OnHideHintClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HintPanel.Visible = False
    End Sub

    ''' <summary>
    ''' _isRefreshing is True only while ApplySelectedCellStyles runs, and it is set back to False
    ''' right after the call.
    ''' </summary>
    Private Sub OnBoldClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnItalicClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnUnderlineClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnStrikeClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnColorClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

#Region "CheckAll Uncheck All"
    ''' <summary>
    ''' Checking strike in the find panel clears double strike. Unchecking it leaves double strike
    ''' as it is.
    ''' </summary>
    Private Sub OnFindStrikeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(FindStrikeCheck, FindDoubleStrikeCheck)
    End Sub

    Private Sub OnFormatOptionsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnFindSubscriptChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(FindSubscriptCheck, FindSuperscriptCheck)
    End Sub

    Private Sub OnFindSuperscriptChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(FindSuperscriptCheck, FindSubscriptCheck)
    End Sub

    ''' <summary>
    ''' Small caps and all caps form a pair. Checking either one clears the other, through this
    ''' handler and OnFindAllCapsChanged.
    ''' </summary>
    Private Sub OnFindSmallCapsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(FindSmallCapsCheck, FindAllCheck)
    End Sub

    Private Sub OnFindAllCapsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(FindAllCheck, FindSmallCapsCheck)
    End Sub

    Private Sub OnStrikeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(StrikeCheckBox, DoubleStrikeCheckBox)
    End Sub

    Private Sub OnDoubleStrikeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(DoubleStrikeCheckBox, StrikeCheckBox)
    End Sub

    Private Sub OnSubChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(SubCheckBox, SuperCheckBox)
    End Sub

    Private Sub OnSuperChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(SuperCheckBox, SubCheckBox)
    End Sub

    Private Sub OnSmallCapsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(SmallCapsCheckBox, AllCheckBox)
    End Sub

    Private Sub OnAllCapsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SyncCheckBoxes(AllCheckBox, SmallCapsCheckBox)
    End Sub

    ''' <summary>
    ''' Checking the first box unchecks its partner. The flag is set only while that happens, so
    ''' the partner's own handler, raised by the change, does nothing.
    ''' </summary>
    Public Sub SyncCheckBoxes(ByVal first As CheckBox, ByVal second As CheckBox)
        ' Trace: checking SubCheckBox calls SyncCheckBoxes(Sub, Super), which sets _isDirty and
        ' clears Super. That raises OnSuperChanged, and SyncCheckBoxes(Super, Sub) leaves here
        ' before it can touch Sub. _isDirty is then reset.
        If _isDirty = True Then
            Exit Sub
        End If
        ' Unchecking the first box has no effect on the partner, so both boxes may end up
        ' unchecked.
        If first.Checked = True Then
            _isDirty = True
            second.Checked = False
            _isDirty = False
        End If
    End Sub
#End Region

    Private Sub OnOptionOneClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnOptionTwoClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnOptionThreeClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnOptionFourClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    ''' <summary>
    ''' SuperscriptItem is cleared before the styles are reapplied. _isRefreshing is raised first,
    ''' so the CheckedChanged event that this assignment may raise runs with the flag set.
    ''' </summary>
    Private Sub OnExclusiveLeftChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        SuperscriptItem.Checked = False
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnExclusiveRightChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        SubscriptItem.Checked = False
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    ''' <summary>
    ''' AllCapsItem is cleared here, and OnMutualRightChanged clears SmallCapsItem, so each of these
    ''' two menu items turns off the other before the styles are reapplied.
    ''' </summary>
    Private Sub OnMutualLeftChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        AllCapsItem.Checked = False
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnMutualRightChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        SmallCapsItem.Checked = False
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnOptionFiveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    Private Sub OnOptionSixClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _isRefreshing = True
        ApplySelectedCellStyles()
        _isRefreshing = False
    End Sub

    ''' <summary>
    ''' Only a key whose KeyCode name equals the table string has an effect. ShowDialog blocks until
    ''' the progress form closes, so the Update, the new button caption and DoEvents all run after
    ''' that form has been dismissed.
    ''' </summary>
    Private Sub HandleRunKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode.ToString = StringTable.GetText790() Then
            AppState.DefinedAction = StringTable.GetString209()
            DialogProvider.ProgressForm.Text = StringTable.GetText791()
            DialogProvider.ProgressForm.ShowDialog()
            DialogProvider.ProgressForm.Update()
            DialogProvider.ProgressForm.CloseButton.Text = StringTable.GetText792()
            Application.DoEvents()
        End If
    End Sub

    Private Sub OpenSelectedLink(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Passes the path in the second column of the first selected item to Process.Start. If
            ' nothing is selected, SelectedIndices.Item(0) throws, and that failure is swallowed
            ' along with any other.
            Process.Start(FilesList.Items(FilesList.SelectedIndices.Item(0)).SubItems(1).Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Processes the FilesList items one at a time on SecondWorker. ProgressBar1 counts files,
    ''' ProgressBar2 shows _processedRows while the worker runs, Label4 shows the current item's
    ''' status, and Label9 shows the percentage. With On Error Resume Next, a run-time error goes on
    ''' to the next statement instead of ending the run.
    ''' </summary>
    Public Sub RunBatchConversion(ByVal Label3 As System.Windows.Forms.Label, ByVal Label4 As System.Windows.Forms.Label, ByVal ProgressBar1 As System.Windows.Forms.ProgressBar, ByVal ProgressBar2 As System.Windows.Forms.ProgressBar, ByVal Label9 As System.Windows.Forms.Label)
        On Error Resume Next

        ' ReDim takes upper bounds, so the array gets one more slot than the file count and the
        ' grid-row count in each dimension.
        ReDim _cellValues(FilesList.Items.Count, FindReplaceGrid.Rows.Count)
        FilesList.HideSelection = False
        AppState.CancelRequested = False
        If DialogProvider.ProgressForm.SaveToFolderOption.Checked = True Then
            Label9.Text = StringTable.GetText793()
            If Not Directory.Exists(DialogProvider.ProgressForm.OutputFolderBox.Text) Then
                Directory.CreateDirectory(DialogProvider.ProgressForm.OutputFolderBox.Text)
            End If
        End If
        _documentPassword = StringTable.GetString31()
        ' _fileTotal is 1-based and holds the number of the file in progress, so the progress
        ' shows before that file finishes. Example: with 4 items, the second file shows Truncate(2
        ' * 100 / 4) = 50 and sets ProgressBar1 to 2 of 4.
        _fileTotal = 1
        Dim lv As ListViewItem
        Dim itemCount As Object = FilesList.Items.Count
        _processedRows = 0
        ProgressBar1.Maximum = itemCount
        If DialogProvider.ProgressForm.UsePasswordCheck.Checked = True Then
            _documentPassword = StringTable.GetText794()
        End If
        For Each lv In FilesList.Items
            lv.UseItemStyleForSubItems = True
            lv.EnsureVisible()
            lv.BackColor = Color.RoyalBlue
            lv.ForeColor = Color.AliceBlue
            _currentFilePath = lv.SubItems(1).Text 'full path
            ' Mid(..., 1, 3) keeps the first three characters of the extension, dot included, so
            ' ".abcd" becomes ".ab" and ".ab" stays ".ab".
            _fileExtension = Mid(System.IO.Path.GetExtension(_currentFilePath), 1, 3).ToLower
            _currentItem = lv
            lv.SubItems(2).Text = StringTable.GetText795()
            StatusLabel.Text = StringTable.GetText796() & lv.Text
            _itemStartTime = Now
            Label9.Text = (Math.Truncate((_fileTotal * 100) / itemCount) & StringTable.GetText770())
            Label3.Text = StringTable.GetText797() & lv.Text
            ProgressBar1.Value = _fileTotal
            Application.DoEvents()
            ' The worker runs in the background while the loop below polls IsBusy. Calling
            ' DoEvents keeps the form repainting and lets a cancel click set
            ' AppState.CancelRequested.
            SecondWorker.RunWorkerAsync()

            'do until loop
            Do Until SecondWorker.IsBusy = False
                Label4.Text = lv.SubItems(2).Text
                ProgressBar2.Value = _processedRows
                Application.DoEvents()
            Loop
            _fileTotal = _fileTotal + 1
            ' _hasError is read only after the worker has finished. On failure, the item turns
            ' dark red and the flag is reset so the next file starts clean.
            If _hasError = False Then
                'end time
                _endTime = Now
                ' The text below uses the TimeSpan's Minutes and Seconds parts. A run of 1 h 2 min
                ' 5 s therefore shows 2 minutes and 5 seconds, with the hour dropped.
                _elapsed = _endTime.Subtract(_itemStartTime)
                'interval iteration
                _elapsedText = _elapsed.Minutes.ToString() + StringTable.GetText798() + _elapsed.Seconds.ToString() + StringTable.GetText799()
                'put in form
                lv.SubItems(2).Text = (StringTable.GetText800() + _elapsedText)
                lv.ForeColor = Color.RoyalBlue
            Else
                lv.ForeColor = Color.DarkRed
                _hasError = False
            End If
            ' An item whose status column matches the GetString31 text is given the GetText802
            ' text instead.
            If (lv.SubItems(2).Text <> StringTable.GetText801()) And (lv.SubItems(2).Text = StringTable.GetString31()) Then lv.SubItems(2).Text = StringTable.GetText802()

            lv.BackColor = Color.Transparent

            ' Cancel is checked only between files, so the file in progress finishes before the
            ' loop stops.
            If AppState.CancelRequested = True Then Exit For
            Application.DoEvents()
        Next
        StatusLabel.Text = StringTable.GetString31()

        ' The colon puts both statements under the single-line If, so both the button and the menu
        ' item are enabled only when output goes to a folder.
        If DialogProvider.ProgressForm.SaveToFolderOption.Checked = True Then OpenTargetButton.Enabled = True : mnuOpenTarget.Enabled = True
        ' The automation object is released once, after the last file, so its reference lasts
        ' across all the worker runs.
        ReleaseComObjectSafely()

        StartButton.Enabled = True
        OptionsButton.Enabled = True
        StatusLabel.Text = StringTable.GetString31()
    End Sub

#Region "Load Word"
    ''' <summary>
    ''' Closes and releases _automationObject if one is held, then sets the field to Nothing, so a
    ''' second call does nothing. GC.Collect followed by WaitForPendingFinalizers lets runtime
    ''' wrappers be finalized right away. Every exception is swallowed.
    ''' </summary>
    Public Sub ReleaseComObjectSafely()
        Try
            If Not (_automationObject Is Nothing) Then
                ' The document is closed without saving before its COM reference is released. A
                ' failing close still lets the release run.
                Try
                    _automationObject.Close(False)
                Catch ex As Exception
                End Try
                System.Runtime.InteropServices.Marshal.ReleaseComObject(_automationObject)
                _automationObject = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates an automation object from table strings and reads a member by name through
    ''' CallByName with a built argument. It returns True only when the result equals the expected
    ''' table string. CreateObject runs before On Error Resume Next, so a failure to create the
    ''' object reaches the caller, while a failing CallByName is skipped.
    ''' </summary>
    Public Function IsComObjectAvailable() As Boolean
        Dim isAvailable As Boolean = False
        Dim wAppAsObj As Object = CreateObject(StringTable.GetText803(), StringTable.GetString31())
        Dim GV As Object = StringTable.GetText804()
        On Error Resume Next
        Dim AC As Object = CallByName(wAppAsObj, StringTable.GetText805(), CallType.Get, GV & StringTable.GetText806())
        If AC = StringTable.GetText807() Then isAvailable = True
        Return isAvailable
    End Function
#End Region

End Class
