Imports System.IO
Imports App.Strings

Public Class WordListTests

    Private Shared Function TempFile(ByVal extension As String, Optional ByVal text As String = Nothing) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "frtest-" & Guid.NewGuid().ToString("N") & extension)
        ' A file is written only when text is given. The .frl target below starts absent, so its
        ' existence afterwards shows the save created it.
        If text IsNot Nothing Then IO.File.WriteAllText(file, text)
        Return file
    End Function

    Private Shared Sub Import(ByVal form As FindReplace.FindReplaceForm, ByVal file As String, ByVal textOnly As Boolean)
        Using answer As New ModalAnswer(DialogResult.OK)
            ' The pick is registered before the import opens OpenFileDialog, so the dialog is
            ' filled in and confirmed on the timer's next tick. The OK answer covers any message
            ' the import shows.
            answer.PickFile(form.OpenFileDialog, file)
            form.ImportRowsFromFile(New Label, textOnly)
        End Using
    End Sub

    <Fact>
    Public Sub SavedListImportsBackWithFormatsOrAsTextOnlyAndCanBeAppended()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   form.FindBoldCheck.Checked = True
                   form.FindUnderlineCheck.Checked = True
                   form.ChkOneMW.Checked = True
                   form.txtFColor.SelectedColor = Color.Red
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ' Checking EmptyCheckBox raises a message, which the OK answer dismisses.
                       ' With it on, the cat pair can be added with an empty replacement.
                       form.EmptyCheckBox.Checked = True
                   End Using
                   Ui.AddPair(form, "cat", "")
                   form.EmptyCheckBox.Checked = False
                   form.FindBoldCheck.Checked = False
                   form.FindUnderlineCheck.Checked = False
                   form.ChkOneMW.Checked = False
                   form.ReplaceItalicCheck.Checked = True
                   form.StrikeCheckBox.Checked = True
                   form.HalfAndFullCheck.Checked = True
                   form.BackColorButton.SelectedColor = Color.FromArgb(255, 18, 52, 86)
                   Ui.AddPair(form, "sun", "moon")
                   ' Each row is reduced to a text holding its words, both font styles, the find
                   ' cell's fore colour and three option columns. Saved and reloaded rows can then
                   ' be compared as plain strings.
                   Dim describe = Function(r As DataGridViewRow) String.Join(";", r.Cells(0).Value, r.Cells(1).Value, r.Cells(0).Style.Font.Style, r.Cells(1).Style.Font.Style,
                                               r.Cells(0).Style.ForeColor.ToArgb(), r.Cells(StringTable.GetString583()).Value, r.Cells(StringTable.GetString604()).Value, r.Cells(StringTable.GetString618()).Value)
                   Dim saved = form.FindReplaceGrid.Rows.Cast(Of DataGridViewRow).Select(describe).ToArray()

                   Dim file = TempFile(".frl")
                   Using answer As New ModalAnswer(DialogResult.OK)
                       answer.PickFile(form.SaveGridDialog, file)
                       ' The pick answers SaveGridDialog with the temp path, so BrowseForFile
                       ' writes the grid there.
                       form.BrowseForFile()
                   End Using
                   Assert.True(IO.File.Exists(file))
                   ' Dismissing the save dialog afterwards writes nothing, not even to that file.
                   Dim kept As String = TempFile(".frl")
                   IO.File.Move(file, kept)
                   Using answer As New ModalAnswer(DialogResult.Cancel)
                       ' No pick is registered this time, and the save dialog is not a message
                       ' box, so ModalAnswer closes it. A closed dialog must create no file.
                       form.BrowseForFile()
                   End Using
                   Assert.False(IO.File.Exists(file))
                   file = kept

                   form.FindReplaceGrid.Rows.Clear()
                   ' With append off, the import replaces the grid. Its rows must then describe
                   ' exactly as the saved ones did.
                   u.DialogProvider.ProgressForm.AppendCheckBox.Checked = False
                   Import(form, file, False)
                   Dim loaded = form.FindReplaceGrid.Rows.Cast(Of DataGridViewRow).Select(describe).ToArray()
                   Assert.Equal(saved, loaded)
                   ' The empty replacement of the cat pair survives the round trip as an empty
                   ' second field.
                   Assert.StartsWith("cat;;", loaded(0))
                   Assert.Equal(Color.FromArgb(255, 18, 52, 86).ToArgb(), form.FindReplaceGrid.Rows(1).Cells(1).Style.BackColor.ToArgb())

                   u.DialogProvider.ProgressForm.AppendCheckBox.Checked = True
                   ' With append on, the same two rows are added after the existing two, giving
                   ' four. Text only means the copies come back regular and black, without the
                   ' saved red or bold.
                   Import(form, file, True)
                   Assert.Equal(4, form.FindReplaceGrid.Rows.Count)
                   Dim plain = form.FindReplaceGrid.Rows(2).Cells(0)
                   Assert.Equal("cat", plain.Value)
                   Assert.Equal(FontStyle.Regular, plain.Style.Font.Style)
                   Assert.Equal(Color.Black.ToArgb(), plain.Style.ForeColor.ToArgb())
                   Assert.Equal("moon", form.FindReplaceGrid.Rows(3).Cells(1).Value)

                   ' A list that cannot be read keeps the rows already there.
                   Using held As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.None)
                       Import(form, file, True)
                   End Using
                   Assert.Equal(4, form.FindReplaceGrid.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub WordsFromATextFileFillTheChosenColumnAndASpreadsheetFillsBoth()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   Dim dialog = u.DialogProvider.ProgressForm
                   dialog.FromSpreadsheetCheck.Checked = False
                   dialog.ProcessSubFolders.Checked = True
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ' With FromSpreadsheetCheck off, both the comma and the line break split
                       ' words. The three words fill column 0 as separate rows.
                       answer.PickFile(form.OpenFileDialog, TempFile(".txt", "alpha,beta" & vbCrLf & "gamma" & vbCrLf))
                       form.ImportWordsFromFile(New Label)
                   End Using
                   Assert.Equal({"alpha", "beta", "gamma"}, form.FindReplaceGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())

                   form.FindReplaceGrid.Rows.Clear()
                   dialog = u.DialogProvider.ProgressForm
                   dialog.FromSpreadsheetCheck.Checked = True
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ' With FromSpreadsheetCheck on, each line gives one pair, split at either a
                       ' comma or a tab. The first word goes to the find column and the second to
                       ' the replace column.
                       answer.PickFile(form.OpenFileDialog, TempFile(".csv", "colour,color" & vbLf & "grey" & vbTab & "gray" & vbLf))
                       form.ImportWordsFromFile(New Label)
                       ' A spreadsheet import of this file raises no message or dialog other than
                       ' the picked file dialog.
                       Assert.Equal(0, answer.Count)
                   End Using
                   Assert.Equal({"colour>color", "grey>gray"}, form.FindReplaceGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ">" & r.Cells(1).Value).ToArray())
               End Sub)
    End Sub

End Class
