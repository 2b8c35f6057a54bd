' Holds the form's state flags, file paths, page index and a cell-value grid, builds its controls
' in the constructor, and on disposal releases _components before the base form cleans up.
Partial Public Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Private _hasError As Boolean = False
    Private _isDirty As Boolean = False
    ''' <summary>
    ''' Starts as a one-by-one grid, because upper bounds of 0,0 give one cell in each dimension.
    ''' </summary>
    Private _cellValues(,) As String = New String(0, 0) {}
    Private _isRefreshing As Boolean = False
    Public IsSorted As Boolean = False
    Public IsFiltered As Boolean = False
    Public IsReadOnly As Boolean = False
    Public AutoSave As Boolean = False
    Public IsExpandedAll As Boolean = False
    Private _isBusy As Boolean = False
    Private _exitConfirmed As Object = False
    Private _noHighlight As Boolean = True
    Private _currentFilePath As String = App.Strings.StringTable.GetString31()
    Private _fileExtension As String = App.Strings.StringTable.GetString31()
    Private _documentPassword As String = App.Strings.StringTable.GetString31()
    Private _listFilePath As String = App.Strings.StringTable.GetString31()
    Private _isLocked As Boolean = False
    Private _pageIndex As Integer = 0
    Private _isModified As Boolean = False
    Private _backupFolder As String = App.Strings.StringTable.GetString31()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so _components is left
            ' alone.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Runs even if disposing _components throws, so the base form still does its own
            ' cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
