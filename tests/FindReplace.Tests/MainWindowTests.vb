Imports App.Strings

Public Class MainWindowTests

    <Fact>
    Public Sub AddingAPairWritesItsOptionsAndFormatsIntoTheRow()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   ' Each option box checked here should show up as True in its own named grid
                   ' column. ChkOneMC, for example, lands in GetString582(). The unchecked option
                   ' behind GetString583() must stay False.
                   form.ChkOneMC.Checked = True
                   form.HalfAndFullCheck.Checked = True
                   form.FindBoldCheck.Checked = True
                   form.FindUnderlineCheck.Checked = True
                   form.ReplaceItalicCheck.Checked = True
                   form.StrikeCheckBox.Checked = True
                   form.SubCheckBox.Checked = True
                   ' The size typed here becomes the find cell's font size, 14.
                   form.FindFontSizeBox.Text = "14"
                   Ui.AddPair(form, "cat", "dog")
                   Dim row = form.FindReplaceGrid.Rows(0)
                   Assert.Equal(1, form.FindReplaceGrid.Rows.Count)
                   Assert.Equal("cat", row.Cells(StringTable.GetString578()).Value)
                   Assert.Equal("dog", row.Cells(StringTable.GetString579()).Value)
                   ' GetString582() is the column ChkOneMC fills; the cell editor test later
                   ' writes the same column through MatchCaseItem.
                   Assert.True(CBool(row.Cells(StringTable.GetString582()).Value))
                   Assert.False(CBool(row.Cells(StringTable.GetString583()).Value))
                   Assert.True(CBool(row.Cells(StringTable.GetString603()).Value))
                   Assert.True(CBool(row.Cells(StringTable.GetString604()).Value))
                   Assert.True(CBool(row.Cells(StringTable.GetString596()).Value))
                   Dim findFont = row.Cells(StringTable.GetString578()).Style.Font
                   ' Bold and underline go to the find cell only. Italic, strikeout and the other
                   ' replace options go to the replace cell, as the next checks show.
                   Assert.True(findFont.Bold And findFont.Underline And Not findFont.Strikeout And Not findFont.Italic)
                   Assert.Equal(14, findFont.Size)
                   ' The row must grow at least to the font's line height, so the 14-point text is
                   ' not clipped.
                   Assert.True(row.Height >= findFont.Height)
                   Dim replaceFont = row.Cells(StringTable.GetString579()).Style.Font
                   Assert.True(replaceFont.Italic And replaceFont.Strikeout And Not replaceFont.Underline And Not replaceFont.Bold)
                   ' The word count label is refreshed on each add and now includes 1.
                   Assert.Contains("1", form.TotalWordsLabel.Text)
                   ' After a pair is added, the find box is emptied, ready for the next pair.
                   Assert.Equal("", form.FindWordTextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemovePairsTakesTheSelectedRowAndClearPairsEmptiesTheListAfterAsking()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   Ui.AddPair(form, "cat", "dog")
                   Ui.AddPair(form, "sun", "moon")
                   ' Setting CurrentCell on row 1 selects the sun/moon pair. That is the row
                   ' removeSelectedWordsButton should take, leaving only cat.
                   form.FindReplaceGrid.CurrentCell = form.FindReplaceGrid.Rows(1).Cells(1)
                   form.removeSelectedWordsButton.PerformClick()
                   Assert.Equal({"cat"}, form.FindReplaceGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
                   Using answer As New ModalAnswer(DialogResult.Yes)
                       ' Clearing asks exactly one question; the Yes answer lets it empty the
                       ' grid.
                       form.clearWordsButton.PerformClick()
                       Assert.Equal(1, answer.Count)
                   End Using
                   Assert.Equal(0, form.FindReplaceGrid.Rows.Count)
                   ' After clearing, the label holds StringTable.GetText766() followed by a count
                   ' of 0.
                   Assert.Equal(StringTable.GetText766() & "0", form.TotalWordsLabel.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyFindTextIsRefusedAndAddsNoRow()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ' A find text of spaces only counts as empty. It is refused with one
                       ' message, and no row is added.
                       Ui.AddPair(form, "   ", "dog")
                       Assert.Equal(1, answer.Count)
                   End Using
                   Assert.Equal(0, form.FindReplaceGrid.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub SummaryLabelGainsAndLosesAnOptionAndExclusivePartnersUncheck()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   form.ChkOneMC.Checked = True
                   form.ChkOneMW.Checked = True
                   ' Checked option texts are joined in the order match case, then whole word,
                   ' with StringTable.GetText960() between them.
                   Assert.Equal(form.ChkOneMC.Text & StringTable.GetText960() & form.ChkOneMW.Text, form.lblFindOptions.Text)
                   Assert.True(form.findOptionsCaption.Visible)
                   form.ChkOneMC.Checked = False
                   ' Unchecking one option drops only its text from the label. Unchecking the last
                   ' one empties the label and hides its caption.
                   Assert.Equal(form.ChkOneMW.Text, form.lblFindOptions.Text)
                   form.ChkOneMW.Checked = False
                   Assert.Equal("", form.lblFindOptions.Text)
                   Assert.False(form.findOptionsCaption.Visible)

                   ' Wildcards clear and lock match case; sounds-like then clears wildcards.
                   form.ChkOneMC.Checked = True
                   form.ChkWildCard.Checked = True
                   Assert.False(form.ChkOneMC.Checked)
                   ' Besides clearing match case, wildcards disable the box, so it cannot be
                   ' checked again while wildcards are on.
                   Assert.False(form.ChkOneMC.Enabled)
                   form.ChkSLE.Checked = True
                   Assert.False(form.ChkWildCard.Checked)

                   form.FindStrikeCheck.Checked = True
                   ' Checking double strike clears single strike, and checking SubCheckBox clears
                   ' SuperCheckBox. Each pair allows only one box at a time.
                   form.FindDoubleStrikeCheck.Checked = True
                   Assert.False(form.FindStrikeCheck.Checked)
                   form.SuperCheckBox.Checked = True
                   form.SubCheckBox.Checked = True
                   Assert.False(form.SuperCheckBox.Checked)
                   Assert.Equal(form.FindDoubleStrikeCheck.Text, form.findFormatsLabel.Text)
                   ' SubCheckBox shows up in the replace options label, not the find formats
                   ' label, so it belongs to the replace side.
                   Assert.Equal(form.SubCheckBox.Text, form.lblReplaceOptions.Text)

                   ' SyncCheckBoxes unchecks the partner and leaves the next pair's choice alone.
                   form.FindStrikeCheck.Checked = True
                   ' SyncCheckBoxes is called with the box just checked first and its partner
                   ' second.
                   form.SyncCheckBoxes(form.FindStrikeCheck, form.FindDoubleStrikeCheck)
                   Assert.False(form.FindDoubleStrikeCheck.Checked)
                   form.FindSubscriptCheck.Checked = True
                   form.SyncCheckBoxes(form.FindSubscriptCheck, form.FindSuperscriptCheck)
                   ' The second call must not undo the first pair's choice, so FindStrikeCheck
                   ' stays checked.
                   Assert.True(form.FindSubscriptCheck.Checked)
                   Assert.True(form.FindStrikeCheck.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub CellEditorRestylesTheSelectedRowOnlyAndWritesTheCellText()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   Ui.AddPair(form, "one", "1")
                   Ui.AddPair(form, "two", "2")
                   Dim grid = form.FindReplaceGrid
                   ' Column 0 of row 1 is the find cell of the two/2 pair.
                   grid.CurrentCell = grid.Rows(1).Cells(0)
                   ' As a click on that cell does.
                   GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, 1)})
                   Assert.True(form.CellEditorPanel.Visible)
                   Assert.Equal("two", form.CmbEditText.Text)
                   form.boldButton.Checked = True
                   form.MatchCaseItem.Checked = True
                   ' Apply styles the row behind the clicked cell only. Row 0 must keep a regular
                   ' font and a False match case cell.
                   form.BtnApply.PerformClick()
                   Assert.True(grid.Rows(1).Cells(0).Style.Font.Bold)
                   Assert.True(CBool(grid.Rows(1).Cells(StringTable.GetString582()).Value))
                   Assert.False(grid.Rows(0).Cells(0).Style.Font.Bold)
                   Assert.False(CBool(grid.Rows(0).Cells(StringTable.GetString582()).Value))
                   form.CmbEditText.Text = "three"
                   ' Update Text writes the box's text into the clicked cell only; row 0 keeps
                   ' one.
                   form.BtnUpdateText.PerformClick()
                   Assert.Equal("three", grid.Rows(1).Cells(0).Value)
                   Assert.Equal("one", grid.Rows(0).Cells(0).Value)
               End Sub)
    End Sub

End Class
