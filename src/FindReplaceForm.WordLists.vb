' Copies formatting choices into find/replace grid rows, and saves and loads those rows as a
' UTF-16 text file. ApplySelectedCellStyles and ApplyCurrentCellText edit the grid from the form's
' controls. BrowseForFile picks the target path in _listFilePath and opens the progress form, and
' SaveGridToFile writes every row to that path as a fixed sequence of fields. ImportRowsFromFile
' reads such a file, sizes the grid and passes each line to ApplyRowValues, which reads the fields
' back by position. The save and import loops both stop early when AppState.CancelRequested is
' set, and both close the shared progress form when they end.
Imports System.Text
Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits Form

    ''' <summary>
    ''' Writes the font and option settings into each selected cell's row. There are two column
    ''' sets, and which one is written depends on whether FileOptionsButton is enabled.
    ''' </summary>
    Private Sub ApplySelectedCellStyles()
        ' Unchecks these three options whenever match case or whole word is on. The first column
        ' set therefore never stores them together with those two.
        If MatchCaseItem.Checked Or MatchWholeWordItem.Checked Then
            WildcardItem.Checked = False
            AutoWordFormatMenu.Checked = False
            SearchLevelItem.Checked = False
        End If

        ' These defaults are kept when the name and size boxes hold their placeholder text, or
        ' when the size is not numeric.
        Dim fontName As String = StringTable.GetString576()
        Dim fontSize As Single = 9
        Dim style As FontStyle = FontStyle.Regular

        ' Each selected cell rewrites its whole row, so selecting three cells of one row writes
        ' that row three times with the same values.
        For Each cell As DataGridViewCell In FindReplaceGrid.SelectedCells
            Dim row As DataGridViewRow = FindReplaceGrid.Rows(cell.RowIndex)
            ' The enabled state chooses the column set. When enabled, the style goes on the
            ' GetString578 cell and its option columns; otherwise it goes on the GetString579 cell
            ' and a different set of columns.
            If FileOptionsButton.Enabled = True Then
                If CellFontNameBox.Text <> StringTable.GetText859() Then fontName = CellFontNameBox.Text
                ' IsNumeric guards the implicit String-to-Single conversion: "12" gives 12, while
                ' "abc" keeps the previous size.
                If CellFontSizeBox.Text <> StringTable.GetText861() And IsNumeric(CellFontSizeBox.Text) Then fontSize = CellFontSizeBox.Text
                ' Bold sets the base value and the other flags are added to it. Each flag is added
                ' at most once, so + acts as a bitwise Or; for example, Bold plus Underline gives
                ' 1 + 4 = 5.
                If BoldButton.Checked = True Then style = FontStyle.Bold Else style = FontStyle.Regular
                If ItalicButton.Checked = True Then style += FontStyle.Italic
                If UnderlineButton.Checked = True Then style += FontStyle.Underline
                If ChkStrike.Checked = True Then style += FontStyle.Strikeout
                row.Cells(StringTable.GetString578()).Style.Font = New System.Drawing.Font(fontName, fontSize, style)
                row.Cells(StringTable.GetString578()).Style.ForeColor = FontColorRc.KryptonColorButtonControl.SelectedColor
                ' When the name or size equals the default, the placeholder text is stored in
                ' place of the value. A typed size of 9 is therefore stored as GetText861, not 9.
                If fontName = StringTable.GetString576() Then
                    row.Cells(StringTable.GetString592()).Value = StringTable.GetText859()
                Else
                    row.Cells(StringTable.GetString592()).Value = fontName
                End If
                If fontSize = 9 Then row.Cells(StringTable.GetString593()).Value = StringTable.GetText861() Else row.Cells(StringTable.GetString593()).Value = fontSize
                row.Cells(StringTable.GetText966()).Value = HighlightItem.Checked
                row.Cells(StringTable.GetString582()).Value = MatchCaseItem.Checked
                row.Cells(StringTable.GetString583()).Value = MatchWholeWordItem.Checked
                row.Cells(StringTable.GetString584()).Value = WildcardItem.Checked
                row.Cells(StringTable.GetString586()).Value = DoubleSpaceItem.Checked
                row.Cells(StringTable.GetString587()).Value = HiddenMenuItem.Checked
                row.Cells(StringTable.GetString588()).Value = SmallCapsItem.Checked
                row.Cells(StringTable.GetString589()).Value = AllCapsItem.Checked
                row.Cells(StringTable.GetString590()).Value = SubscriptItem.Checked
                row.Cells(StringTable.GetString591()).Value = SuperscriptItem.Checked
                row.Cells(StringTable.GetString603()).Value = MatchDashItem.Checked
                row.Cells(StringTable.GetString604()).Value = HalfAndFullItem.Checked
                row.Cells(StringTable.GetString605()).Value = TextFormatItem.Checked
                row.Cells(StringTable.GetString606()).Value = SearchLevelItem.Checked
                row.Cells(StringTable.GetString607()).Value = AutoWordFormatMenu.Checked
                row.Cells(StringTable.GetString609()).Value = ShadowMenuItem.Checked
                row.Cells(StringTable.GetString610()).Value = OutlineMenuItem.Checked
                row.Cells(StringTable.GetString611()).Value = EmbossMenuItem.Checked
                row.Cells(StringTable.GetString612()).Value = EngraveMenuItem.Checked
            Else
                If CellFontNameBox.Text <> StringTable.GetText859() Then fontName = CellFontNameBox.Text
                If CellFontSizeBox.Text <> StringTable.GetText861() And IsNumeric(CellFontSizeBox.Text) Then fontSize = CellFontSizeBox.Text
                If BoldButton.Checked = True Then style = FontStyle.Bold Else style = FontStyle.Regular
                If ItalicButton.Checked = True Then style += FontStyle.Italic
                If UnderlineButton.Checked = True Then style += FontStyle.Underline
                If ChkStrike.Checked = True Then style += FontStyle.Strikeout
                row.Cells(StringTable.GetString579()).Style.Font = New System.Drawing.Font(fontName, fontSize, style)
                row.Cells(StringTable.GetString579()).Style.ForeColor = FontColorRc.KryptonColorButtonControl.SelectedColor
                If fontName = StringTable.GetString576() Then
                    row.Cells(StringTable.GetString601()).Value = StringTable.GetText859()
                Else
                    row.Cells(StringTable.GetString601()).Value = fontName
                End If
                If fontSize = 9 Then row.Cells(StringTable.GetString602()).Value = StringTable.GetText861() Else row.Cells(StringTable.GetString602()).Value = fontSize
                row.Cells(StringTable.GetString608()).Value = NormalTextItem.Checked
                row.Cells(StringTable.GetString595()).Value = DoubleSpaceItem.Checked
                row.Cells(StringTable.GetString596()).Value = SubscriptItem.Checked
                row.Cells(StringTable.GetString597()).Value = SuperscriptItem.Checked
                row.Cells(StringTable.GetString598()).Value = SmallCapsItem.Checked
                row.Cells(StringTable.GetString599()).Value = AllCapsItem.Checked
                row.Cells(StringTable.GetString600()).Value = HiddenMenuItem.Checked
                row.Cells(StringTable.GetString613()).Value = ShadowMenuItem.Checked
                row.Cells(StringTable.GetString614()).Value = OutlineMenuItem.Checked
                row.Cells(StringTable.GetString615()).Value = EmbossMenuItem.Checked
                row.Cells(StringTable.GetString616()).Value = EngraveMenuItem.Checked
                If FontColorRc.KryptonColorButtonControl.SelectedColor.IsEmpty = True Then row.Cells(StringTable.GetString594()).Value = True Else row.Cells(StringTable.GetString594()).Value = False
                If BckColorRc.KryptonColorButtonControl.SelectedColor.IsEmpty = True Then row.Cells(StringTable.GetString617()).Value = True Else row.Cells(StringTable.GetString617()).Value = False
                ' An empty colour is stored as-is, so the cell style leaves the background unset
                ' and it is inherited.
                row.Cells(StringTable.GetString579()).Style.BackColor = BckColorRc.KryptonColorButtonControl.SelectedColor
            End If
            ' Runs once per selected cell, after that row's fonts have been replaced.
            FitRowToFonts(row)
        Next
    End Sub
    Public Sub PrepareView()
    End Sub
    ''' <summary>
    ''' Needs a current cell, because CurrentCell is dereferenced directly. If the new text differs
    ''' from GetString31, the row's GetString594 flag is set to False.
    ''' </summary>
    Public Sub ApplyCurrentCellText()
        Dim row As DataGridViewRow = FindReplaceGrid.Rows(FindReplaceGrid.CurrentCell.RowIndex)
        FindReplaceGrid.CurrentCell.Value = CmbEditText.Text
        If FindReplaceGrid.CurrentCell.Value <> StringTable.GetString31() Then row.Cells(StringTable.GetString594()).Value = False
    End Sub
    Public Sub BrowseForFile()
        ' The cancel flag is shared with the save loop, which checks it once per row. Resetting it
        ' here stops an earlier cancel from cutting the new save short.
        AppState.CancelRequested = False
        ' With no rows, a message is shown and the method returns before any dialog opens.
        If FindReplaceGrid.Rows.Count = 0 Then MsgBox(StringTable.GetText968()) : Exit Sub
        BufferRichTextBox.Text = StringTable.GetString31()
        SaveGridDialog.Filter = StringTable.GetText969()
        ' A dismissed dialog keeps the previous name, so only OK goes on to save.
        If SaveGridDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' SaveGridToFile writes to this path.
        _listFilePath = SaveGridDialog.FileName
        If _listFilePath <> StringTable.GetString31() Then
            InfoPanel.Visible = False
            ' The progress form is shown modally with this action set and the info panel hidden.
            AppState.DefinedAction = StringTable.GetString208()
            Dialogs.DialogProvider.ProgressForm.Update()
            Dialogs.DialogProvider.ProgressForm.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Writes each row as 56 fields. Fields 0 to 8 describe cell 0: text, bold, italic, underline,
    ''' strikeout, fore ARGB, back ARGB, font name and size. Fields 9 to 17 describe cell 1 in the
    ''' same order. Fields 18 to 55 hold cells 3 to 40, so cell 2 is not saved. ApplyRowValues reads
    ''' the fields back by these positions.
    ''' </summary>
    Public Sub SaveGridToFile()
        Try
            Dim builder As New StringBuilder
            Dim separator As String = StringTable.GetText970()

            For Each row As DataGridViewRow In FindReplaceGrid.Rows
                ' The status text and the counter are updated before the cancel check. A cancelled
                ' row is marked and counted but not written, and the rows written before it are
                ' still saved below.
                row.Cells(StringTable.GetString580()).Value = StringTable.GetText971()
                ' _processedRows is not reset in this method, so it keeps counting across calls.
                _processedRows += 1
                If AppState.CancelRequested Then
                    Exit For
                End If
                ' Concatenating with & turns an empty cell (Nothing) into an empty field, so the
                ' field count stays fixed.
                builder.Append(row.Cells(0).Value & separator)
                ' Booleans are written as "True" or "False". ApplyRowValues converts them back
                ' implicitly when testing them with If.
                builder.Append(row.Cells(0).Style.Font.Bold & separator)
                builder.Append(row.Cells(0).Style.Font.Italic & separator)
                builder.Append(row.Cells(0).Style.Font.Underline & separator)
                builder.Append(row.Cells(0).Style.Font.Strikeout & separator)
                ' ARGB is a signed Int32; opaque black, for example, is written as -16777216.
                ' ApplyRowValues passes it back to Color.FromArgb.
                builder.Append(row.Cells(0).Style.ForeColor.ToArgb.ToString & separator)
                builder.Append(row.Cells(0).Style.BackColor.ToArgb.ToString & separator)
                builder.Append(row.Cells(0).Style.Font.Name & separator)
                builder.Append(row.Cells(0).Style.Font.Size & separator)
                builder.Append(row.Cells(1).Value & separator)
                builder.Append(row.Cells(1).Style.Font.Bold & separator)
                builder.Append(row.Cells(1).Style.Font.Italic & separator)
                builder.Append(row.Cells(1).Style.Font.Underline & separator)
                builder.Append(row.Cells(1).Style.Font.Strikeout & separator)
                builder.Append(row.Cells(1).Style.ForeColor.ToArgb.ToString & separator)
                ' Unlike field 6, this is the colour name rather than ARGB, because ApplyRowValues
                ' rebuilds it with Color.FromName (or from the hexadecimal name of an unnamed
                ' colour) and compares it with GetText974.
                builder.Append(row.Cells(1).Style.BackColor.Name & separator)
                builder.Append(row.Cells(1).Style.Font.Name & separator)
                builder.Append(row.Cells(1).Style.Font.Size & separator)
                builder.Append(row.Cells(3).Value & separator)
                builder.Append(row.Cells(4).Value & separator)
                builder.Append(row.Cells(5).Value & separator)
                builder.Append(row.Cells(6).Value & separator)
                builder.Append(row.Cells(7).Value & separator)
                builder.Append(row.Cells(8).Value & separator)
                builder.Append(row.Cells(9).Value & separator)
                builder.Append(row.Cells(10).Value & separator)
                builder.Append(row.Cells(11).Value & separator)
                builder.Append(row.Cells(12).Value & separator)
                builder.Append(row.Cells(13).Value & separator)
                builder.Append(row.Cells(14).Value & separator)
                builder.Append(row.Cells(15).Value & separator)
                builder.Append(row.Cells(16).Value & separator)
                builder.Append(row.Cells(17).Value & separator)
                builder.Append(row.Cells(18).Value & separator)
                builder.Append(row.Cells(19).Value & separator)
                builder.Append(row.Cells(20).Value & separator)
                builder.Append(row.Cells(21).Value & separator)
                builder.Append(row.Cells(22).Value & separator)
                builder.Append(row.Cells(23).Value & separator)
                builder.Append(row.Cells(24).Value & separator)
                builder.Append(row.Cells(25).Value & separator)
                builder.Append(row.Cells(26).Value & separator)
                builder.Append(row.Cells(27).Value & separator)
                builder.Append(row.Cells(28).Value & separator)
                builder.Append(row.Cells(29).Value & separator)
                builder.Append(row.Cells(30).Value & separator)
                builder.Append(row.Cells(31).Value & separator)
                builder.Append(row.Cells(32).Value & separator)
                builder.Append(row.Cells(33).Value & separator)
                builder.Append(row.Cells(34).Value & separator)
                builder.Append(row.Cells(35).Value & separator)
                builder.Append(row.Cells(36).Value & separator)
                builder.Append(row.Cells(37).Value & separator)
                builder.Append(row.Cells(38).Value & separator)
                builder.Append(row.Cells(39).Value & separator)
                ' The last field ends with the row terminator instead of the separator.
                ' ImportRowsFromFile splits rows on that terminator.
                builder.Append(row.Cells(40).Value & StringTable.GetText972())
            Next

            ' The text is placed in the RichTextBox so that its SaveFile method can write it to
            ' disk.
            BufferRichTextBox.Text = builder.ToString
            BufferRichTextBox.Update()
            ' UnicodePlainText writes UTF-16 text, which the import reads back, so both must change
            ' together.
            BufferRichTextBox.SaveFile(_listFilePath, RichTextBoxStreamType.UnicodePlainText)
            Application.DoEvents()
        Catch ex As Exception
            ' On failure, the message goes into the current item's third subitem and _hasError is
            ' set. What was built so far is not saved.
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), ex.Message)
            _hasError = True
        Finally
            ' The progress form closes whether the save finishes, is cancelled or fails.
            Dialogs.DialogProvider.ProgressForm.Close()
        End Try
    End Sub
    Public Sub ImportRowsFromFile(ByVal progressLabel As Label, ByVal textOnly As Boolean)
        AppState.CancelRequested = False
        ' Starts at the rows already there, so a failure before the import sets it keeps them.
        Dim rowIndex As Integer = FindReplaceGrid.Rows.Count
        Try
            ' With CancelButton cleared, Esc no longer clicks a button on this form. Nothing in
            ' this method restores it.
            Me.CancelButton = Nothing

            OpenFileDialog.Filter = StringTable.GetText973()
            OpenFileDialog.Multiselect = False
            ' Clearing the name first means a dismissed dialog leaves no earlier name behind. The
            ' result of ShowDialog is ignored; the name and File.Exists checks decide whether to
            ' import.
            OpenFileDialog.FileName = Nothing
            OpenFileDialog.ShowDialog()
            StatusLabel.Text = StringTable.GetString224()
            If OpenFileDialog.FileName <> StringTable.GetString31() And IO.File.Exists(OpenFileDialog.FileName) Then
                Dialogs.DialogProvider.ProgressForm.Text = StringTable.GetText758()
                Dialogs.DialogProvider.ProgressForm.ProgressPanel.Location = New Point(2, 2)
                Dialogs.DialogProvider.ProgressForm.ProgressPanel.BringToFront()
                Dialogs.DialogProvider.ProgressForm.Width = ProgressForm.CompactWidth
                Dialogs.DialogProvider.ProgressForm.Height = ProgressForm.CompactHeight
                Dialogs.DialogProvider.ProgressForm.StartPosition = FormStartPosition.CenterParent
                Me.Update()
                Application.DoEvents()
                BufferRichTextBox.Text = StringTable.GetString31()
                BufferRichTextBox.Text = IO.File.ReadAllText(OpenFileDialog.FileName, Encoding.Unicode)

                Dim content As String = BufferRichTextBox.Text
                Dim separators() As String = {StringTable.GetText972()}
                ' Every saved row ends with the terminator, which leaves an empty piece after the
                ' last row. RemoveEmptyEntries drops that piece and any blank lines, so three
                ' saved rows give three lines.
                Dim lines() As String = content.Split(separators, StringSplitOptions.RemoveEmptyEntries)
                ' Appending keeps the existing rows and reserves space for the new ones. For
                ' example, 5 existing rows and 3 lines give RowCount 8, and the lines fill rows 5,
                ' 6 and 7. Otherwise the grid is cleared and filled from row 0.
                If Dialogs.DialogProvider.ProgressForm.AppendCheckBox.Checked = True Then
                    rowIndex = FindReplaceGrid.Rows.Count
                    FindReplaceGrid.RowCount = rowIndex + lines.Length
                Else
                    FindReplaceGrid.Rows.Clear()
                    FindReplaceGrid.RowCount = lines.Length
                    rowIndex = 0
                End If

                Dim line As String
                ' The total counts the rows already there when appending, as rowIndex does.
                Dim total As Object = FindReplaceGrid.RowCount

                Dialogs.DialogProvider.ProgressForm.ImportProgressBar.Maximum = FindReplaceGrid.RowCount
                For Each line In lines
                    ' On cancel, the grid is cut back to the rows filled so far, dropping the rows
                    ' reserved ahead. For example, 5 existing rows plus 2 imported lines leave 7
                    ' rows.
                    If AppState.CancelRequested = True Then FindReplaceGrid.RowCount = rowIndex : Exit For
                    ' rowIndex is incremented first, so it serves as a 1-based count for the
                    ' progress display, and the row filled is rowIndex - 1.
                    rowIndex += 1
                    progressLabel.Text = StringTable.GetText758() & rowIndex & StringTable.GetText768() & total
                    Dialogs.DialogProvider.ProgressForm.ImportProgressBar.Value = rowIndex
                    ' total is an Object, so this is late-bound Double division, rounded by
                    ' Math.Round. For example, 1 of 3 gives 33.33, which rounds to 33.
                    Dialogs.DialogProvider.ProgressForm.PercentLabel.Text = Math.Round(rowIndex * 100 / total) & StringTable.GetText770()
                    TotalWordsLabel.Text = StringTable.GetText766() & rowIndex
                    Application.DoEvents()
                    ApplyRowValues(Trim(line), rowIndex - 1, textOnly)
                Next
            End If
        Catch ex As Exception
            ' The grid keeps the rows counted by rowIndex, which includes the row being filled
            ' when the error came.
            FindReplaceGrid.RowCount = rowIndex
            MsgBox(ex.Message)
        End Try
        ' These lines run whether or not a file was chosen, so the word count always reflects the
        ' grid and the progress form is always closed.
        TotalWordsLabel.Text = StringTable.GetText766() & FindReplaceGrid.Rows.Count
        Dialogs.DialogProvider.ProgressForm.Close()
        StatusLabel.Text = StringTable.GetText773()
    End Sub
    ''' <summary>
    ''' Fills one grid row from a saved line. On Error Resume Next skips every failing statement, so
    ''' a short or malformed line leaves the row partly filled instead of stopping the import.
    ''' </summary>
    Private Sub ApplyRowValues(ByVal rowText As String, ByVal rowIndex As Integer, ByVal textOnly As Boolean)
        On Error Resume Next

        ' Splitting into Object values lets later fields convert implicitly to Boolean, Single or
        ' Integer; for example, "True" becomes True.
        Dim values() As Object = rowText.Split({"|"c}, StringSplitOptions.None)
        Dim cellIndex As Integer

        ' Text-only mode uses just the two texts, fields 0 and 9. It applies the default font,
        ' black on white, and sets the GetString617 and GetString603 flags.
        If textOnly = True Then
            Dim fontName As String = StringTable.GetString576()
            Dim fontSize As Single = 9
            Dim style As FontStyle = FontStyle.Regular

            With FindReplaceGrid.Rows(rowIndex)
                .Cells(StringTable.GetString578()).Value = values(0)
                .Cells(StringTable.GetString578()).Style.Font = New System.Drawing.Font(fontName, fontSize, style)
                .Cells(StringTable.GetString578()).Style.ForeColor = Color.Black
                .Cells(StringTable.GetString578()).Style.BackColor = Color.White
                .Cells(StringTable.GetString617()).Value = True
                .Cells(StringTable.GetString603()).Value = True
                .Cells(StringTable.GetString579()).Value = values(9)
                .Cells(StringTable.GetString579()).Style.Font = New System.Drawing.Font(fontName, fontSize, style)
                .Cells(StringTable.GetString579()).Style.ForeColor = Color.Black
                .Cells(StringTable.GetString579()).Style.BackColor = Color.White
            End With
        Else
            Dim fontName As String = values(7)
            Dim fontSize As Single = values(8)
            Dim style As FontStyle = FontStyle.Regular
            With FindReplaceGrid.Rows(rowIndex)
                ' The style starts as Regular and each saved flag is added, as in
                ' ApplySelectedCellStyles. For example, False, True, False, False gives Italic.
                If values(1) Then style = FontStyle.Bold
                If values(2) Then style += FontStyle.Italic
                If values(3) Then style += FontStyle.Underline
                If values(4) Then style += FontStyle.Strikeout
                .Cells(StringTable.GetString578()).Value = values(0)
                .Cells(StringTable.GetString578()).Style.Font = New System.Drawing.Font(fontName, fontSize, style)
                ' Rebuilds the saved signed ARGB value, so -16777216 becomes opaque black again.
                .Cells(StringTable.GetString578()).Style.ForeColor = Color.FromArgb(values(5))
                ' The first cell's background is always set to white on import.
                .Cells(StringTable.GetString578()).Style.BackColor = Color.White
                .Cells(StringTable.GetString617()).Value = True
                .Cells(StringTable.GetString592()).Value = fontName
                .Cells(StringTable.GetString593()).Value = fontSize

                fontName = values(16)
                fontSize = values(17)
                style = FontStyle.Regular
                If values(10) Then style = FontStyle.Bold
                If values(11) Then style += FontStyle.Italic
                If values(12) Then style += FontStyle.Underline
                If values(13) Then style += FontStyle.Strikeout

                .Cells(StringTable.GetString579()).Value = values(9)
                .Cells(StringTable.GetString579()).Style.Font = New System.Drawing.Font(fontName, fontSize, style)
                .Cells(StringTable.GetString579()).Style.ForeColor = Color.FromArgb(values(14))
                .Cells(StringTable.GetString601()).Value = fontName
                .Cells(StringTable.GetString602()).Value = fontSize

                ' Cell c takes field c + 15, so cell 3 gets field 18 and cell 40 gets field 55,
                ' matching the save order. Indexes beyond the saved fields raise errors, which On
                ' Error Resume Next skips.
                For cellIndex = 3 To .Cells.Count - 1
                    .Cells(cellIndex).Value = values(cellIndex + 15)
                Next

                ' If field 15 equals GetText974, the background is set to white and the
                ' GetString617 flag to True.
                If values(15) = StringTable.GetText974() Then
                    .Cells(StringTable.GetString579()).Style.BackColor = Color.White
                    .Cells(StringTable.GetString617()).Value = True
                Else
                    ' A colour with no name was saved as its ARGB in hexadecimal.
                    .Cells(StringTable.GetString579()).Style.BackColor = If(Color.FromName(values(15)).IsKnownColor, Color.FromName(values(15)), Color.FromArgb(Convert.ToInt32(values(15), 16)))
                End If
            End With
        End If
        ' Runs for both modes once the row's fonts are set.
        FitRowToFonts(FindReplaceGrid.Rows(rowIndex))
    End Sub
    ''' <summary>
    ''' Does nothing while _activeDocument is set. Otherwise it stops ProgressTimer before calling
    ''' Run, so later ticks do not call Run again. Any exception, including one from Run, is dropped
    ''' and leaves the timer stopped.
    ''' </summary>
    Private Sub RunTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If _activeDocument Is Nothing Then
                ProgressTimer.Stop()
                _automationObject.Run()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
