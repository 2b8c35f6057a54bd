Imports System.IO
Imports App.Strings

Public Class RunTests

    Private Shared Sub AddPair(ByVal form As FindReplace.FindReplaceForm, ByVal find As String, ByVal replace As String, ByVal matchCase As Boolean, ByVal wholeWord As Boolean)
        ' Both boxes are set before every add, so each pair carries exactly the match case and
        ' whole word choice given here.
        form.ChkOneMC.Checked = matchCase
        form.ChkOneMW.Checked = wholeWord
        Ui.AddPair(form, find, replace)
    End Sub

    Private Shared Function Run(ByVal suffix As String, ByVal outputFolder As String, ParamArray files As String()) As FindReplace.FindReplaceForm
        Dim form = Ui.NewMainForm()
        form.Show()
        For Each file As String In files
            form.AddFileRow(form.FilesList, form.AllFilesList, 0, Path.GetFileName(file), file)
        Next
        ' Cat is matched with case, sat only as a whole word, and zebra with neither. The files
        ' below are built to show each rule.
        AddPair(form, "Cat", "Dog", True, False)
        AddPair(form, "sat", "stood", False, True)
        AddPair(form, "zebra", "horse", False, False)
        Dim options = u.DialogProvider.ProgressForm
        options.SuffixTextBox.Text = suffix
        options.NewFolderCheckBox.Checked = False
        ' Without an output folder, copies are saved next to their sources. With one, the
        ' save-to-folder option is turned on and the path is filled in.
        options.SaveToFolderOption.Checked = outputFolder IsNot Nothing
        options.OutputFolderBox.Text = outputFolder
        options.KeepResultsLogCheck.Checked = True
        Dim bar As New ProgressBar With {.Maximum = 100}
        ' The assertions follow straight after this call, so the tests rely on the output files
        ' existing once StartProcessing returns.
        form.StartProcessing(New Label, New Label, New ProgressBar, bar, New Label)
        Return form
    End Function

    <Fact>
    Public Sub RunWritesSuffixedCopiesWithTheReplacementsAndSetsEachRowsStatus()
        Ui.Run(Sub()
                   Dim folder = Path.Combine(Path.GetTempPath(), "frtest-" & Guid.NewGuid().ToString("N"))
                   Directory.CreateDirectory(folder)
                   Dim first = Path.Combine(folder, "one.txt")
                   Dim second = Path.Combine(folder, "two.txt")
                   File.WriteAllText(first, "Cat sat on the cat. Satin sat.")
                   File.WriteAllText(second, "No animals here.")
                   ' The suffix new gives one_new.txt and two_new.txt in the source folder.
                   Dim form = Run("new", Nothing, first, second)
                   ' Only Cat with a capital C becomes Dog, so the lower-case cat stays. Both
                   ' free-standing sats become stood, while Satin is left alone because sat must
                   ' be a whole word.
                   Assert.Equal("Dog stood on the cat. Satin stood.", File.ReadAllText(Path.Combine(folder, "one_new.txt")))
                   ' two.txt contains none of the find words, yet a suffixed copy is still
                   ' written, with its text unchanged.
                   Assert.Equal("No animals here.", File.ReadAllText(Path.Combine(folder, "two_new.txt")))
                   Assert.Equal("Cat sat on the cat. Satin sat.", File.ReadAllText(first))
                   Assert.True(form.OptionsButton.Enabled)
                   ' The grid's status cells hold the outcome for the last file; the results log keeps each file's.
                   Assert.Equal(StringTable.GetText906(), form.FindReplaceGrid.Rows(2).Cells(StringTable.GetString580()).Value)
                   ' The results list holds one item per file, two here.
                   Assert.Equal(2, form.ResultsList.Items.Count)
                   form.LogFileButton.PerformClick()
                   Assert.True(form.LogPanel.Visible)
                   Assert.Equal({StringTable.GetText911(), StringTable.GetText911(), StringTable.GetText906()},
                                form.StatusLogGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
                   ' The status subitem of the first file row must have changed from
                   ' StringTable.GetString31() after the run.
                   Assert.NotEqual(StringTable.GetString31(), form.FilesList.Items(0).SubItems(2).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OutputFolderOptionSavesThereAndATakenNameGetsACounter()
        Ui.Run(Sub()
                   Dim folder = Path.Combine(Path.GetTempPath(), "frtest-" & Guid.NewGuid().ToString("N"))
                   Dim output = Path.Combine(folder, "out")
                   Directory.CreateDirectory(output)
                   Dim source = Path.Combine(folder, "story.txt")
                   File.WriteAllText(source, "The zebra sat.")
                   ' A file already holding the wanted name story_v2.txt forces the counter: the
                   ' output must go to story_v2_1.txt.
                   File.WriteAllText(Path.Combine(output, "story_v2.txt"), "taken")
                   Dim form = Run("v2", output, source)
                   Assert.Equal("taken", File.ReadAllText(Path.Combine(output, "story_v2.txt")))
                   ' zebra becomes horse, and sat becomes stood as a whole word, so the copy reads
                   ' The horse stood.
                   Assert.Equal("The horse stood.", File.ReadAllText(Path.Combine(output, "story_v2_1.txt")))
                   ' With an output folder set, nothing is written next to the source file.
                   Assert.False(File.Exists(Path.Combine(folder, "story_v2.txt")))
                   Assert.True(form.OpenTargetButton.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartingWithAnEmptyFileListIsRefused()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ' Starting with no files shows one message and runs nothing, so no result
                       ' rows appear.
                       form.StartButton.PerformClick()
                       Assert.Equal(1, answer.Count)
                   End Using
                   Assert.Equal(0, form.ResultsList.Items.Count)
               End Sub)
    End Sub

End Class
