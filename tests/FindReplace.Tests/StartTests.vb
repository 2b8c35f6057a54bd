Imports App.Strings

Public Class StartTests

    <Fact>
    Public Sub StartPathCreatesMainWindowWhoseGridColumnsAreTheNamesTheCodeReads()
        Ui.Run(Sub()
                   Dim form As FindReplace.FindReplaceForm = Ui.NewMainForm()
                   form.Show()
                   Dim names As String() = {
                       StringTable.GetString578(), StringTable.GetString579(), StringTable.GetString580(), StringTable.GetString581(),
                       StringTable.GetString582(), StringTable.GetString583(), StringTable.GetString584(), StringTable.GetString585(),
                       StringTable.GetString586(), StringTable.GetString587(), StringTable.GetString588(), StringTable.GetString589(),
                       StringTable.GetString590(), StringTable.GetString591(), StringTable.GetString592(), StringTable.GetString593(),
                       StringTable.GetString594(), StringTable.GetString595(), StringTable.GetString596(), StringTable.GetString597(),
                       StringTable.GetString598(), StringTable.GetString599(), StringTable.GetString600(), StringTable.GetString601(),
                       StringTable.GetString602(), StringTable.GetString603(), StringTable.GetString604(), StringTable.GetString605(),
                       StringTable.GetString606(), StringTable.GetString607(), StringTable.GetString608(), StringTable.GetString609(),
                       StringTable.GetString610(), StringTable.GetString611(), StringTable.GetString612(), StringTable.GetString613(),
                       StringTable.GetString614(), StringTable.GetString615(), StringTable.GetString616(), StringTable.GetString617(),
                       StringTable.GetString618()}
                   Assert.True(form.Visible)
                   ' The grid must hold exactly these 41 names in this order, from
                   ' StringTable.GetString578() to StringTable.GetString618().
                   Assert.Equal(names, form.FindReplaceGrid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name).ToArray())
                   ' Column 3's name must also equal StringTable.GetText966(), so both lookups
                   ' have to give the same text.
                   Assert.Equal(StringTable.GetText966(), form.FindReplaceGrid.Columns(3).Name)
                   ' Only three of the 41 columns are visible; the rest hold a row's options and
                   ' formats out of sight.
                   Assert.Equal(3, form.FindReplaceGrid.Columns.Cast(Of DataGridViewColumn).Count(Function(c) c.Visible))
                   ' The file list has three columns. Other tests read the name from the first,
                   ' the path from SubItems(1) and the status from SubItems(2).
                   Assert.Equal(3, form.FilesList.Columns.Count)
               End Sub)
    End Sub

End Class
