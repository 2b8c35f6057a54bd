Imports App.Strings

''' <summary>
''' The progress and options dialog. AppState.DefinedAction tells it which of the main form's jobs
''' to run.
''' </summary>
''' <remarks>
''' One instance serves every action, and the main form's methods move ProgressPanel to (2,2) and
''' shrink the dialog, so the normal layout is laid out again each time the dialog is shown
''' (SetVisibleCore), before the action is read. The job of an action that runs at once is posted
''' with BeginInvoke, so it runs inside ShowDialog's loop after the dialog is on screen. The Shown
''' event is not used: under Mono it is raised only once when the dialog closes itself from it.
''' </remarks>
Public Class ProgressForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FolderTextBox As New TextBox
    Friend WithEvents CloseButton As New Button
    Friend WithEvents FromSpreadsheetCheck As New CheckBox
    Friend WithEvents ProcessSubFolders As New CheckBox
    Friend WithEvents AppendCheckBox As New CheckBox
    Friend WithEvents WordsOnlyRadio As New RadioButton
    Friend WithEvents WithFormatsRadio As New RadioButton
    Friend WithEvents ProgressPanel As New Panel
    Friend WithEvents ImportProgressBar As New ProgressBar
    Friend WithEvents PercentLabel As New Label
    Friend WithEvents OutputFolderBox As New TextBox
    Friend WithEvents SaveToFolderOption As New CheckBox
    Friend WithEvents NewFolderCheckBox As New CheckBox
    Friend WithEvents SuffixTextBox As New TextBox
    Friend WithEvents SaveOriginalCheckBox As New CheckBox
    Friend WithEvents KeepResultsLogCheck As New CheckBox
    Friend WithEvents UsePasswordCheck As New CheckBox
    Friend WithEvents FinalizeOption As New CheckBox
    Friend WithEvents StatusLabel As New Label

    ' Add folder (GetString206).
    Friend WithEvents FolderPanel As New Panel
    Friend WithEvents FolderLabel As New Label
    Friend WithEvents PatternLabel As New Label
    Friend WithEvents PatternTextBox As New TextBox
    ' Import a saved list (ImportRowsFromFile).
    Friend WithEvents ImportPanel As New Panel
    ' Import words from a text or spreadsheet file (ImportWordsFromFile).
    Friend WithEvents WordsPanel As New Panel
    ' The run's options (GetString205, GetString209).
    Friend WithEvents OptionsPanel As New Panel
    Friend WithEvents OutputFolderLabel As New Label
    Friend WithEvents BrowseButton As New Button
    Friend WithEvents SuffixLabel As New Label
    Friend WithEvents OptionsOkButton As New Button
    Friend WithEvents OutputFolderBrowser As New FolderBrowserDialog
    ' ProgressPanel: the run's labels and bars, and the Start button beside CloseButton.
    Friend WithEvents RunCaptionLabel As New Label
    Friend WithEvents RunInfoLabel As New Label
    Friend WithEvents RunStepLabel As New Label
    Friend WithEvents RunFileProgressBar As New ProgressBar
    Friend WithEvents RunRowProgressBar As New ProgressBar
    Friend WithEvents StartActionButton As New Button


    ''' <summary>What AppState.DefinedAction asks of the dialog.</summary>
    Friend Enum DialogAction
        None
        AddFiles
        AddFolder
        SaveList
        ImportList
        ImportWords
        RemoveFiles
        Options
        StartRun
    End Enum

    Private Const PanelWidth As Integer = 356
    Friend Const CompactWidth As Integer = 380
    Friend Const CompactHeight As Integer = 152

    Private _action As DialogAction = DialogAction.None
    Private _running As Boolean = False
    ' The folder scan's own "Include subfolders" choice; ProcessSubFolders means something else
    ' for the word import, whose opener sets it.
    Private _includeSubfolders As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Layout"

    Private Sub InitializeComponent()
        Me.SuspendLayout()

        ' --- Add folder ---
        FolderLabel.Text = "Folder:"
        FolderLabel.AutoSize = True
        FolderLabel.Location = New Point(4, 6)
        FolderTextBox.ReadOnly = True
        FolderTextBox.Location = New Point(4, 24)
        FolderTextBox.Size = New Size(348, 20)
        PatternLabel.Text = "File pattern (empty: the usual documents):"
        PatternLabel.AutoSize = True
        PatternLabel.Location = New Point(4, 52)
        PatternTextBox.Location = New Point(4, 70)
        PatternTextBox.Size = New Size(348, 20)
        ProcessSubFolders.AutoSize = True
        ProcessSubFolders.Location = New Point(4, 98)
        FolderPanel.Size = New Size(PanelWidth, 124)
        FolderPanel.Controls.AddRange(New Control() {FolderLabel, FolderTextBox, PatternLabel, PatternTextBox})

        ' --- Import a saved list ---
        WordsOnlyRadio.Text = "Words only"
        WordsOnlyRadio.AutoSize = True
        WordsOnlyRadio.Location = New Point(4, 6)
        WordsOnlyRadio.Checked = True
        WithFormatsRadio.Text = "Words with formats"
        WithFormatsRadio.AutoSize = True
        WithFormatsRadio.Location = New Point(4, 30)
        AppendCheckBox.Text = "Add to the current list"
        AppendCheckBox.AutoSize = True
        AppendCheckBox.Location = New Point(4, 60)
        ImportPanel.Size = New Size(PanelWidth, 86)
        ImportPanel.Controls.AddRange(New Control() {WordsOnlyRadio, WithFormatsRadio, AppendCheckBox})

        ' --- Import words ---
        FromSpreadsheetCheck.Text = "From a spreadsheet (first column find, second replace)"
        FromSpreadsheetCheck.AutoSize = True
        FromSpreadsheetCheck.Location = New Point(4, 6)
        WordsPanel.Size = New Size(PanelWidth, 58)
        WordsPanel.Controls.Add(FromSpreadsheetCheck)

        ' --- The run's options ---
        OutputFolderLabel.Text = "Output folder:"
        OutputFolderLabel.AutoSize = True
        OutputFolderLabel.Location = New Point(4, 6)
        OutputFolderBox.Location = New Point(4, 24)
        OutputFolderBox.Size = New Size(266, 20)
        BrowseButton.Text = "Browse..."
        BrowseButton.Location = New Point(276, 22)
        BrowseButton.Size = New Size(76, 24)
        SaveToFolderOption.Text = "Save copies into this folder (otherwise beside the originals)"
        SaveToFolderOption.AutoSize = True
        SaveToFolderOption.Location = New Point(4, 52)
        NewFolderCheckBox.Text = "In a dated subfolder"
        NewFolderCheckBox.AutoSize = True
        NewFolderCheckBox.Location = New Point(22, 74)
        SuffixLabel.Text = "Name suffix:"
        SuffixLabel.AutoSize = True
        SuffixLabel.Location = New Point(4, 103)
        SuffixTextBox.Text = "edited"
        SuffixTextBox.Location = New Point(90, 100)
        SuffixTextBox.Size = New Size(140, 20)
        SaveOriginalCheckBox.Text = "Ask before overwriting originals when the suffix is empty"
        SaveOriginalCheckBox.AutoSize = True
        SaveOriginalCheckBox.Checked = True
        SaveOriginalCheckBox.Location = New Point(4, 126)
        KeepResultsLogCheck.Text = "Keep a results log"
        KeepResultsLogCheck.AutoSize = True
        KeepResultsLogCheck.Checked = True
        KeepResultsLogCheck.Location = New Point(4, 148)
        FinalizeOption.Text = "Clear highlighting when done"
        FinalizeOption.AutoSize = True
        FinalizeOption.Location = New Point(4, 170)
        UsePasswordCheck.Text = "Open with the document password"
        UsePasswordCheck.AutoSize = True
        UsePasswordCheck.Checked = False
        UsePasswordCheck.Location = New Point(4, 192)
        OptionsOkButton.Text = "OK"
        OptionsOkButton.Location = New Point(276, 218)
        OptionsOkButton.Size = New Size(76, 24)
        OptionsPanel.Size = New Size(PanelWidth, 246)
        OptionsPanel.Controls.AddRange(New Control() {OutputFolderLabel, OutputFolderBox, BrowseButton, SaveToFolderOption,
            NewFolderCheckBox, SuffixLabel, SuffixTextBox, SaveOriginalCheckBox, KeepResultsLogCheck,
            FinalizeOption, UsePasswordCheck, OptionsOkButton})
        OutputFolderBrowser.Description = "Folder for the edited copies"

        ' --- ProgressPanel: progress, Start and Cancel/Stop (fits the 380 x 152 compact dialog) ---
        RunCaptionLabel.AutoEllipsis = True
        RunCaptionLabel.Location = New Point(4, 2)
        RunCaptionLabel.Size = New Size(348, 16)
        RunInfoLabel.AutoEllipsis = True
        RunInfoLabel.Location = New Point(4, 20)
        RunInfoLabel.Size = New Size(268, 16)
        RunStepLabel.TextAlign = ContentAlignment.TopRight
        RunStepLabel.AutoEllipsis = True
        RunStepLabel.Location = New Point(276, 20)
        RunStepLabel.Size = New Size(76, 16)
        RunFileProgressBar.Location = New Point(4, 38)
        RunFileProgressBar.Size = New Size(348, 12)
        RunRowProgressBar.Location = New Point(4, 53)
        RunRowProgressBar.Size = New Size(348, 8)
        StatusLabel.AutoEllipsis = True
        StatusLabel.Size = New Size(268, 16)
        PercentLabel.TextAlign = ContentAlignment.TopRight
        PercentLabel.Location = New Point(276, 10)
        PercentLabel.Size = New Size(76, 16)
        ImportProgressBar.Location = New Point(4, 32)
        ImportProgressBar.Size = New Size(348, 18)
        StartActionButton.Text = "Start"
        StartActionButton.Location = New Point(192, 78)
        StartActionButton.Size = New Size(76, 24)
        CloseButton.Text = "Cancel"
        CloseButton.DialogResult = DialogResult.None
        CloseButton.Location = New Point(276, 78)
        CloseButton.Size = New Size(76, 24)
        ProgressPanel.Size = New Size(PanelWidth, 106)
        ProgressPanel.Controls.AddRange(New Control() {RunCaptionLabel, RunInfoLabel, RunStepLabel, RunFileProgressBar,
            RunRowProgressBar, StatusLabel, PercentLabel, ImportProgressBar, StartActionButton, CloseButton})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange(New Control() {FolderPanel, ImportPanel, WordsPanel, OptionsPanel, ProgressPanel})
        Me.ClientSize = New Size(PanelWidth + 4, 112)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The normal layout of an action: its panel at (2,2), ProgressPanel under it (or alone at
    ''' (2,2) in the compact 380 x 152 size), the control box back, nothing running.
    ''' </summary>
    Private Sub ApplyLayout(action As DialogAction)
        Me.SuspendLayout()
        _running = False
        Me.ControlBox = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.UseWaitCursor = False

        FolderPanel.Visible = False
        ImportPanel.Visible = False
        WordsPanel.Visible = False
        OptionsPanel.Visible = False
        FolderPanel.Enabled = True
        ImportPanel.Enabled = True
        WordsPanel.Enabled = True
        OptionsPanel.Enabled = True

        Dim isRun As Boolean = (action = DialogAction.StartRun)
        RunCaptionLabel.Visible = isRun
        RunInfoLabel.Visible = isRun
        RunStepLabel.Visible = isRun
        RunFileProgressBar.Visible = isRun
        RunRowProgressBar.Visible = isRun
        ImportProgressBar.Visible = Not isRun
        PercentLabel.Visible = Not isRun
        StatusLabel.Location = If(isRun, New Point(4, 64), New Point(4, 10))
        RunCaptionLabel.Text = String.Empty
        RunInfoLabel.Text = String.Empty
        RunStepLabel.Text = String.Empty
        RunFileProgressBar.Value = 0
        RunRowProgressBar.Value = 0
        StatusLabel.Text = String.Empty
        PercentLabel.Text = String.Empty
        ImportProgressBar.Value = 0

        CloseButton.Text = "Cancel"
        CloseButton.Enabled = True
        ProgressPanel.Visible = True

        Dim modePanel As Panel = Nothing
        Select Case action
            Case DialogAction.AddFolder
                modePanel = FolderPanel
                FolderPanel.Controls.Add(ProcessSubFolders)
                ProcessSubFolders.Location = New Point(4, 98)
                ProcessSubFolders.Text = "Include subfolders"
                ProcessSubFolders.Checked = _includeSubfolders
            Case DialogAction.ImportList
                modePanel = ImportPanel
            Case DialogAction.ImportWords
                ' Checked was set by the opener (mnuImportWordsF/R) and is kept.
                modePanel = WordsPanel
                WordsPanel.Controls.Add(ProcessSubFolders)
                ProcessSubFolders.Location = New Point(4, 32)
                ProcessSubFolders.Text = "Words go to the find column"
            Case DialogAction.Options, DialogAction.StartRun
                modePanel = OptionsPanel
                OptionsOkButton.Visible = (action = DialogAction.Options)
                OptionsPanel.Height = If(action = DialogAction.Options, 246, 216)
                UpdateOutputFolderState()
        End Select

        ' (Visible reads False while the dialog is hidden, so the choice is kept in a local.)
        Dim hasStart As Boolean = (modePanel IsNot Nothing AndAlso action <> DialogAction.Options)
        StartActionButton.Visible = hasStart
        If action = DialogAction.Options Then
            Me.AcceptButton = OptionsOkButton
        ElseIf hasStart Then
            Me.AcceptButton = StartActionButton
        Else
            Me.AcceptButton = Nothing
        End If

        If modePanel Is Nothing Then
            ' Jobs that run at once, and an unknown action: the compact progress window.
            ProgressPanel.Location = New Point(2, 2)
            ProgressPanel.BringToFront()
            Me.Size = New Size(CompactWidth, CompactHeight)
        Else
            modePanel.Location = New Point(2, 2)
            modePanel.Visible = True
            If action = DialogAction.Options Then
                ProgressPanel.Visible = False
                Me.ClientSize = New Size(PanelWidth + 4, modePanel.Bottom + 2)
            Else
                ProgressPanel.Location = New Point(2, modePanel.Bottom + 4)
                Me.ClientSize = New Size(PanelWidth + 4, ProgressPanel.Bottom + 2)
            End If
        End If

        If String.IsNullOrEmpty(Me.Text) Then Me.Text = DefaultCaption(action)
        Me.ResumeLayout(True)
    End Sub

    Private Shared Function DefaultCaption(action As DialogAction) As String
        Select Case action
            Case DialogAction.AddFiles : Return "Adding files"
            Case DialogAction.AddFolder : Return "Add the files of a folder"
            Case DialogAction.SaveList : Return "Saving the list"
            Case DialogAction.ImportList : Return "Import a saved list"
            Case DialogAction.ImportWords : Return "Import words"
            Case DialogAction.RemoveFiles : Return "Removing files"
            Case DialogAction.Options : Return "Options"
            Case DialogAction.StartRun : Return "Find and replace"
            Case Else : Return "Progress"
        End Select
    End Function

    ''' <summary>
    ''' The action named in AppState.DefinedAction: a method name of the main form, or one of the
    ''' table's action codes.
    ''' </summary>
    Friend Shared Function CurrentAction() As DialogAction
        Dim name As String = AppState.DefinedAction
        If name = NameOf(FindReplaceForm.ImportRowsFromFile) Then Return DialogAction.ImportList
        If name = NameOf(FindReplaceForm.ImportWordsFromFile) Then Return DialogAction.ImportWords
        If name = NameOf(FindReplaceForm.RemoveSelectedFiles) Then Return DialogAction.RemoveFiles
        If name = StringTable.GetString205() Then Return DialogAction.Options
        If name = StringTable.GetString209() Then Return DialogAction.StartRun
        If name = StringTable.GetString206() Then Return DialogAction.AddFolder
        If name = StringTable.GetString207() Then Return DialogAction.AddFiles
        If name = StringTable.GetString208() Then Return DialogAction.SaveList
        Return DialogAction.None
    End Function

    Private Sub UpdateOutputFolderState()
        OutputFolderBox.Enabled = SaveToFolderOption.Checked
        BrowseButton.Enabled = SaveToFolderOption.Checked
        NewFolderCheckBox.Enabled = SaveToFolderOption.Checked
        ' StartProcessing creates the dated folder whenever this box is checked, so it must not
        ' stay checked without an output folder.
        If Not SaveToFolderOption.Checked Then NewFolderCheckBox.Checked = False
    End Sub

    ''' <summary>
    ''' A method moving ProgressPanel to (2,2) compacts the dialog: the panel behind it goes.
    ''' </summary>
    Private Sub ProgressPanel_LocationChanged(sender As Object, e As EventArgs) Handles ProgressPanel.LocationChanged
        If ProgressPanel.Location = New Point(2, 2) Then
            FolderPanel.Visible = False
            ImportPanel.Visible = False
            WordsPanel.Visible = False
            OptionsPanel.Visible = False
        End If
    End Sub

#End Region

#Region "Showing and running"

    Protected Overrides Sub SetVisibleCore(value As Boolean)
        Dim showing As Boolean = value AndAlso Not Me.Visible
        If showing Then
            _action = CurrentAction()
            ApplyLayout(_action)
        End If
        MyBase.SetVisibleCore(value)
        If showing AndAlso Me.IsHandleCreated Then
            Me.BeginInvoke(New MethodInvoker(AddressOf OnDialogShown))
        End If
    End Sub

    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        MyBase.OnVisibleChanged(e)
        ' The next opener's title (or the action's own) is used; a method's progress title is not
        ' kept.
        If Not Me.Visible Then Me.Text = String.Empty
    End Sub

    ''' <summary>The jobs that need no choice run as soon as the dialog is on screen.</summary>
    Private Sub OnDialogShown()
        If Not Me.Visible OrElse _running Then Return
        Select Case _action
            Case DialogAction.AddFiles
                RunJob(Sub() FindReplaceForm.AddFilesWorker(StatusLabel))
            Case DialogAction.SaveList
                RunJob(Sub() FindReplaceForm.SaveGridToFile())
            Case DialogAction.RemoveFiles
                ' RemoveSelectedFiles stops at once while CancelOP is left set by an earlier job.
                AppState.CancelOP = False
                RunJob(Sub() FindReplaceForm.RemoveSelectedFiles(StatusLabel))
        End Select
    End Sub

    ''' <summary>
    ''' Runs one of the main form's jobs; the job closes the dialog when done. While it runs, the
    ''' choices are locked and CloseButton cancels or stops instead of closing.
    ''' </summary>
    Private Sub RunJob(job As Action, Optional isBatch As Boolean = False)
        _running = True
        StartActionButton.Visible = False
        FolderPanel.Enabled = False
        ImportPanel.Enabled = False
        WordsPanel.Enabled = False
        OptionsPanel.Enabled = False
        CloseButton.Text = If(isBatch, "Stop", "Cancel")
        CloseButton.Enabled = True
        Me.ControlBox = False
        Try
            job()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            If Me.Visible Then Me.Close()
        Finally
            _running = False
            Me.ControlBox = True
            CloseButton.Text = "Cancel"
            CloseButton.Enabled = True
            ' A job that returns without closing (a missing folder, an empty file list, a declined
            ' question) leaves the dialog as it was, to try again or cancel.
            If Me.Visible Then
                FolderPanel.Enabled = True
                ImportPanel.Enabled = True
                WordsPanel.Enabled = True
                OptionsPanel.Enabled = True
                StartActionButton.Visible = (ProgressPanel.Location <> New Point(2, 2) AndAlso _action <> DialogAction.Options)
            End If
        End Try
    End Sub

    Private Sub StartActionButton_Click(sender As Object, e As EventArgs) Handles StartActionButton.Click
        If _running Then Return
        Select Case _action
            Case DialogAction.AddFolder
                Dim pattern As String = PatternTextBox.Text.Trim()
                Me.Tag = If(pattern.Length = 0, StringTable.GetString31(), pattern)
                _includeSubfolders = ProcessSubFolders.Checked
                RunJob(Sub() FindReplaceForm.AddFolderFiles(StatusLabel, FolderTextBox.Text, ProcessSubFolders.Checked))
            Case DialogAction.ImportList
                RunJob(Sub() FindReplaceForm.ImportRowsFromFile(StatusLabel, WordsOnlyRadio.Checked))
            Case DialogAction.ImportWords
                RunJob(Sub() FindReplaceForm.ImportWordsFromFile(StatusLabel))
            Case DialogAction.StartRun
                StartRun()
        End Select
    End Sub

    Private Sub StartRun()
        If SaveToFolderOption.Checked AndAlso OutputFolderBox.Text.Trim().Length = 0 Then
            MsgBox("Choose the folder for the copies first.", MsgBoxStyle.Exclamation)
            OutputFolderBox.Focus()
            Return
        End If
        AppState.StopRequested = False
        AppState.CancelRequested = False
        RunRowProgressBar.Value = 0
        RunRowProgressBar.Maximum = FindReplaceForm.FindReplaceGrid.Rows.Count
        RunJob(Sub() FindReplaceForm.StartProcessing(RunCaptionLabel, RunInfoLabel, RunFileProgressBar, RunRowProgressBar, RunStepLabel), True)
    End Sub

    ''' <summary>
    ''' Cancel/Stop: while a job runs it raises the flags the loops read and leaves closing to the
    ''' job; otherwise it closes the dialog.
    ''' </summary>
    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        If _running Then
            AppState.CancelOP = True
            AppState.CancelRequested = True
            AppState.StopRequested = True
            CloseButton.Enabled = False
        Else
            Me.Close()
        End If
    End Sub

    Private Sub OptionsOkButton_Click(sender As Object, e As EventArgs) Handles OptionsOkButton.Click
        Me.Close()
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        If OutputFolderBox.Text.Length > 0 AndAlso IO.Directory.Exists(OutputFolderBox.Text) Then
            OutputFolderBrowser.SelectedPath = OutputFolderBox.Text
        End If
        If OutputFolderBrowser.ShowDialog(Me) = DialogResult.OK Then
            OutputFolderBox.Text = OutputFolderBrowser.SelectedPath
        End If
    End Sub

    Private Sub SaveToFolderOption_CheckedChanged(sender As Object, e As EventArgs) Handles SaveToFolderOption.CheckedChanged
        UpdateOutputFolderState()
    End Sub

#End Region

End Class
