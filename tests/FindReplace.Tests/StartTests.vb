Imports App.Strings

Public Class StartTests

    <Fact>
    Public Sub StartPathCreatesMainWindowWithGridColumns()
        LicenseManager.LoadLicense()
        Dim form As FindReplace.FindReplaceForm = FindReplace.My.MyProject.Forms.FindReplaceForm
        Assert.NotNull(form.FindReplaceGrid)
        Assert.Equal(41, form.FindReplaceGrid.Columns.Count)
        Assert.Equal(StringTable.GetString578(), form.FindReplaceGrid.Columns(0).Name)
        Assert.Equal(StringTable.GetString618(), form.FindReplaceGrid.Columns(40).Name)
    End Sub

End Class
