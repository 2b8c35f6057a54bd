Imports App.Strings

''' <summary>
''' The filter dialog: keeps the listed files of chosen extensions, or those whose names pass a
''' name test. AppState.DefinedAction tells it which.
''' </summary>
''' <remarks>
''' The main form's filter methods close the dialog themselves. The radio the opener checked
''' before ShowDialog (ContainsButton or NotContainsButton) is kept.
''' </remarks>
Public Class ProcessingDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These two radios sit in NamePanel with the two digit radios, so all four are one exclusive
    ''' group. ApplyLayout never resets them, so the last choice is still checked on the next
    ''' showing.
    ''' </summary>
    Friend WithEvents ContainsButton As New RadioButton
    Friend WithEvents NotContainsButton As New RadioButton

    ' Filter by extension (GetString210).
    Friend WithEvents ExtensionPanel As New Panel
    Friend WithEvents ExtensionsLabel As New Label
    ''' <summary>
    ''' Each check box's Text is the exact string that ChosenExtensions emits. Renaming ".doc" here
    ''' changes what is filtered.
    ''' </summary>
    Friend WithEvents DocCheckBox As New CheckBox
    Friend WithEvents DocxCheckBox As New CheckBox
    Friend WithEvents RtfCheckBox As New CheckBox
    Friend WithEvents TxtCheckBox As New CheckBox
    ' Filter by name (GetString211, GetString204).
    Friend WithEvents NamePanel As New Panel
    Friend WithEvents HasDigitsButton As New RadioButton
    Friend WithEvents AllDigitsButton As New RadioButton
    Friend WithEvents TermLabel As New Label
    Friend WithEvents TermTextBox As New TextBox
    ' One extension (GetString212).
    Friend WithEvents SingleExtensionPanel As New Panel
    Friend WithEvents SingleExtensionLabel As New Label
    Friend WithEvents ExtensionTextBox As New TextBox
    ' Progress and buttons.
    Friend WithEvents ProgressLabel As New Label
    Friend WithEvents FilterButton As New Button
    Friend WithEvents CancelFilterButton As New Button

    ''' <summary>What AppState.DefinedAction asks of the dialog.</summary>
    Friend Enum FilterMode
        ByExtensions
        ByName
        ByOneExtension
    End Enum

    ''' <summary>
    ''' All three mode panels share this width, and ApplyLayout places the buttons and sizes the
    ''' form from it.
    ''' </summary>
    Private Const PanelWidth As Integer = 316

    ''' <summary>
    ''' Set by SetVisibleCore on each showing, and read by FilterButton_Click to pick the filter.
    ''' </summary>
    Private _mode As FilterMode = FilterMode.ByExtensions
    ''' <summary>
    ''' True only while RunFilter's call is in progress. It blocks a second Filter click and makes
    ''' Cancel request a cancel instead of closing.
    ''' </summary>
    Private _running As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Layout"

    Private Sub InitializeComponent()
        Me.SuspendLayout()

        ExtensionsLabel.Text = "Keep the files with these extensions:"
        ExtensionsLabel.AutoSize = True
        ExtensionsLabel.Location = New Point(4, 6)
        DocCheckBox.Text = ".doc"
        DocCheckBox.AutoSize = True
        DocCheckBox.Location = New Point(8, 28)
        DocxCheckBox.Text = ".docx"
        DocxCheckBox.AutoSize = True
        DocxCheckBox.Location = New Point(84, 28)
        RtfCheckBox.Text = ".rtf"
        RtfCheckBox.AutoSize = True
        RtfCheckBox.Location = New Point(160, 28)
        TxtCheckBox.Text = ".txt"
        TxtCheckBox.AutoSize = True
        TxtCheckBox.Location = New Point(236, 28)
        ExtensionPanel.Size = New Size(PanelWidth, 56)
        ExtensionPanel.Controls.AddRange(New Control() {ExtensionsLabel, DocCheckBox, DocxCheckBox, RtfCheckBox, TxtCheckBox})

        ContainsButton.Text = "Name contains"
        ContainsButton.AutoSize = True
        ContainsButton.Location = New Point(4, 6)
        ContainsButton.Checked = True
        NotContainsButton.Text = "Name does not contain"
        NotContainsButton.AutoSize = True
        NotContainsButton.Location = New Point(4, 28)
        HasDigitsButton.Text = "Name has digits"
        HasDigitsButton.AutoSize = True
        HasDigitsButton.Location = New Point(170, 6)
        AllDigitsButton.Text = "Name is all digits"
        AllDigitsButton.AutoSize = True
        AllDigitsButton.Location = New Point(170, 28)
        TermLabel.Text = "Text:"
        TermLabel.AutoSize = True
        TermLabel.Location = New Point(4, 59)
        TermTextBox.Location = New Point(44, 56)
        TermTextBox.Size = New Size(268, 20)
        NamePanel.Size = New Size(PanelWidth, 82)
        NamePanel.Controls.AddRange(New Control() {ContainsButton, NotContainsButton, HasDigitsButton, AllDigitsButton, TermLabel, TermTextBox})

        SingleExtensionLabel.Text = "Keep the files with the extension (as .docx):"
        SingleExtensionLabel.AutoSize = True
        SingleExtensionLabel.Location = New Point(4, 6)
        ExtensionTextBox.Location = New Point(4, 26)
        ExtensionTextBox.Size = New Size(120, 20)
        SingleExtensionPanel.Size = New Size(PanelWidth, 52)
        SingleExtensionPanel.Controls.AddRange(New Control() {SingleExtensionLabel, ExtensionTextBox})

        ProgressLabel.AutoEllipsis = True
        ProgressLabel.Size = New Size(PanelWidth - 8, 16)
        FilterButton.Text = "Filter"
        FilterButton.Size = New Size(76, 24)
        CancelFilterButton.Text = "Cancel"
        CancelFilterButton.DialogResult = DialogResult.None
        CancelFilterButton.Size = New Size(76, 24)

        Me.AutoScaleMode = AutoScaleMode.None
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.AcceptButton = FilterButton
        Me.Controls.AddRange(New Control() {ExtensionPanel, NamePanel, SingleExtensionPanel, ProgressLabel, FilterButton, CancelFilterButton})
        Me.ClientSize = New Size(PanelWidth + 4, 120)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>The mode's panel at (2,2), the progress label and buttons under it.</summary>
    Private Sub ApplyLayout(mode As FilterMode)
        Me.SuspendLayout()
        ' Each showing starts idle with the close box back, whatever the last run left.
        _running = False
        Me.ControlBox = True
        ' All panels are hidden first, so only the chosen mode's panel shows.
        ExtensionPanel.Visible = False
        NamePanel.Visible = False
        SingleExtensionPanel.Visible = False

        Dim modePanel As Panel
        Select Case mode
            Case FilterMode.ByName
                modePanel = NamePanel
                Me.Text = "Filter the files by name"
            Case FilterMode.ByOneExtension
                modePanel = SingleExtensionPanel
                Me.Text = "Filter the files by extension"
            ' Also covers ByExtensions.
            Case Else
                modePanel = ExtensionPanel
                Me.Text = "Filter the files by extension"
        End Select
        modePanel.Location = New Point(2, 2)
        modePanel.Visible = True
        modePanel.Enabled = True
        ' Needed because the radios keep their last choice between showings.
        UpdateTermState()

        ProgressLabel.Text = String.Empty
        ' Worked example for ByName: the panel is 82 high at y 2, so it ends at 84. The label goes
        ' at y 90 and ends at 106. The buttons go at y 112 (x 158 and 238) and end at 136. The
        ' client area becomes 320 x 144.
        ProgressLabel.Location = New Point(6, modePanel.Bottom + 6)
        FilterButton.Location = New Point(PanelWidth - 158, ProgressLabel.Bottom + 6)
        FilterButton.Enabled = True
        CancelFilterButton.Location = New Point(PanelWidth - 78, ProgressLabel.Bottom + 6)
        CancelFilterButton.Enabled = True
        Me.ClientSize = New Size(PanelWidth + 4, CancelFilterButton.Bottom + 8)
        Me.ResumeLayout(True)
    End Sub

    ''' <summary>The digit tests need no text.</summary>
    Private Sub UpdateTermState()
        ' The text box is enabled only when one of the two "contains" radios is checked.
        TermTextBox.Enabled = ContainsButton.Checked OrElse NotContainsButton.Checked
        TermLabel.Enabled = TermTextBox.Enabled
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the radio losing the check and the one gaining it, so the state
    ''' is recomputed twice per switch, with the same result.
    ''' </summary>
    Private Sub NameRadio_CheckedChanged(sender As Object, e As EventArgs) Handles ContainsButton.CheckedChanged,
            NotContainsButton.CheckedChanged, HasDigitsButton.CheckedChanged, AllDigitsButton.CheckedChanged
        UpdateTermState()
    End Sub

    ''' <summary>
    ''' The mode named in AppState.DefinedAction; GetString210 (and anything unknown) filters by the
    ''' extension check boxes.
    ''' </summary>
    Friend Shared Function CurrentMode() As FilterMode
        Dim name As String = AppState.DefinedAction
        If name = StringTable.GetString210() Then Return FilterMode.ByExtensions
        ' Both GetString211 and GetString204 select the name panel.
        If name = StringTable.GetString211() OrElse name = StringTable.GetString204() Then Return FilterMode.ByName
        If name = StringTable.GetString212() Then Return FilterMode.ByOneExtension
        Return FilterMode.ByExtensions
    End Function

