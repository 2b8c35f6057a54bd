Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread, so the program's default main form, its dialogs and the
''' workers' completions share one message queue, as they do in the running program.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each item As Action In Work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Friend Sub Run(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>A fresh main form, as the program's start path creates it, and clean shared state.</summary>
    Friend Function NewMainForm() As FindReplace.FindReplaceForm
        FindReplace.My.MyProject.Forms.FindReplaceForm = Nothing
        FindReplace.AppState.CancelOP = False
        FindReplace.AppState.CancelRequested = False
        FindReplace.AppState.StopRequested = False
        FindReplace.AppState.InfoRead = False
        FindReplace.AppState.LicenseDisabled = False
        FindReplace.LicenseManager.LoadLicense()
        Return FindReplace.My.MyProject.Forms.FindReplaceForm
    End Function

    ''' <summary>Types a pair into the find and replace boxes and clicks Add, as a user does.</summary>
    Friend Sub AddPair(ByVal form As FindReplace.FindReplaceForm, ByVal find As String, ByVal replace As String)
        form.FindWordTextBox.Text = find
        form.ReplaceWordTextBox.Text = replace
        form.btnAddSet.PerformClick()
    End Sub
End Module

''' <summary>
''' While alive, answers every modal message box with the given result, fills in the file dialogs
''' given to PickFile, and closes any other modal dialog, counting what it answered.
''' </summary>
Friend Class ModalAnswer
    Implements IDisposable

    Private ReadOnly _timer As New System.Windows.Forms.Timer With {.Interval = 150}
    Private ReadOnly _result As DialogResult
    Private ReadOnly _picks As New List(Of KeyValuePair(Of FileDialog, String))
    Friend Count As Integer

    Friend Sub New(ByVal result As DialogResult)
        _result = result
        AddHandler _timer.Tick, AddressOf Answer
        _timer.Start()
    End Sub

    ''' <summary>The next time dialog shows, it is answered with path.</summary>
    Friend Sub PickFile(ByVal dialog As FileDialog, ByVal path As String)
        _picks.Add(New KeyValuePair(Of FileDialog, String)(dialog, path))
    End Sub

    Private Shared Function Part(Of T)(ByVal dialog As FileDialog, ByVal name As String) As T
        Return CType(GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), T)
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each pick In _picks.ToList()
            Dim nameBox As ComboBox = Part(Of ComboBox)(pick.Key, "fileNameComboBox")
            If nameBox.FindForm() Is Nothing OrElse Not nameBox.FindForm().Visible Then Continue For
            _picks.Remove(pick)
            nameBox.Text = pick.Value
            Part(Of Button)(pick.Key, "openSaveButton").PerformClick()
            Return
        Next
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not open.Modal OrElse TypeOf open Is FindReplace.ProgressForm OrElse TypeOf open Is FindReplace.ProcessingDialog Then Continue For
            Count += 1
            If open.GetType().Name.Contains("MessageBox") Then
                open.DialogResult = _result
            Else
                open.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
