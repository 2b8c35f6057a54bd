' Lets the find/replace form build and edit a grid of find/replace pairs, and keeps its format
' check boxes, menu items and tabs in step. Each grid row holds a find text and a replace text,
' plus many columns of format flags and font settings keyed by StringTable names. ApplyRowStyle
' copies the find-side and replace-side controls into one row, and AddStyledRow uses it to append
' a new pair. When a cell event fires, PositionEditorOverCell moves CellEditorPanel over the
' current cell and calls LoadCellStyleIntoControls, which reads that row back into the panel's
' controls. That read runs only after _isRefreshing has been cleared. Tab index 1 is the find tab
' and index 2 the replace tab, and the handlers here switch between them.
Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the eight handlers down to ApplyPresetEightClick passes its sender and one find-side
    ''' format check box to CopyMenuItemChecked. The only difference between them is the check box,
    ''' so wiring a menu item to the wrong handler changes a different flag.
    ''' </summary>
    Private Sub ApplyPresetOneClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindSuperscriptCheck)
    End Sub
    Private Sub ApplyPresetTwoClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindSubscriptCheck)
    End Sub
    Private Sub ApplyPresetThreeClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindDoubleStrikeCheck)
    End Sub
    Private Sub ApplyPresetFourClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindShadowCheck)
    End Sub
    Private Sub ApplyPresetFiveClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindOutlineCheck)
    End Sub
    Private Sub ApplyPresetSixClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindEmbossCheck)
    End Sub
    Private Sub ApplyPresetSevenClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindEngraveCheck)
    End Sub
    Private Sub ApplyPresetEightClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, FindHiddenCheck)
    End Sub
    ''' <summary>
    ''' Mirrors the check box onto its menu item, so the menu shows the state that ApplyRowStyle
    ''' will store in the row.
    ''' </summary>
    Private Sub SwitchToFindTabAndCopyHighlight(sender As System.Object, e As System.EventArgs)
        TabOptions.SelectedIndex = 1
        FindHighlightMenu.Checked = FindInHighlightCheck.Checked
    End Sub
    ''' <summary>
    ''' Copies ten find-side check box states onto their menu items. The copy runs only from check
    ''' box to menu item, never back.
    ''' </summary>
    Private Sub CopyPresetChecksFromFirstGroup(sender As System.Object, e As System.EventArgs)
        FindAllCapsMenu.Checked = FindAllCheck.Checked
        FindSmallCapsMenu.Checked = FindSmallCapsCheck.Checked
        FindDoublestrikeMenu.Checked = FindDoubleStrikeCheck.Checked
        FindEmbossMenu.Checked = FindEmbossCheck.Checked
        FindEngraveMenu.Checked = FindEngraveCheck.Checked
        FindOutlineMenu.Checked = FindOutlineCheck.Checked
        FindShadowMenu.Checked = FindShadowCheck.Checked
        FindHiddenMenu.Checked = FindHiddenCheck.Checked
        FindSubscriptMenu.Checked = FindSubscriptCheck.Checked
        FindSuperscriptMenu.Checked = FindSuperscriptCheck.Checked

    End Sub
    ''' <summary>
    ''' These are the same replace-side controls that ApplyRowStyle later reads to build the replace
    ''' cell's font.
    ''' </summary>
    Private Sub PickReplaceFontClick(sender As System.Object, e As System.EventArgs)
        TabOptions.SelectedIndex = 2
        PickFontIntoControls(ReplaceFontNameBox, ReplaceFontSizeBox, ReplaceBoldCheck, ReplaceItalicCheck, UnderlineCheckBox, StrikeCheckBox)
    End Sub
    Private Sub PickForeColorClick(sender As System.Object, e As System.EventArgs)

        TabOptions.SelectedIndex = 2
        ' ColorPicker is one dialog shared with PickBackColorClick, which sets neither option.
        ' These settings therefore stay in force when that handler opens the dialog later.
        ColorPicker.SolidColorOnly = True
        ColorPicker.AnyColor = False
        ' On cancel the button keeps its previous color.
        If ColorPicker.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ReplaceForeColorButton.SelectedColor = ColorPicker.Color

    End Sub
    Private Sub PickBackColorClick(sender As System.Object, e As System.EventArgs)

        TabOptions.SelectedIndex = 2
        If ColorPicker.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' ApplyRowStyle treats an empty SelectedColor as no back color. Picking a color here makes
        ' the next row written store False in the GetString617 column.
        BackColorButton.SelectedColor = ColorPicker.Color

    End Sub

    ''' <summary>
    ''' These eleven handlers are the replace-side counterparts of the find presets. They feed the
    ''' check boxes that ApplyRowStyle copies into the replace-side flag columns, and
    ''' NormalTextCheck comes last.
    ''' </summary>
    Private Sub ApplyAltPresetOneClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, AllCheckBox)
    End Sub
    Private Sub ApplyAltPresetTwoClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, SmallCapsCheckBox)
    End Sub
    Private Sub ApplyAltPresetThreeClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, SuperCheckBox)
    End Sub
    Private Sub ApplyAltPresetFourClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, SubCheckBox)
    End Sub
    Private Sub ApplyAltPresetFiveClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, DoubleStrikeCheckBox)
    End Sub
    Private Sub ApplyAltPresetSixClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, ShadowCheckBox)
    End Sub
    Private Sub ApplyAltPresetSevenClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, OutlineCheckBox)
    End Sub
    Private Sub ApplyAltPresetEightClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, EmbossCheckBox)
    End Sub
    Private Sub ApplyAltPresetNineClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, EngraveCheckBox)
    End Sub
    Private Sub ApplyAltPresetTenClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, HiddenCheckBox)
    End Sub
    Private Sub ApplyAltPresetElevenClick(sender As System.Object, e As System.EventArgs)
        CopyMenuItemChecked(sender, NormalTextCheck)
    End Sub
    Private Sub SwitchToReplaceTab(sender As System.Object, e As System.EventArgs)
        TabOptions.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' Replace-side counterpart of CopyPresetChecksFromFirstGroup. NormalTextCheck has no menu item
    ''' mirrored here.
    ''' </summary>
    Private Sub CopyAltPresetChecks(sender As System.Object, e As System.EventArgs)
        ReplaceAllCapsMenu.Checked = AllCheckBox.Checked
        ReplaceSmallCapsMenu.Checked = SmallCapsCheckBox.Checked
        ReplaceDoublestrikeMenu.Checked = DoubleStrikeCheckBox.Checked
        ReplaceEmbossMenu.Checked = EmbossCheckBox.Checked
        ReplaceEngraveMenu.Checked = EngraveCheckBox.Checked
        ReplaceOutlineMenu.Checked = OutlineCheckBox.Checked
        ReplaceShadowMenu.Checked = ShadowCheckBox.Checked
        ReplaceHiddenMenu.Checked = HiddenCheckBox.Checked
        ReplaceSubscriptMenu.Checked = SubCheckBox.Checked
        ReplaceSuperscriptMenu.Checked = SuperCheckBox.Checked
    End Sub
    ''' <summary>
    ''' On tab 1 focus goes to the find text and on tab 2 to the replace text. Any other tab index
    ''' does nothing.
    ''' </summary>
    Private Sub HandleNextClick(sender As System.Object, e As System.EventArgs)
        If TabOptions.SelectedIndex = 1 Then 'Tìm
            FindWordTextBox.Focus()
        ElseIf TabOptions.SelectedIndex = 2 Then
            ' With EmptyCheckBox checked, the replace text is not asked for. The user sees the
            ' StringTable.GetText965 message and is sent to tab 0.
            If EmptyCheckBox.Checked Then
                MsgBox(StringTable.GetText965())
                TabOptions.SelectedIndex = 0
            Else
                ReplaceWordTextBox.Focus()
            End If

        End If
    End Sub


    ''' <summary>
    ''' Refresh invalidates the grid and Update paints it at once, so the moved panel and the grid
    ''' are redrawn before the next event is handled.
    ''' </summary>
    Private Sub HandleGridCellEvent(ByVal sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        PositionEditorOverCell()
        FindReplaceGrid.Refresh()
        FindReplaceGrid.Update()
    End Sub


    ''' <summary>
    ''' Hides CellEditorPanel when the grid is empty or the current cell is past column 1. Otherwise
    ''' it places the panel beside the current cell, enables the color or file button that suits
    ''' that column, loads the row's settings and shows the panel. It sets _isBusy and does not
    ''' clear it.
    ''' </summary>
    Public Sub PositionEditorOverCell()

        ' Any failing statement below is skipped. A variable whose initializer throws keeps 0, so
        ' with no current cell, Column and Row read as 0 and the column-0 branch runs.
        On Error Resume Next
        _isBusy = True
        Dim leftPos As Integer
        If FindReplaceGrid.Rows.Count = 0 Then
            CellEditorPanel.Visible = False
        Else
            ' The panel is hidden before it moves, so it is never seen at its old place while the
            ' new position is worked out.
            CellEditorPanel.Visible = False
            Dim widthOfCell As Integer = FindReplaceGrid.Columns(FindReplaceGrid.CurrentCell.ColumnIndex).Width
            Dim Column As Integer = FindReplaceGrid.CurrentCell.ColumnIndex
            Dim Row As Integer = FindReplaceGrid.CurrentCell.RowIndex


            Dim cellTop As Integer
            Dim heightOfCell As Integer
            ' Only the find column (0) and the replace column (1) get the editor. The flag columns
            ' leave it hidden.
            If Column > 1 Then
                CellEditorPanel.Visible = False
                Exit Sub
            ElseIf Column = 0 Then
                ' The panel starts at the right edge of column 0. For example, a column 150 wide
                ' puts it at Left 150.
                leftPos = widthOfCell
                BckColorRc.Enabled = False
                FileOptionsButton.Enabled = True
            ElseIf Column = 1 Then
                ' Measured past both columns, less 5. For example, widths 150 and 200 give Left
                ' 345.
                leftPos = FindReplaceGrid.Columns(0).Width + widthOfCell - 5
                BckColorRc.Enabled = True
                FileOptionsButton.Enabled = False
            End If

            cellTop = FindReplaceGrid.GetCellDisplayRectangle(Column, Row, False).Top
            heightOfCell = FindReplaceGrid.GetCellDisplayRectangle(Column, Row, False).Height

            CellEditorPanel.Left = leftPos
            ' Lower cells get the panel above them. For example, cellTop 130 with height 22 gives
            ' Top 130 - 54 - 22 = 54. A cell at 110 or above keeps Top equal to its own top.
            If cellTop > 110 Then
                CellEditorPanel.Top = cellTop - 54 - heightOfCell
            Else
                CellEditorPanel.Top = cellTop
            End If

            ' This must be cleared before the next call, because LoadCellStyleIntoControls returns
            ' at once while _isRefreshing is True.
            _isRefreshing = False

            LoadCellStyleIntoControls()
            CellEditorPanel.BringToFront()
            CellEditorPanel.Visible = True
        End If
    End Sub 'Chuẩn bị khung Dinh Dang


    ''' <summary>
    ''' Fills the editor's buttons, text box and menu items from the current cell and its row's flag
    ''' columns. Column 0 reads the find-side columns and column 1 the replace-side ones, into the
    ''' same shared menu items.
    ''' </summary>
    Public Sub LoadCellStyleIntoControls() ' dinh dang
        If _isRefreshing = True Then Exit Sub
        Try
            Dim currentCell As DataGridViewCell = FindReplaceGrid.CurrentCell
            ' This reads the cell's own Style, not InheritedStyle. A cell with no font set there
            ' throws, and the Catch below reports it.
            BoldButton.Checked = currentCell.Style.Font.Bold
            ItalicButton.Checked = currentCell.Style.Font.Italic
            ChkStrike.Checked = currentCell.Style.Font.Strikeout
            UnderlineButton.Checked = currentCell.Style.Font.Underline

            FontColorRc.KryptonColorButtonControl.SelectedColor = currentCell.Style.ForeColor
            BckColorRc.KryptonColorButtonControl.SelectedColor = currentCell.Style.BackColor

            CmbEditText.Text = currentCell.Value

            Dim Column As Integer = currentCell.ColumnIndex
            Dim currentRow As DataGridViewRow = FindReplaceGrid.Rows(currentCell.RowIndex)

            ' These three flags are stored once per row, so they are read the same way for either
            ' column.
            MatchDashItem.Checked = currentRow.Cells(StringTable.GetString603()).Value
            HalfAndFullItem.Checked = currentRow.Cells(StringTable.GetString604()).Value
            TextFormatItem.Checked = currentRow.Cells(StringTable.GetString605()).Value

            ' The items read only in this branch are SearchLevelItem, AutoWordFormatMenu,
            ' HighlightItem, MatchCaseItem, MatchWholeWordItem and WildcardItem. When column 1 is
            ' current they keep the values from the last column-0 load.
            If Column = 0 Then
                CellFontNameBox.Text = currentRow.Cells(StringTable.GetString592()).Value
                CellFontSizeBox.Text = currentRow.Cells(StringTable.GetString593()).Value
                SearchLevelItem.Checked = currentRow.Cells(StringTable.GetString606()).Value
                AutoWordFormatMenu.Checked = currentRow.Cells(StringTable.GetString607()).Value

                HighlightItem.Checked = currentRow.Cells(StringTable.GetString581()).Value
                MatchCaseItem.Checked = currentRow.Cells(StringTable.GetString582()).Value
                MatchWholeWordItem.Checked = currentRow.Cells(StringTable.GetString583()).Value
                WildcardItem.Checked = currentRow.Cells(StringTable.GetString584()).Value
                DoubleSpaceItem.Checked = currentRow.Cells(StringTable.GetString586()).Value

                HiddenMenuItem.Checked = currentRow.Cells(StringTable.GetString587()).Value
                SmallCapsItem.Checked = currentRow.Cells(StringTable.GetString588()).Value
                AllCapsItem.Checked = currentRow.Cells(StringTable.GetString589()).Value
                SubscriptItem.Checked = currentRow.Cells(StringTable.GetString590()).Value
                SuperscriptItem.Checked = currentRow.Cells(StringTable.GetString591()).Value
                ShadowMenuItem.Checked = currentRow.Cells(StringTable.GetString609()).Value
                OutlineMenuItem.Checked = currentRow.Cells(StringTable.GetString610()).Value
                EmbossMenuItem.Checked = currentRow.Cells(StringTable.GetString611()).Value
                EngraveMenuItem.Checked = currentRow.Cells(StringTable.GetString612()).Value

            ElseIf Column = 1 Then
                CellFontNameBox.Text = currentRow.Cells(StringTable.GetString601()).Value
                CellFontSizeBox.Text = currentRow.Cells(StringTable.GetString602()).Value

                NormalTextItem.Checked = currentRow.Cells(StringTable.GetString608()).Value

                DoubleSpaceItem.Checked = currentRow.Cells(StringTable.GetString595()).Value
                HiddenMenuItem.Checked = currentRow.Cells(StringTable.GetString600()).Value
                SmallCapsItem.Checked = currentRow.Cells(StringTable.GetString598()).Value
                AllCapsItem.Checked = currentRow.Cells(StringTable.GetString599()).Value
                SubscriptItem.Checked = currentRow.Cells(StringTable.GetString596()).Value
                SuperscriptItem.Checked = currentRow.Cells(StringTable.GetString597()).Value

                ShadowMenuItem.Checked = currentRow.Cells(StringTable.GetString613()).Value
                OutlineMenuItem.Checked = currentRow.Cells(StringTable.GetString614()).Value
                EmbossMenuItem.Checked = currentRow.Cells(StringTable.GetString615()).Value
                EngraveMenuItem.Checked = currentRow.Cells(StringTable.GetString616()).Value

            End If

        Catch ex As Exception
            ' Shows the full exception text. Controls set before the failing line keep their new
            ' values.
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Writes one row from the form: the two texts, a font and fore color for each of the find and
    ''' replace cells, the font name and size columns, and every format flag. When keepOnEmpty is
    ''' True, a text equal to StringTable.GetString31 leaves the existing cell value in place.
    ''' </summary>
    Private Sub ApplyRowStyle(ByVal row As Integer, findWord As String, replaceWord As String, ByVal keepOnEmpty As Boolean)
        Try

            Dim gridRow As DataGridViewRow = FindReplaceGrid.Rows(row)


            ' When keepOnEmpty is True, a text equal to StringTable.GetString31() leaves the existing
            ' cell value as it is. AddStyledRow passes False, so there both texts are always
            ' written.
            If Not (keepOnEmpty And findWord = StringTable.GetString31()) Then gridRow.Cells(StringTable.GetString578()).Value = findWord
            If Not (keepOnEmpty And replaceWord = StringTable.GetString31()) Then gridRow.Cells(StringTable.GetString579()).Value = replaceWord

            ' The defaults are the StringTable.GetString576 font at size 9. A box still showing
            ' its placeholder text (GetText859 or GetText861) keeps that default.
            Dim fontName As String = StringTable.GetString576()
            Dim size As Single = 9
            Dim Stylee As FontStyle = FontStyle.Regular

            If FindFontNameBox.Text <> StringTable.GetText859() Then
                fontName = FindFontNameBox.Text
            End If

            If (FindFontSizeBox.Text <> StringTable.GetText861() And IsNumeric(FindFontSizeBox.Text)) Then
                ' The text has already passed IsNumeric and is converted implicitly, so for
                ' example "12" gives 12.
                size = FindFontSizeBox.Text
            End If

            ' FontStyle values are separate bit flags and each is added at most once from Regular,
            ' so += works like Or. For example, Bold plus Underline gives 1 + 4 = 5.
            If (FindBoldCheck.Checked) Then
                Stylee = FontStyle.Bold
            End If
            If (FindItalicCheck.Checked) Then
                Stylee += FontStyle.Italic
            End If
            If (FindUnderlineCheck.Checked) Then
                Stylee += FontStyle.Underline
            End If
            If (FindStrikeCheck.Checked) Then
                Stylee += FontStyle.Strikeout
            End If


            gridRow.Cells(StringTable.GetString578()).Style.Font = New Font(fontName, size, Stylee)
            gridRow.Cells(StringTable.GetString578()).Style.ForeColor = TxtFColor.SelectedColor

            ' A name equal to the default, or a size of exactly 9, is stored as the placeholder
            ' text. An explicit 9 therefore reads back as unset.
            If fontName = StringTable.GetString576() Then
                gridRow.Cells(StringTable.GetString592()).Value = StringTable.GetText859()
            Else
                gridRow.Cells(StringTable.GetString592()).Value = fontName
            End If
            If size = 9 Then
                gridRow.Cells(StringTable.GetString593()).Value = StringTable.GetText861()
            Else
                gridRow.Cells(StringTable.GetString593()).Value = size
            End If

            ' fontName and size still hold the find-side values at this point. A replace box
            ' left at its placeholder therefore inherits the find font and size, not the default.
            If ReplaceFontNameBox.Text <> StringTable.GetText859() Then
                fontName = ReplaceFontNameBox.Text
            End If

            If (ReplaceFontSizeBox.Text <> StringTable.GetText861() And IsNumeric(ReplaceFontSizeBox.Text)) Then
                size = ReplaceFontSizeBox.Text
            End If

            ' The style is reset here, unlike the font name and size, so find-side bold or italic
            ' never carries over to the replace cell.
            Stylee = FontStyle.Regular
            If (ReplaceBoldCheck.Checked) Then
                Stylee = FontStyle.Bold
            End If
            If (ReplaceItalicCheck.Checked) Then
                Stylee += FontStyle.Italic
            End If
            If (UnderlineCheckBox.Checked) Then
                Stylee += FontStyle.Underline
            End If
            If (StrikeCheckBox.Checked) Then
                Stylee += FontStyle.Strikeout
            End If


            gridRow.Cells(StringTable.GetString579()).Style.Font = New Font(fontName, size, Stylee)
            gridRow.Cells(StringTable.GetString579()).Style.ForeColor = ReplaceForeColorButton.SelectedColor

            If fontName = StringTable.GetString576() Then
                gridRow.Cells(StringTable.GetString601()).Value = StringTable.GetText859()
            Else
                gridRow.Cells(StringTable.GetString601()).Value = fontName
            End If
            If size = 9 Then
                gridRow.Cells(StringTable.GetString602()).Value = StringTable.GetText861()
            Else
                gridRow.Cells(StringTable.GetString602()).Value = size
            End If


            ' Find-side flags come from the find check boxes. LoadCellStyleIntoControls reads them
            ' back for column 0.
            gridRow.Cells(StringTable.GetText966()).Value = FindInHighlightCheck.Checked
            gridRow.Cells(StringTable.GetString582()).Value = ChkOneMC.Checked
            gridRow.Cells(StringTable.GetString583()).Value = ChkOneMW.Checked
            gridRow.Cells(StringTable.GetString584()).Value = ChkWildCard.Checked
            gridRow.Cells(StringTable.GetString585()).Value = FindStrikeCheck.Checked
            gridRow.Cells(StringTable.GetString586()).Value = FindDoubleStrikeCheck.Checked
            gridRow.Cells(StringTable.GetString587()).Value = FindHiddenCheck.Checked
            gridRow.Cells(StringTable.GetString588()).Value = FindSmallCapsCheck.Checked
            gridRow.Cells(StringTable.GetString589()).Value = FindAllCheck.Checked
            gridRow.Cells(StringTable.GetString590()).Value = FindSubscriptCheck.Checked
            gridRow.Cells(StringTable.GetString591()).Value = FindSuperscriptCheck.Checked
            ' Or evaluates both sides. The flag is True when no replace color was picked or
            ' DefaultColorCheck is checked.
            If (ReplaceForeColorButton.SelectedColor.IsEmpty Or DefaultColorCheck.Checked) Then
                gridRow.Cells(StringTable.GetString594()).Value = True
            Else
                gridRow.Cells(StringTable.GetString594()).Value = False
            End If

            gridRow.Cells(StringTable.GetString603()).Value = MatchDashCheck.Checked
            gridRow.Cells(StringTable.GetString604()).Value = HalfAndFullCheck.Checked
            gridRow.Cells(StringTable.GetString605()).Value = TextFormatCheck.Checked
            gridRow.Cells(StringTable.GetString606()).Value = ChkSLE.Checked
            gridRow.Cells(StringTable.GetString607()).Value = FindAllWordsCheck.Checked

            gridRow.Cells(StringTable.GetString609()).Value = FindShadowCheck.Checked
            gridRow.Cells(StringTable.GetString610()).Value = FindOutlineCheck.Checked
            gridRow.Cells(StringTable.GetString611()).Value = FindEmbossCheck.Checked
            gridRow.Cells(StringTable.GetString612()).Value = FindEngraveCheck.Checked

            ' Replace-side flags come from the check boxes fed by the ApplyAltPreset handlers.
            ' LoadCellStyleIntoControls reads them for column 1.
            gridRow.Cells(StringTable.GetString608()).Value = NormalTextCheck.Checked
            gridRow.Cells(StringTable.GetString595()).Value = DoubleStrikeCheckBox.Checked
            gridRow.Cells(StringTable.GetString596()).Value = SubCheckBox.Checked
            gridRow.Cells(StringTable.GetString597()).Value = SuperCheckBox.Checked
            gridRow.Cells(StringTable.GetString598()).Value = SmallCapsCheckBox.Checked
            gridRow.Cells(StringTable.GetString599()).Value = AllCheckBox.Checked
            gridRow.Cells(StringTable.GetString600()).Value = HiddenCheckBox.Checked
            gridRow.Cells(StringTable.GetString613()).Value = ShadowCheckBox.Checked
            gridRow.Cells(StringTable.GetString614()).Value = OutlineCheckBox.Checked
            gridRow.Cells(StringTable.GetString615()).Value = EmbossCheckBox.Checked
            gridRow.Cells(StringTable.GetString616()).Value = EngraveCheckBox.Checked

            If BackColorButton.SelectedColor.IsEmpty Then
                gridRow.Cells(StringTable.GetString617()).Value = True
            Else
                gridRow.Cells(StringTable.GetString617()).Value = False
            End If
            ' BackColor is assigned even when the color is empty. The GetString617 flag above
            ' records that case.
            gridRow.Cells(StringTable.GetString579()).Style.BackColor = BackColorButton.SelectedColor
            gridRow.Cells(StringTable.GetString618()).Value = EmptyCheckBox.Checked
            ' This must run after both cell fonts are set, because it measures them.
            FitRowToFonts(gridRow)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Makes the row tall enough for the larger font of its find and replace cells, and never lower
    ''' than a new row. Mono's grid measures no row again when a cell's font changes, whatever
    ''' AutoSizeRowsMode says, and draws no text that does not fit.
    ''' </summary>
    Private Sub FitRowToFonts(ByVal gridRow As DataGridViewRow)
        ' Uses InheritedStyle, so a font that comes only from the column or the grid also counts.
        ' For example, template height 22 and font heights 15 and 27 give Max(22, 27 + 6) = 33.
        gridRow.Height = Math.Max(FindReplaceGrid.RowTemplate.Height, Math.Max(gridRow.Cells(0).InheritedStyle.Font.Height, gridRow.Cells(1).InheritedStyle.Font.Height) + 6)
    End Sub

    ''' <summary>
    ''' Appends one row built from the find and replace boxes and the current format controls. It
    ''' then clears both boxes, updates the row count label and returns focus to the find box.
    ''' </summary>
    Public Sub AddStyledRow()

        ' Trim is used only for this check. The untrimmed text is what gets stored.
        If FindWordTextBox.Text.Trim = StringTable.GetString31() Then
            MsgBox(StringTable.GetText967())
            FindWordTextBox.Focus()
            Exit Sub
        End If

        FindReplaceGrid.Rows.Add(1)

        ' Rows.Count - 1 is the row just added. Passing False writes both texts unconditionally.
        ApplyRowStyle(FindReplaceGrid.Rows.Count - 1, FindWordTextBox.Text, ReplaceWordTextBox.Text, False)

        FindWordTextBox.Text = StringTable.GetString31()
        ReplaceWordTextBox.Text = StringTable.GetString31()

        ' The count shown is every row in the grid, not only the rows added through this method.
        TotalWordsLabel.Text = StringTable.GetText766() & FindReplaceGrid.Rows.Count

        FindWordTextBox.Focus()
    End Sub

End Class
