' Fills the form's file list and its find/replace grid from sources the user picks. Files come
' from a multi-select open dialog or a folder scan. Either way the candidate paths go into the
' shared _selectedFiles array, DefaultWorker is started, and the caller pumps messages until the
' worker is no longer busy, while GetFiles (which DefaultWorker_DoWork calls) filters those paths
' into rows. AppState.CancelOP is the shared stop flag: each operation clears it first, GetFiles
' sets it at the five-entry cap, and the loops check it between items. Other members remove
' selected rows, swap the special-character buttons and import word pairs from a spreadsheet or a
' text file.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic.CompilerServices
Imports GetAllFiles.CustomDirectory
Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits Form

    ''' <summary>
    ''' Lets the user pick several files, then shows the progress form modally so the adding happens
    ''' while it is open. A cancelled dialog leaves FileNames as an empty array, so nothing is shown
    ''' and the list is left untouched.
    ''' </summary>
    Private Sub AddFiles()
        AppState.CancelOP = False

        OpenFileDialog.Filter = StringTable.GetText740()
        OpenFileDialog.FileName = Nothing
        OpenFileDialog.Multiselect = True
        OpenFileDialog.ShowDialog()

        _selectedFiles = OpenFileDialog.FileNames
        If _selectedFiles.Length = 0 Then
        Else
            ' BeginUpdate stops the list from repainting while many rows may be appended; it is
            ' paired with the EndUpdate at the end of this branch.
            FilesList.BeginUpdate()
            If _selectedFiles.Length > 0 Then
                AppState.DefinedAction = StringTable.GetString207()
                u.DialogProvider.ProgressForm.Text = StringTable.GetString222()
                ' ShowDialog blocks until the progress form closes, and AddFilesWorker and AddFolderFiles
                ' close it when they finish. The label and status lines below therefore run only
                ' after the files have been added.
                u.DialogProvider.ProgressForm.ShowDialog()
                u.DialogProvider.ProgressForm.Update()
                u.DialogProvider.ProgressForm.CloseButton.Text = StringTable.GetText741()
                StatusLabel.Text = StringTable.GetString224()
                Application.DoEvents()
            End If

            ' Runs once the progress form has closed, so the count shown includes every file added
            ' in this batch.
            FilesLabel.Text = StringTable.GetText742() + CStr(FilesList.Items.Count)

            StatusLabel.Text = StringTable.GetString31()
            FilesList.EndUpdate()
        End If

    End Sub
    ''' <summary>
    ''' Starts the background worker for the paths already in _selectedFiles. It then keeps the UI
    ''' responsive by pumping messages until the worker finishes, rewriting label F with the running
    ''' list count on each pass. When the worker is done, it updates FilesLabel and closes the
    ''' progress form, which ends the ShowDialog call in AddFiles.
    ''' </summary>
    Sub AddFilesWorker(ByVal F As Label)
        If _selectedFiles.Length > 0 Then
            DefaultWorker.RunWorkerAsync()
            Do Until DefaultWorker.IsBusy = False
                F.Text = StringTable.GetText743() & CStr(FilesList.Items.Count) & StringTable.GetText744()
                Application.DoEvents()
            Loop
            FilesLabel.Text = StringTable.GetText745() & CStr(FilesList.Items.Count)
            FilesList.EndUpdate()
            u.DialogProvider.ProgressForm.Close()
        End If
    End Sub
    ''' <summary>
    ''' Moves the paths in _selectedFiles into FilesList, keeping only those that pass the
    ''' title-prefix and extension checks. While AppState.LicenseDisabled is False, the list is held
    ''' to five entries.
    ''' </summary>
    Public Sub GetFiles()
        On Error Resume Next

        AppState.CancelOP = False
        Dim Di As Integer
        Dim Li As Integer
        Dim ist As Integer = _selectedFiles.Length - 1
        ' This loop runs at most once. With the flag False and five or more entries already
        ' listed, it shows the message, sets CancelOP and returns before touching any path.
        Do While (AppState.LicenseDisabled = False)
            If FilesList.Items.Count >= 5 Then
                MsgBox(StringTable.GetText746())
                AppState.CancelOP = True
                Exit Sub
            Else
                Exit Do
            End If
        Loop
        Dim savetitle As String, saveExt As String
        Application.DoEvents()
        SetProgress(FilesList, StatusProgressBar, ist + 1, StringTable.GetText731())
        ' The cap is checked again for each file, so a batch that starts at three entries stops
        ' once the list reaches five. CancelOP then ends this loop and also stops the folder scan
        ' in AddFolderFiles.
        For Di = 0 To ist
            If AppState.LicenseDisabled = False Then
                If FilesList.Items.Count >= 5 Then
                    MsgBox(StringTable.GetText746())
                    AppState.CancelOP = True
                End If
            End If
            If AppState.CancelOP = True Then
                Exit For
            Else
                Application.DoEvents()
                Li = Di + 1
                Dim file As String = _selectedFiles(Di)
                Dim title As String = Path.GetFileName(file)
                ' Mid keeps only the first 110 characters of the path, so very long paths do not
                ' overflow the status text.
                SetStatus(FilesList, StatusLabel, StringTable.GetText747() & Mid(file, 1, 110))
                SetProgress(FilesList, StatusProgressBar, Li, StringTable.GetText729())
                ' A file whose first two title characters equal the GetText748 text is skipped
                ' entirely.
                savetitle = Mid(title, 1, 2)
                If savetitle <> StringTable.GetText748() Then
                    ' Only the first three characters of the extension are compared, lower-cased.
                    ' For example, "report.DOCX" gives ".DOCX" and then ".do", so extensions with
                    ' a common three-character start are treated alike.
                    saveExt = Mid(Path.GetExtension(file), 1, 3).ToLower
                    If saveExt = StringTable.GetText749() Or saveExt = StringTable.GetText750() Or saveExt = StringTable.GetText751() Then
                        AddFileRow(FilesList, AllFilesList, 0, title, file)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks for a folder and, if one was chosen, hands it to the progress form through
    ''' FolderTextBox and shows that form modally.
    ''' </summary>
    Private Sub AddFolder()
        On Error Resume Next
        AppState.CancelOP = False
        FolderBrowserDialog.Description = StringTable.GetString223()
        FolderBrowserDialog.SelectedPath = StringTable.GetString31()
        FolderBrowserDialog.ShowDialog()

        If FolderBrowserDialog.SelectedPath = StringTable.GetString31() Then
            MsgBox(StringTable.GetString218(), , Nothing)
        Else
            AppState.DefinedAction = StringTable.GetString206()

            ' The chosen path reaches the progress form through FolderTextBox, and ShowDialog below
            ' blocks until that form closes.
            u.DialogProvider.ProgressForm.FolderTextBox.Text = FolderBrowserDialog.SelectedPath
            u.DialogProvider.ProgressForm.Text = StringTable.GetText752()
            u.DialogProvider.ProgressForm.ShowDialog()
            u.DialogProvider.ProgressForm.Update()
            u.DialogProvider.ProgressForm.CloseButton.Text = StringTable.GetText741()
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' The folder path comes from the argument and the extension filter comes from
    ''' ProgressForm.Tag, with a default when the Tag is empty. includeSubfolders walks subfolders
    ''' breadth-first.
    ''' </summary>
    Sub AddFolderFiles(ByVal lb As Label, ByVal folderPath As String, ByVal includeSubfolders As Boolean)
        ' If the folder does not exist, the method shows a message and returns without closing the
        ' progress form or updating the labels.
        StatusLabel.Text = StringTable.GetString224()

        Application.DoEvents()
        AppState.CancelOP = False
        If Directory.Exists(folderPath) Then
            Dim ext As String = u.DialogProvider.ProgressForm.Tag
            If ext = StringTable.GetString31() Then ext = StringTable.GetString139()
            ' Fi is passed as is to each GetFiles call below.
            Dim Fi As Integer = 0
            If includeSubfolders = True Then
                ' This is a breadth-first queue. g indexes the next folder to scan and icount is
                ' the number queued so far. For example, a root with two subfolders starts at
                ' icount 1; scanning the root moves g to 1 and icount to 3, and the loop ends once
                ' g reaches 3.
                Dim directories As New List(Of String)
                Dim g As Integer = 0
                Dim icount As Integer = 0
                directories.Add(folderPath)
                icount = 1
                Do
                    Dim currentDir As String = directories(g)
                    Try
                        _selectedFiles = GetAllFiles.CustomDirectory.GetFiles(currentDir, ext.Replace(StringTable.GetString225(), StringTable.GetText753()), Fi)
                        If _selectedFiles.Length > 0 Then
                            ' Each folder's matches replace _selectedFiles and are added by the
                            ' worker before the next folder is read, so the array never holds two
                            ' folders at once.
                            DefaultWorker.RunWorkerAsync()
                            Do Until DefaultWorker.IsBusy = False
                                lb.Text = StringTable.GetText743() & CStr(FilesList.Items.Count) & StringTable.GetText744()
                                Application.DoEvents()
                            Loop
                            _selectedFiles = Nothing
                        End If
                    Finally
                        ' g advances in Finally, so the queue index moves even when the file
                        ' lookup throws.
                        g = g + 1
                    End Try
                    If AppState.CancelOP = True Then Exit Do
                    Try
                        ' _selectedFiles is reused here to hold subfolder paths, which are
                        ' appended to the queue. If listing a folder fails, the error is swallowed
                        ' and that folder's subfolders are simply not queued.
                        _selectedFiles = Directory.GetDirectories(currentDir)
                        If _selectedFiles.Length > 0 Then
                            icount = icount + _selectedFiles.Length
                            directories.AddRange(_selectedFiles)
                        End If
                        _selectedFiles = Nothing
                    Catch ex As Exception
                    End Try
                    If AppState.CancelOP = True Then Exit Do
                Loop Until g >= icount
            Else
                _selectedFiles = GetAllFiles.CustomDirectory.GetFiles(folderPath, ext.Replace(StringTable.GetString225(), StringTable.GetText753()), Fi)
                If _selectedFiles.Length > 0 Then
                    DefaultWorker.RunWorkerAsync()
                    Do Until DefaultWorker.IsBusy = False
                        lb.Text = StringTable.GetText743() & CStr(FilesList.Items.Count) & StringTable.GetText744()
                        Application.DoEvents()
                    Loop
                    _selectedFiles = Nothing
                End If
            End If
        Else
            MsgBox(StringTable.GetText754(), , Nothing)
            Exit Sub
        End If
        ' Runs after both the recursive and the single-folder scan, so the label reflects every
        ' folder processed before a cancel.
        FilesLabel.Text = StringTable.GetText745() & CStr(FilesList.Items.Count)
        u.DialogProvider.ProgressForm.Close()
        ' When the scan stopped through CancelOP while LicenseDisabled is False, for example at
        ' the five-entry cap in GetFiles, the mnuActivate menu item is clicked for the user.
        If AppState.CancelOP = True And AppState.LicenseDisabled = False Then
            mnuActivate.PerformClick()
        End If
        StatusLabel.Text = StringTable.GetString31()
    End Sub

    Private Sub FindReplaceForm_FormClosing(sender As Object, e As EventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Runs GetFiles as the worker's job; the callers above wait on IsBusy for it to end.
    ''' </summary>
    Private Sub DefaultWorker_DoWork(sender As Object, e As DoWorkEventArgs)
        GetFiles()
    End Sub
    ''' <summary>
    ''' Removes the highlighted rows one at a time, showing each row's text in LUpdate. It stops
    ''' early if CancelOP is set, then clears the flag so the next operation starts fresh, and
    ''' closes the progress form.
    ''' </summary>
    Sub RemoveSelectedFiles(ByVal LUpdate As Label)
        u.DialogProvider.ProgressForm.Update()
        Application.DoEvents()
        For Each item As ListViewItem In FilesList.SelectedItems
            If AppState.CancelOP Then Exit For
            LUpdate.Text = StringTable.GetText755() & item.Text
            item.Remove()
            Application.DoEvents()
        Next

        FilesLabel.Text = StringTable.GetText745() & CStr(FilesList.Items.Count)
        AppState.CancelOP = False
        u.DialogProvider.ProgressForm.Close()
    End Sub

    Private Sub Panel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        AcceptButton = btnAddSet
        btnSpecialR.Visible = False
        BtnSpecialF.Visible = True
        FindSpecialDropDown.Visible = True
        tlbReplaceSpecial.Visible = False
        tlbFindFormat.Visible = False
        tlbReplaceFormat.Visible = False
    End Sub

    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs)
        BtnSpecialF.Visible = False
        btnSpecialR.Visible = True
        AcceptButton = btnAddSet
        FindSpecialDropDown.Visible = False
        tlbReplaceSpecial.Visible = True
        tlbFindFormat.Visible = False
        tlbReplaceFormat.Visible = False
    End Sub

    Private Sub BtnSpecialF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CtxFindSpecial.Show(BtnSpecialF, 0, BtnSpecialF.Height + 1)
    End Sub

    Private Sub BtnSpecialR_Click(sender As Object, e As EventArgs)
        CtxReplaceSpecial.Show(btnSpecialR, 0, btnSpecialR.Height + 1)
    End Sub

    Private Sub FindFormatsCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabOptions.SelectedIndex = 1
    End Sub

    Private Sub ReplaceOptionsCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabOptions.SelectedIndex = 2
    End Sub

    Private Sub Label19_Click(sender As Object, e As EventArgs)
        ' With CancelButton cleared, pressing Esc no longer clicks any button on the form.
        CancelButton = Nothing
    End Sub

    ''' <summary>
    ''' Loads find/replace rows either from a spreadsheet through late-bound COM or from a text
    ''' file, depending on FromSpreadsheetCheck.
    ''' </summary>
    Sub ImportWordsFromFile(ByVal lb As Label)
        Try
            AppState.CancelOP = False
            If u.DialogProvider.ProgressForm.FromSpreadsheetCheck.Checked = True Then
                OpenFileDialog.Filter = StringTable.GetText756()
            Else
                OpenFileDialog.Filter = StringTable.GetText757()
            End If
            OpenFileDialog.Multiselect = False
            OpenFileDialog.FileName = Nothing
            OpenFileDialog.ShowDialog()
            StatusLabel.Text = StringTable.GetString224()
            Dim tempo As String = StringTable.GetString31()
            Dim Di As Integer
            tempo = OpenFileDialog.FileName
            ' Nothing is read unless a name was returned and that file exists; the status and
            ' progress-form lines at the end still run.
            If tempo <> StringTable.GetString31() And File.Exists(tempo) Then
                u.DialogProvider.ProgressForm.Text = StringTable.GetText758()
                ' Moves ProgressPanel to the corner and shrinks the form to CompactWidth by 153
                ' pixels, giving it the compact import layout.
                u.DialogProvider.ProgressForm.ProgressPanel.Location = New Point(2, 2)
                u.DialogProvider.ProgressForm.ProgressPanel.BringToFront()
                u.DialogProvider.ProgressForm.Width = ProgressForm.CompactWidth
                u.DialogProvider.ProgressForm.Height = 153
                u.DialogProvider.ProgressForm.StartPosition = FormStartPosition.CenterParent
                Update()
                Application.DoEvents()
                Dim REPLACER As StreamReader = New StreamReader(OpenFileDialog.FileName, Encoding.Default)

                If u.DialogProvider.ProgressForm.FromSpreadsheetCheck.Checked = True Then

                    Dim objExcel As Object = CreateObject(StringTable.GetText759(), StringTable.GetString31())
                    Dim objBook As Object = Nothing
                    ' The workbook is closed and the application quit and released however the
                    ' reading ends, so a failing open or sheet leaves no spreadsheet running.
                    Try
                        ' Opens the chosen file through the late-bound application object, with
                        ' the path passed under the named argument GetText762.
                        objBook = NewLateBinding.LateGet(CallByName(objExcel, StringTable.GetText760(), CallType.Get), Nothing, StringTable.GetText761(), New Object() {tempo}, New String() {StringTable.GetText762()}, Nothing, Nothing)
                        Dim objSheet As Object = CallByName(CallByName(objBook, StringTable.GetText763(), CallType.Get), StringTable.GetText764(), CallType.Get)

                        ' maxRows is the sheet's row count, read through two late-bound property
                        ' gets; it sets the progress maximum and the loop bound.
                        Dim maxRows As Object = CallByName(CallByName(objSheet, StringTable.GetText765(), CallType.Get), StringTable.GetText736(), CallType.Get)
                        u.DialogProvider.ProgressForm.ImportProgressBar.Maximum = maxRows
                        Dim iCount As Long
                        For iCount = 1 To CallByName(CallByName(objSheet, StringTable.GetText765(), CallType.Get), StringTable.GetText736(), CallType.Get)
                            If AppState.CancelOP = True Then
                                FindReplaceGrid.RowCount = Di
                                Exit For
                            Else
                                Di = Di + 1
                                TotalWordsLabel.Text = StringTable.GetText766() & CStr(Di)
                                Try
                                    ' Only rows whose first-column cell differs from the
                                    ' GetString31 text become grid rows, with columns 1 and 2 as
                                    ' the pair. An error reading one row is swallowed so the
                                    ' import goes on with the next row.
                                    If CallByName(CallByName(objSheet, StringTable.GetText767(), CallType.Get, iCount, 1), StringTable.GetText729(), CallType.Get) <> StringTable.GetString31() Then
                                        FindReplaceGrid.Rows.Add(1)
                                        ApplyRowStyle(FindReplaceGrid.Rows.Count - 1, CallByName(CallByName(objSheet, StringTable.GetText767(), CallType.Get, iCount, 1), StringTable.GetText729(), CallType.Get), CallByName(CallByName(objSheet, StringTable.GetText767(), CallType.Get, iCount, 2), StringTable.GetText729(), CallType.Get), False)
                                    End If
                                Catch ex As Exception

                                End Try
                                lb.Text = StringTable.GetText758() & CStr(Di) & StringTable.GetText768() & maxRows
                                u.DialogProvider.ProgressForm.ImportProgressBar.Value = Di
                                ' The percentage is Di * 100 / maxRows passed to a Math method by
                                ' late binding. For example, row 3 of 12 passes 25.
                                u.DialogProvider.ProgressForm.PercentLabel.Text = NewLateBinding.LateGet(Nothing, GetType(Math), StringTable.GetText769(), New Object() {Di * 100 / maxRows}, Nothing, Nothing, Nothing) & StringTable.GetText770()
                                Application.DoEvents()
                            End If
                        Next
                        objSheet = Nothing
                    Finally
                        If objBook IsNot Nothing Then CallByName(objBook, StringTable.GetText771(), CallType.Method, False)
                        objBook = Nothing
                        CallByName(objExcel, StringTable.GetText772(), CallType.Method)
                        Try
                            Marshal.ReleaseComObject(objExcel)
                        Catch ex As Exception
                        End Try
                        objExcel = Nothing
                        ' Collecting and waiting for finalizers after the release lets any
                        ' remaining runtime wrappers for the COM objects be finalized now rather
                        ' than later.
                        GC.Collect()
                        GC.WaitForPendingFinalizers()
                    End Try
                Else
                    Dim data As String = REPLACER.ReadToEnd
                    ' Commas and both line-break characters are separators, and empty pieces are
                    ' dropped. For example, "a,b" CR LF "c" yields "a", "b" and "c", and each
                    ' becomes its own row.
                    Dim datav As String() = data.Split(New Char() {","c, ControlChars.Cr, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim item As String
                    Dim maxrows As Object = datav.Length
                    u.DialogProvider.ProgressForm.ImportProgressBar.Maximum = maxrows
                    ' The grid is sized to the piece count up front so each row can be filled by
                    ' index; on cancel it is cut back to the Di rows already filled.
                    FindReplaceGrid.RowCount = datav.Length
                    For Each item In datav
                        If AppState.CancelOP = True Then
                            FindReplaceGrid.RowCount = Di
                            Exit For
                        Else
                            Di = Di + 1
                            TotalWordsLabel.Text = StringTable.GetText766() & CStr(Di)
                            ' ProcessSubFolders decides whether each piece goes to ApplyRowStyle
                            ' as the second or the third argument, with the GetString31 text in
                            ' the other.
                            If u.DialogProvider.ProgressForm.ProcessSubFolders.Checked = True Then
                                ApplyRowStyle(Di - 1, item, StringTable.GetString31(), True)
                            Else
                                ApplyRowStyle(Di - 1, StringTable.GetString31(), item, True)
                            End If
                            lb.Text = StringTable.GetText758() & CStr(Di) & StringTable.GetText768() & maxrows
                            u.DialogProvider.ProgressForm.ImportProgressBar.Value = Di
                            u.DialogProvider.ProgressForm.PercentLabel.Text = NewLateBinding.LateGet(Nothing, GetType(Math), StringTable.GetText769(), New Object() {Di * 100 / maxrows}, Nothing, Nothing, Nothing) & StringTable.GetText770()
                            Application.DoEvents()
                        End If
                    Next
                End If
                REPLACER.Close()
                REPLACER = Nothing
            End If
        Catch EX As Exception
            MsgBox(EX.Message, , Nothing)
        End Try
        ' These lines run whether the import finished, was cancelled or failed, so the word count
        ' always comes from the grid's actual rows and the progress form is always closed.
        StatusLabel.Text = StringTable.GetText773()
        TotalWordsLabel.Text = StringTable.GetText766() & CStr(FindReplaceGrid.Rows.Count)
        u.DialogProvider.ProgressForm.Close()
    End Sub

End Class
