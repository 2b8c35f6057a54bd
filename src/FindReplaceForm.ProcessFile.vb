' Opens one file through a late-bound automation object, applies each find/replace grid row to the
' open document, and saves the result under a new name. ProcessFile creates the object if needed,
' opens the file (with one retry), saves the document to an output path, and then hands off to
' ProcessAllRows. ProcessAllRows loops over the grid, passes each row to ReplaceInDocument, and
' then closes and releases the document. The two methods share _automationObject,
' _currentFilePath, _currentItem and _hasError. Any failure is shown in the current item's status
' cell and sets _hasError.
Imports System.IO
Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits Form

    ''' <summary>
    ''' Keeps the source path in _sourceFilePath and then overwrites _currentFilePath with the
    ''' output path. The automation object is created only when the field is Nothing, so a later
    ''' file reuses the existing instance.
    ''' </summary>
    Private Sub ProcessFile()
        Dim NewFileName As String
        Dim destinationDirectory As String
        Dim fileNameOnly As String
        Dim fileExtension As String
        _sourceFilePath = _currentFilePath
        _activeDocument = Nothing
        Dim fileFormat As Integer = 0

        _processedRows = 0
        If _automationObject Is Nothing Then
            _automationObject = CreateObject(StringTable.GetText808(), StringTable.GetString31())
        End If
        Try
            CallByName(_automationObject, StringTable.GetText730(), CallType.Let, False)
            Try
                SetStatus(DialogProvider.ProgressForm.StatusLabel, DialogProvider.ProgressForm.StatusLabel, StringTable.GetText795())
                ' The check uses both tests: the extension matches and the value read from the
                ' object is below 12. The early exit happens before the timer starts and before
                ' ProcessAllRows, so the release in that method does not run on this path.
                If Path.GetExtension(_currentFilePath) = StringTable.GetString182() And CallByName(_automationObject, StringTable.GetString3(), CallType.Get) < 12 AndAlso Not IsComObjectAvailable() Then
                    SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText809())
                    _hasError = True
                    Exit Sub
                End If
                ProgressTimer.Enabled = True
                ProgressTimer.Start()
                ' Only the method name changes with the value compared against 12; the argument
                ' list is the same in both calls.
                If CallByName(_automationObject, StringTable.GetString3(), CallType.Get) < 12 Then
                    CallByName(CallByName(_automationObject, StringTable.GetText810(), CallType.Get), StringTable.GetText761(), CallType.Method, _currentFilePath, False, False, False, _documentPassword, StringTable.GetString31(), False, StringTable.GetString31(), StringTable.GetString31(), 0, 65001, False)
                Else
                    CallByName(CallByName(_automationObject, StringTable.GetText810(), CallType.Get), StringTable.GetText823(), CallType.Method, _currentFilePath, False, False, False, _documentPassword, StringTable.GetString31(), False, StringTable.GetString31(), StringTable.GetString31(), 0, 65001, False)
                End If
            Catch ex As Exception
                ' Only an error whose message contains this text ends processing. Any other error
                ' leads to the single retry below.
                If ex.Message.Contains(StringTable.GetText824()) Then
                    SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText825())
                    _hasError = True
                    Exit Sub
                Else
                    ' The retry repeats the first open call with the fifth argument set to the
                    ' empty text instead of _documentPassword. Any error from the retry falls through to
                    ' the outer Catch.
                    CallByName(CallByName(_automationObject, StringTable.GetText810(), CallType.Get), StringTable.GetText761(), CallType.Method, _currentFilePath, False, False, False, StringTable.GetString31(), StringTable.GetString31(), False, StringTable.GetString31(), StringTable.GetString31(), 0, 65001, False)
                End If
            Finally
                ' This captures whatever document is active even if opening failed. A failure to
                ' read it is ignored, so _activeDocument stays Nothing.
                Try
                    _activeDocument = CallByName(_automationObject, StringTable.GetText826(), CallType.Get)
                Catch ex As Exception
                End Try
            End Try

            ' These two properties are set to False again in ProcessAllRows after the final
            ' document call.
            CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText827(), CallType.Let, False)
            CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText828(), CallType.Let, False)

            ' When the option is unchecked, the output goes beside the source file and no
            ' collision check is done. In this case only, the Start and Options buttons are
            ' disabled.
            If Not DialogProvider.ProgressForm.SaveToFolderOption.Checked Then
                destinationDirectory = Path.GetDirectoryName(_currentFilePath) & StringTable.GetText829()
                fileNameOnly = Path.GetFileName(_currentFilePath)
                fileExtension = Path.GetExtension(_currentFilePath)
                ' Mid strips the extension before the suffix is added. For "report.ext" (length
                ' 10, extension length 4), Mid(…, 1, 6) gives "report", which becomes "report" &
                ' _fileSuffix.
                NewFileName = Mid(fileNameOnly, 1, Len(fileNameOnly) - Len(fileExtension)) & _fileSuffix
                _currentFilePath = destinationDirectory & NewFileName & fileExtension
                StartButton.Enabled = False
                OptionsButton.Enabled = False
            Else
                destinationDirectory = _outputFolder & StringTable.GetText829()
                fileNameOnly = Path.GetFileName(_currentFilePath)
                fileExtension = Path.GetExtension(_currentFilePath)
                NewFileName = Mid(fileNameOnly, 1, Len(fileNameOnly) - Len(fileExtension)) & _fileSuffix
                _currentFilePath = destinationDirectory & NewFileName & fileExtension
                Dim l As Long = 0
                ' Adds the separator text and a counter until the path is unused. If the first
                ' candidate exists, the name becomes "report" & _fileSuffix & separator & "1",
                ' then "2", and so on.
                Do While System.IO.File.Exists(_currentFilePath)
                    l = l + 1
                    NewFileName = Mid(fileNameOnly, 1, Len(fileNameOnly) - Len(fileExtension)) & _fileSuffix & StringTable.GetText830() & CStr(l)
                    _currentFilePath = destinationDirectory & NewFileName & fileExtension
                Loop
            End If
            ' fileFormat stays 0 unless the extension matches this text. In that case it is 12, or
            ' 100 when the object's value is below 12.
            If fileExtension = StringTable.GetString182() Then
                fileFormat = 12
                If CallByName(_automationObject, StringTable.GetString3(), CallType.Get) < 12 Then
                    fileFormat = 100
                End If
            End If
            ' No save happens when the computed path equals the source. A save is also skipped
            ' when the suffix equals this string, but the replacement pass still runs.
            If _sourceFilePath <> _currentFilePath Then
                SetStatus(DialogProvider.ProgressForm.StatusLabel, DialogProvider.ProgressForm.StatusLabel, StringTable.GetText831())
                If _fileSuffix <> StringTable.GetString31() Then
                    Try
                        CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText832(), CallType.Method, _currentFilePath, fileFormat, False, StringTable.GetString31(), True, StringTable.GetString31(), False, False, False, False, False)
                    Catch ex As Exception
                        ' The fallback first calls a method on the object with the output
                        ' directory, then retries the save with only the file name instead of the
                        ' full path. An error here goes to the outer Catch.
                        CallByName(_automationObject, StringTable.GetText842(), CallType.Method, Path.GetDirectoryName(_currentFilePath))
                        CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText832(), CallType.Method, Path.GetFileName(_currentFilePath), fileFormat, False, StringTable.GetString31(), True, StringTable.GetString31(), False, False, False, False, False)
                    End Try
                End If
            End If
            ' This runs after the save step and before the replacement pass.
            If DialogProvider.ProgressForm.FinalizeOption.Checked Then
                SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText843())
                CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText844(), CallType.Method)
                CallByName(CallByName(CallByName(_automationObject, StringTable.GetText845(), CallType.Get), StringTable.GetText846(), CallType.Get), StringTable.GetText847(), CallType.Let, 0)
            End If
            'Provide user with update
            AddFileRow(ResultsList, ResultsList, 0, Path.GetFileName(_currentFilePath), _currentFilePath)
            ' The replacement pass runs on the active document after the save and finalize steps.
            ' It does its own cleanup.
            ProcessAllRows()
            Exit Sub
        Catch ex As Exception
            ' Errors from opening, saving or finalizing end up here. This path does not call
            ' ReleaseComObjectSafely.
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), ex.Message)
            _hasError = True
        End Try
    End Sub

    ''' <summary>
    ''' Processes the grid rows in order. It then calls a method on the active document, resets the
    ''' same two properties as ProcessFile, and releases the object. It relies on ProcessFile having
    ''' set _automationObject and _currentItem.
    ''' </summary>
    Public Sub ProcessAllRows()
        Try
            For Each row As DataGridViewRow In FindReplaceGrid().Rows

                ' The status cell is written before the stop check, so the row where a stop is
                ' noticed is marked and counted too.
                row.Cells(StringTable.GetString580()).Value = StringTable.GetString224()
                _processedRows += 1
                ' Leaving the loop early still runs the document call and release code after the
                ' loop.
                If AppState.StopRequested Then
                    Exit For
                End If
                ' Lets pending UI messages run between rows, so a flag set during them is seen at
                ' the next row's check.
                Application.DoEvents()
                ' The arguments are positional and must stay in the order of ReplaceInDocument's
                ' parameters. row.Index + 1 gives a 1-based row number.
                ReplaceInDocument(row.Cells(StringTable.GetString578()), row.Cells(StringTable.GetString579()), row.Index + 1, _automationObject, row.Cells(StringTable.GetString578()).Value, row.Cells(StringTable.GetString579()).Value, row.Cells(StringTable.GetString582()).Value, row.Cells(StringTable.GetString583()).Value, row.Cells(StringTable.GetString592()).Value, row.Cells(StringTable.GetString593()).Value, row.Cells(StringTable.GetString584()).Value, row.Cells(StringTable.GetString581()).Value, _fileTotal, row.Cells(StringTable.GetString586()).Value, row.Cells(StringTable.GetString587()).Value, row.Cells(StringTable.GetString588()).Value, row.Cells(StringTable.GetString589()).Value, row.Cells(StringTable.GetString590()).Value, row.Cells(StringTable.GetString591()).Value, row.Cells(StringTable.GetString595()).Value, row.Cells(StringTable.GetString596()).Value, row.Cells(StringTable.GetString597()).Value, row.Cells(StringTable.GetString598()).Value, row.Cells(StringTable.GetString599()).Value, row.Cells(StringTable.GetString600()).Value, row.Cells(StringTable.GetString606()).Value, row.Cells(StringTable.GetString607()).Value, row.Cells(StringTable.GetString603()).Value, row.Cells(StringTable.GetString604()).Value, row.Cells(StringTable.GetString605()).Value, row.Cells(StringTable.GetString608()).Value, row.Cells(StringTable.GetString609()).Value, row.Cells(StringTable.GetString610()).Value, row.Cells(StringTable.GetString611()).Value, row.Cells(StringTable.GetString612()).Value, row.Cells(StringTable.GetString613()).Value, row.Cells(StringTable.GetString614()).Value, row.Cells(StringTable.GetString615()).Value, row.Cells(StringTable.GetString616()).Value, row.Cells(StringTable.GetString617()).Value, row.Cells(StringTable.GetString594()).Value, row.Cells(StringTable.GetString618()).Value, row.Cells(StringTable.GetString580()))

            Next
            ' Runs once after all rows, or after a stop.
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText831())
            CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText848(), CallType.Method)
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText849())
            CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText827(), CallType.Let, False)
            CallByName(CallByName(_automationObject, StringTable.GetText826(), CallType.Get), StringTable.GetText828(), CallType.Let, False)
            ReleaseComObjectSafely()
        Catch ex As Exception
            ' A failure in any row stops the remaining rows and skips the final document call, but
            ' the object is still released.
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), ex.Message)
            _hasError = True
            ' The document is closed and released here too, so the next file starts without it.
            ReleaseComObjectSafely()
        End Try
    End Sub

End Class