#End Region

#Region "Showing and filtering"

    Protected Overrides Sub SetVisibleCore(value As Boolean)
        ' Layout happens while the form is still hidden, before the base call shows it. Setting
        ' Visible to True again while already shown does not lay the dialog out again.
        If value AndAlso Not Me.Visible Then
            _mode = CurrentMode()
            ApplyLayout(_mode)
        End If
        MyBase.SetVisibleCore(value)
    End Sub

    ''' <summary>
    ''' The extensions chosen, each followed by the GetString227 separator, as LoadMatchingFiles
    ''' looks them up.
    ''' </summary>
    Friend Function ChosenExtensions() As String
        ' Every chosen extension is followed by the separator. With .doc and .txt checked, the
        ' result is ".doc", separator, ".txt", separator. With nothing checked, it is the empty
        ' string.
        Dim list As String = String.Empty
        For Each box As CheckBox In New CheckBox() {DocCheckBox, DocxCheckBox, RtfCheckBox, TxtCheckBox}
            If box.Checked Then list &= box.Text & StringTable.GetString227()
        Next
        Return list
    End Function

    Private Sub FilterButton_Click(sender As Object, e As EventArgs) Handles FilterButton.Click
        ' Ignores Filter (or Enter, the accept key) while a filter is running.
        If _running Then Return
        Select Case _mode
            Case FilterMode.ByExtensions
                Dim list As String = ChosenExtensions()
                ' RunFilter invokes the lambda at once, with the locals read at the click.
                RunFilter(Sub() FindReplaceForm.LoadMatchingFiles(ProgressLabel, list))

            Case FilterMode.ByName
                Dim term As String = TermTextBox.Text
                If ContainsButton.Checked Then
                    ' The argument pattern is (True, False, term) for contains and (False, False,
                    ' term) for does-not-contain. Both digit tests pass (True, True, ...).
                    RunFilter(Sub() FindReplaceForm.ApplySearchFilter(ProgressLabel, True, False, term))
                ElseIf NotContainsButton.Checked Then
                    RunFilter(Sub() FindReplaceForm.ApplySearchFilter(ProgressLabel, False, False, term))
                ElseIf HasDigitsButton.Checked Then
                    RunFilter(Sub() FindReplaceForm.ApplySearchFilter(ProgressLabel, True, True, term))
                ElseIf AllDigitsButton.Checked Then
                    ' Differs from HasDigitsButton only in its text: GetText964 instead of the
                    ' typed term.
                    RunFilter(Sub() FindReplaceForm.ApplySearchFilter(ProgressLabel, True, True, StringTable.GetText964()))
                End If

            Case FilterMode.ByOneExtension
                ' The text is trimmed, so " .docx " is passed as ".docx". An empty box is passed
                ' as is.
                Dim extension As String = ExtensionTextBox.Text.Trim()
                RunFilter(Sub() FindReplaceForm.FilterItemsByExtension(extension, ProgressLabel))
        End Select
    End Sub

    ''' <summary>Runs one of the main form's filters; the filter closes the dialog.</summary>
    Private Sub RunFilter(filter As Action)
        ' filter() runs synchronously on the UI thread. A Cancel click is handled only while the
        ' filter lets window messages through.
        _running = True
        FilterButton.Enabled = False
        ExtensionPanel.Enabled = False
        NamePanel.Enabled = False
        SingleExtensionPanel.Enabled = False
        Me.ControlBox = False
        Try
            filter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            If Me.Visible Then Me.Close()
        Finally
            ' Runs whether the filter closed the dialog, returned or threw. Cancel is re-enabled
            ' because its own click disabled it.
            _running = False
            Me.ControlBox = True
            FilterButton.Enabled = True
            ExtensionPanel.Enabled = True
            NamePanel.Enabled = True
            SingleExtensionPanel.Enabled = True
            CancelFilterButton.Enabled = True
        End Try
    End Sub

    ''' <summary>Cancel: stops a running filter (which then closes), or closes the dialog.</summary>
    Private Sub CancelFilterButton_Click(sender As Object, e As EventArgs) Handles CancelFilterButton.Click
        If _running Then
            ' Only sets the flag for the running filter to read. Nothing here clears it
            ' afterwards. Disabling the button prevents repeat requests.
            AppState.CancelRequested = True
            CancelFilterButton.Enabled = False
        Else
            ' When idle, Close ends ShowDialog with DialogResult.Cancel, since the button's own
            ' DialogResult is None.
            Me.Close()
        End If
    End Sub

#End Region

End Class
