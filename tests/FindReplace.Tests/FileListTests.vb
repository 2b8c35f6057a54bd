Imports System.IO
Imports App.Strings

Public Class FileListTests

    ''' <summary>
    ''' Every call makes a new folder under the temp path with a unique Guid-based name, so tests
    ''' never see each other's files. A name holding a slash, such as sub/e.rtf, first gets its
    ''' subfolder created. Each file holds a short text built from its own name.
    ''' </summary>
    Private Shared Function NewFolder(ParamArray names As String()) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "frtest-" & Guid.NewGuid().ToString("N"))
        For Each name As String In names
            Dim full As String = Path.Combine(folder, name)
            Directory.CreateDirectory(Path.GetDirectoryName(full))
            File.WriteAllText(full, "text of " & name)
        Next
        Return folder
    End Function

    ''' <summary>
    ''' The texts are sorted before they are returned, so the assertions compare the sets of listed
    ''' names and do not depend on the order in which the form adds rows.
    ''' </summary>
    Private Shared Function Listed(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray()
    End Function

    Private Shared Sub ListFolder(ByVal form As FindReplace.FindReplaceForm, ByVal folder As String, ByVal subfolders As Boolean)
        ' Every listing in these tests runs with *.* in the Tag of u.DialogProvider.ProgressForm,
        ' and with a fresh Label that the test never reads afterwards.
        u.DialogProvider.ProgressForm.Tag = "*.*"
        form.AddFolderFiles(New Label, folder, subfolders)
    End Sub

    <Fact>
    Public Sub ListingAFolderKeepsOnlyAcceptedFilesWithAndWithoutSubfolders()
        Ui.Run(Sub()
                   ' Of these six files, c.pdf, ~$d.docx and f.png are never expected in the list.
                   ' e.rtf is expected only when subfolders are searched.
                   Dim folder = NewFolder("a.docx", "b.txt", "c.pdf", "~$d.docx", "sub/e.rtf", "sub/f.png")
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   ListFolder(form, folder, False)
                   Assert.Equal({"a.docx", "b.txt"}, Listed(form.FilesList))
                   ' SubItems(1) of a row holds the full path of its file, built from the folder
                   ' and the file name.
                   Assert.Equal(Path.Combine(folder, "a.docx"), form.FilesList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "a.docx").SubItems(1).Text)
                   ' NewMainForm resets InfoRead to False, so a True value here can only come from
                   ' this listing.
                   Assert.True(FindReplace.AppState.InfoRead)
                   ' Both lists are emptied first, so the second listing is checked on its own
                   ' rather than on top of the first one's rows.
                   form.FilesList.Items.Clear()
                   form.AllFilesList.Items.Clear()
                   ListFolder(form, folder, True)
                   Assert.Equal({"a.docx", "b.txt", "e.rtf"}, Listed(form.FilesList))
                   ' AllFilesList must match FilesList after a fresh listing, since the filters
                   ' later rebuild FilesList from it.
                   Assert.Equal({"a.docx", "b.txt", "e.rtf"}, Listed(form.AllFilesList))
               End Sub)
    End Sub

    <Fact>
    Public Sub WhileUnlicensedTheSixthFileIsRefused()
        Ui.Run(Sub()
                   Dim folder = NewFolder("1.txt", "2.txt", "3.txt", "4.txt", "5.txt", "6.txt", "7.txt")
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   ' The OK answer dismisses the cap's message. ModalAnswer also closes any other
                   ' modal form, such as the activation dialog.
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ListFolder(form, folder, False)
                       ' The cap's message, then the activation dialog that AddFolderFiles opens after the stop.
                       Assert.True(answer.Count >= 2)
                   End Using
                   ' Seven files are offered, and the listing stops with five rows, so the sixth
                   ' and seventh are never added.
                   Assert.Equal(5, form.FilesList.Items.Count)
                   ' Hitting the cap only cuts the listing short; it leaves LicenseDisabled False.
                   Assert.False(FindReplace.AppState.LicenseDisabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemovingSelectedFilesAndEmptyingTheList()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   For Each name As String In {"a.txt", "b.txt", "c.txt"}
                       ' Rows go into both lists in the order a, b, c, with a made-up path in the
                       ' second column.
                       form.AddFileRow(form.FilesList, form.AllFilesList, 0, name, "/tmp/" & name)
                   Next
                   ' Row 1 is b.txt, so that is the only row the removal should take.
                   form.FilesList.Items(1).Selected = True
                   form.RemoveSelectedFiles(New Label)
                   Assert.Equal({"a.txt", "c.txt"}, Listed(form.FilesList))
                   ' Emptying the list first asks a question; the Yes answer lets it go ahead. The
                   ' test then expects both lists to be cleared, not only the visible one.
                   Using answer As New ModalAnswer(DialogResult.Yes)
                       form.EmptyListButton.PerformClick()
                   End Using
                   Assert.Equal(0, form.FilesList.Items.Count)
                   Assert.Equal(0, form.AllFilesList.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachFilterKeepsTheRightFilesAndAnEmptyResultRestoresTheList()
        Ui.Run(Sub()
                   Dim form = Ui.NewMainForm()
                   form.Show()
                   For Each name As String In {"report1.docx", "notes.txt", "2024.rtf"}
                       form.AddFileRow(form.FilesList, form.AllFilesList, 0, name, "/tmp/" & name)
                   Next
                   Dim label As New Label
                   ' The argument lists the .txt and .rtf extensions, each followed by
                   ' StringTable.GetString227(). Only report1.docx has neither extension, so it is
                   ' the only row dropped.
                   form.LoadMatchingFiles(label, ".txt" & StringTable.GetString227() & ".rtf" & StringTable.GetString227())
                   Assert.Equal({"2024.rtf", "notes.txt"}, Listed(form.FilesList))
                   Assert.Equal("/tmp/notes.txt", form.FilesList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "notes.txt").SubItems(1).Text)
                   For Each kept As ListViewItem In form.FilesList.Items
                       ' Each kept row's path subitem must sit at the same height as its name, so
                       ' the two cells stay on the same row after filtering.
                       Assert.Equal(kept.Bounds.Top, kept.SubItems(1).Bounds.Top)
                   Next
                   ' With the first flag True, the names containing rep are kept. With it False,
                   ' as on the next call, they are the ones removed.
                   form.ApplySearchFilter(label, True, False, "rep")
                   Assert.Equal({"report1.docx"}, Listed(form.FilesList))
                   ' report1.docx came back in the previous step although the .txt/.rtf filter had
                   ' dropped it. So each filter works from AllFilesList, not from what FilesList
                   ' shows.
                   form.ApplySearchFilter(label, False, False, "rep")
                   Assert.Equal({"2024.rtf", "notes.txt"}, Listed(form.FilesList))
                   ' With both flags True, the text "any" plays no part. The rows kept are the
                   ' names containing a digit: 2024.rtf and report1.docx.
                   form.ApplySearchFilter(label, True, True, "any")
                   Assert.Equal({"2024.rtf", "report1.docx"}, Listed(form.FilesList))
                   form.ApplySearchFilter(label, True, True, StringTable.GetText964())
                   Assert.Equal({"2024.rtf"}, Listed(form.FilesList))
                   Using answer As New ModalAnswer(DialogResult.OK)
                       ' A filter that matches nothing shows one message and leaves FilesList as
                       ' it was before the call, here just 2024.rtf.
                       form.ApplySearchFilter(label, True, False, "nothing-like-this")
                       Assert.Equal(1, answer.Count)
                   End Using
                   Assert.Equal({"2024.rtf"}, Listed(form.FilesList))
                   ' The restored row must keep every subitem its source row in AllFilesList has,
                   ' not just the name.
                   Assert.Equal(form.AllFilesList.Items(0).SubItems.Count, form.FilesList.Items(0).SubItems.Count)
                   ' revertListItem brings back all three rows from AllFilesList.
                   form.revertListItem.PerformClick()
                   Assert.Equal({"2024.rtf", "notes.txt", "report1.docx"}, Listed(form.FilesList))

                   form.FilterItemsByExtension(".rtf", label)
                   Assert.Equal({"2024.rtf"}, Listed(form.FilesList))
                   ' A cancel while the digit filter adds its first file ends the filter there.
                   Dim cancelling As New Label
                   ' The filter writes to its label as it goes, so the first text change raises
                   ' CancelRequested.
                   AddHandler cancelling.TextChanged, Sub() FindReplace.AppState.CancelRequested = True
                   form.ApplySearchFilter(cancelling, True, True, "any")
                   ' AllFilesList holds report1.docx before 2024.rtf, so the first digit name
                   ' found is report1.docx. That is the only row left once the cancel ends the
                   ' filter.
                   Assert.Equal({"report1.docx"}, Listed(form.FilesList))
               End Sub)
    End Sub

End Class
