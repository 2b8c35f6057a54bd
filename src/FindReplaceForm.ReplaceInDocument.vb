' Applies one find-and-replace entry to a late-bound document object and reports the outcome in a
' grid cell and, optionally, in the _cellValues array. Find settings come from the find cell's
' font and colour and from the Boolean flags, and go onto the document's find object; replacement
' formatting comes from the replace cell and goes onto that object's 852 child. The search member
' then runs on the main text, and on further passes when replaceAllStories, includeHeaderFooter or
' includeTextFrames ask for them. A local found flag, only ever switched on, records whether any
' checked pass matched, and the final branch turns it and the two texts into one status value. Any
' failure is caught once, and marks the entry with an error value and the _hasError field.
Imports Microsoft.VisualBasic.CompilerServices
Imports App.Strings

Partial Public Class FindReplaceForm
    Inherits Form

    ''' <summary>
    ''' Runs one find-and-replace entry against one open document and writes the outcome to
    ''' statusCell. Every document member is reached by late binding, with its name taken from
    ''' StringTable, so a wrong name only fails at run time and ends in the Catch below.
    ''' </summary>
    Public Sub ReplaceInDocument(ByVal findCell As DataGridViewCell, ByVal replaceCell As DataGridViewCell, ByVal rowNumber As Integer, ByRef wordDocument As Object, ByVal findText As String, ByVal replaceText As String, ByVal matchCase As Boolean, ByVal matchWholeWord As Boolean, ByVal findFontName As String, ByVal findFontSize As String,
                 ByVal matchWildcards As Boolean, ByVal findHighlight As Boolean, ByVal itemNumber As Integer, ByVal findDoubleStrike As Boolean, ByVal findHidden As Boolean, ByVal findSmallCaps As Boolean, ByVal findAllCaps As Boolean, ByVal findSubscript As Boolean, ByVal findSuperscript As Boolean, ByVal replaceDoubleStrike As Boolean, ByVal replaceSubscript As Boolean, ByVal replaceSuperscript As Boolean, ByVal replaceSmallCaps As Boolean, ByVal replaceAllCaps As Boolean, ByVal replaceHidden As Boolean,
                 ByVal matchSoundsLike As Boolean, ByVal matchAllWordForms As Boolean, ByVal replaceAllStories As Boolean, ByVal includeHeaderFooter As Boolean, ByVal includeTextFrames As Boolean, ByVal normalText As Boolean, ByVal findShadow As Boolean, ByVal findOutline As Boolean, ByVal findEmboss As Boolean, ByVal findEngrave As Boolean,
                 ByVal replaceShadow As Boolean, ByVal replaceOutline As Boolean, ByVal replaceEmboss As Boolean, ByVal replaceEngrave As Boolean, ByVal noHighlight As Boolean, ByVal keepReplaceColor As Boolean, ByVal emptyReplaceFlag As Boolean, ByVal statusCell As DataGridViewCell)

        ' found is only ever set to True, after a pass whose member 886 reads True, so one
        ' matching pass anywhere is enough for the final branch to treat the entry as found.
        Dim found As Boolean = False
        ' executeArgs and copyBack are rebuilt before every NewLateBinding.LateCall so each call
        ' gets fresh values; copyBack(0) True lets the call write its first argument back into
        ' executeArgs(0).
        Dim executeArgs As Object()
        Dim copyBack As Boolean()
        Try

            ' The blocks below only ever switch find settings on, never off, so method 851 is
            ' called first, here on the find object (member 850 of member 845) and on the next
            ' line on its 852 child, before anything is set for this entry.
            CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText851(), CallType.Method)
            CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText852(), CallType.Get), StringTable.GetText851(), CallType.Method)

            ' Shows progress in CurrentStatusLabel and in column 2 of the current list item before
            ' the search is configured.
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText853() & findText)

            ' findFont is the 854 child of the same find object just cleared, and every find-side
            ' format flag below is written to it.
            Dim findFont As Object = CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText854(), CallType.Get)

            ' Each style test sets a property only when the cell shows that style; a plain cell
            ' leaves findFont as the 851 call left it.
            If findCell.Style.Font.Bold = True Then
                CallByName(findFont, StringTable.GetText855(), CallType.Let, True)
            End If

            If findCell.Style.Font.Italic = True Then
                CallByName(findFont, StringTable.GetText856(), CallType.Let, True)
            End If

            If findCell.Style.Font.Strikeout = True Then
                CallByName(findFont, StringTable.GetText857(), CallType.Let, True)
            End If

            If findCell.Style.Font.Underline = True Then
                ' Unlike the other three cell flags, underline is written as the number 1 rather
                ' than True.
                CallByName(findFont, StringTable.GetText858(), CallType.Let, 1)
            End If

            ' Both nested tests must pass: the cell's font name is copied only when it differs
            ' from table value 859 and from String576.
            If findCell.Style.Font.Name <> StringTable.GetText859() Then
                If findCell.Style.Font.Name <> StringTable.GetString576() Then
                    CallByName(findFont, StringTable.GetText860(), CallType.Let, findCell.Style.Font.Name)
                End If
            End If

            ' sizePrefix is the first character of the size's text form: a size of 12 gives "12"
            ' and then "1", and 8.25 gives "8".
            Dim sizePrefix As String = CStr(findCell.Style.Font.Size)
            sizePrefix = Mid(sizePrefix, 1, 1)

            ' Size is copied only when the full text differs from 861 and its first character
            ' differs from 862; CStr follows the current culture, so the text tested can vary
            ' between machines.
            If CStr(findCell.Style.Font.Size) <> StringTable.GetText861() Then
                If sizePrefix <> StringTable.GetText862() Then
                    CallByName(findFont, StringTable.GetText863(), CallType.Let, findCell.Style.Font.Size)
                End If
            End If

            ' RGB packs the channels as R + G*256 + B*65536, so red (255,0,0) gives 255 and blue
            ' (0,0,255) gives 16711680; the colour is skipped when its name matches 864 or 865.
            If findCell.Style.ForeColor.Name <> StringTable.GetText864() Then
                If findCell.Style.ForeColor.Name <> StringTable.GetText865() Then
                    CallByName(findFont, StringTable.GetText866(), CallType.Let, RGB(findCell.Style.ForeColor.R, findCell.Style.ForeColor.G, findCell.Style.ForeColor.B))
                End If
            End If

            ' The remaining find-side font flags come from parameters rather than from the cell,
            ' and they likewise only ever set True.
            If findDoubleStrike = True Then
                CallByName(findFont, StringTable.GetText867(), CallType.Let, True)
            End If

            If findHidden = True Then
                CallByName(findFont, StringTable.GetText868(), CallType.Let, True)
            End If

            If findSmallCaps = True Then
                CallByName(findFont, StringTable.GetText869(), CallType.Let, True)
            End If

            If findAllCaps = True Then
                CallByName(findFont, StringTable.GetText870(), CallType.Let, True)
            End If

            If findSubscript = True Then
                CallByName(findFont, StringTable.GetText871(), CallType.Let, True)
            End If

            If findSuperscript = True Then
                CallByName(findFont, StringTable.GetText872(), CallType.Let, True)
            End If

            If findShadow = True Then
                CallByName(findFont, StringTable.GetText873(), CallType.Let, True)
            End If

            If findOutline = True Then
                CallByName(findFont, StringTable.GetText874(), CallType.Let, True)
            End If

            If findEmboss = True Then
                CallByName(findFont, StringTable.GetText875(), CallType.Let, True)
            End If

            If findEngrave = True Then
                CallByName(findFont, StringTable.GetText876(), CallType.Let, True)
            End If

            ' findObject is the same object whose font was just set, fetched again through the
            ' same two-step chain.
            Dim findObject As Object = CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get)

            If findHighlight = True Then
                CallByName(findObject, StringTable.GetText877(), CallType.Let, True)
            End If

            ' The match options follow the same rule as the font flags: a False parameter leaves
            ' the setting as the 851 call left it.
            If matchCase = True Then
                CallByName(findObject, StringTable.GetString582(), CallType.Let, True)
            End If

            If matchWholeWord = True Then
                CallByName(findObject, StringTable.GetText878(), CallType.Let, True)
            End If

            If matchWildcards = True Then
                CallByName(findObject, StringTable.GetText879(), CallType.Let, True)
            End If

            If matchSoundsLike = True Then
                CallByName(findObject, StringTable.GetText880(), CallType.Let, True)
            End If

            If matchAllWordForms = True Then
                CallByName(findObject, StringTable.GetText881(), CallType.Let, True)
            End If

            ' Property 882 receives findText here, and on the next line the same property name on
            ' the 852 child receives replaceText.
            CallByName(findObject, StringTable.GetText882(), CallType.Let, findText)

            CallByName(CallByName(findObject, StringTable.GetText852(), CallType.Get), StringTable.GetText882(), CallType.Let, replaceText)

            ' These three settings (883 True, 884 set to 1, 820 True) are applied on every call,
            ' whatever the parameters say.
            CallByName(findObject, StringTable.GetText883(), CallType.Let, True)
            CallByName(findObject, StringTable.GetText884(), CallType.Let, 1)
            CallByName(findObject, StringTable.GetText820(), CallType.Let, True)

            ' This must come after the matchWholeWord block. When subscript or superscript is
            ' searched for, property 878 is forced back to False, whatever matchWholeWord asked for.
            If findSubscript = True Or findSuperscript = True Then
                CallByName(findObject, StringTable.GetText878(), CallType.Let, False)
            End If

            CallByName(findObject, StringTable.GetText885(), CallType.Method)

            ' The comparison is late bound, so member 886 must return a value that can be compared
            ' with True; otherwise it throws into the Catch.
            If CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText886(), CallType.Get) = True Then found = True

            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), StringTable.GetText887() & findText & StringTable.GetText888() & replaceText)

            ' Replacement formatting is skipped only when replaceText equals String31 and
            ' emptyReplaceFlag matches CBool of text 889; if that text does not convert to
            ' Boolean, CBool throws and the entry is marked as an error.
            If Not (replaceText = StringTable.GetString31() And emptyReplaceFlag = CBool(StringTable.GetText889())) Then

                Dim replaceFont As Object = CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText852(), CallType.Get), StringTable.GetText854(), CallType.Get)

                ' NormalTextItem is a form control read directly here. When it is checked, every
                ' replacement attribute is first written False, so only the replace cell's flags
                ' set below end up on.
                If NormalTextItem.Checked = True Then
                    CallByName(replaceFont, StringTable.GetText855(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText856(), CallType.Let, False)

                    CallByName(replaceFont, StringTable.GetText858(), CallType.Let, False)

                    CallByName(replaceFont, StringTable.GetText857(), CallType.Let, False)

                    CallByName(replaceFont, StringTable.GetText867(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText868(), CallType.Let, False)

                    CallByName(replaceFont, StringTable.GetText869(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText870(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText871(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText872(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText873(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText874(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText875(), CallType.Let, False)
                    CallByName(replaceFont, StringTable.GetText876(), CallType.Let, False)
                End If

                ' These tests mirror the find side but write to replaceFont, and underline here is
                ' written as True rather than 1.
                If replaceCell.Style.Font.Bold = True Then
                    CallByName(replaceFont, StringTable.GetText855(), CallType.Let, True)
                End If

                If replaceCell.Style.Font.Italic = True Then
                    CallByName(replaceFont, StringTable.GetText856(), CallType.Let, True)
                End If

                If replaceCell.Style.Font.Underline = True Then
                    CallByName(replaceFont, StringTable.GetText858(), CallType.Let, True)
                End If

                If replaceCell.Style.Font.Strikeout = True Then
                    CallByName(replaceFont, StringTable.GetText857(), CallType.Let, True)
                End If

                If replaceDoubleStrike = True Then
                    CallByName(replaceFont, StringTable.GetText867(), CallType.Let, True)
                End If

                If replaceHidden = True Then
                    CallByName(replaceFont, StringTable.GetText868(), CallType.Let, True)
                End If

                If replaceSmallCaps = True Then
                    CallByName(replaceFont, StringTable.GetText869(), CallType.Let, True)
                End If

                If replaceAllCaps = True Then
                    CallByName(replaceFont, StringTable.GetText870(), CallType.Let, True)
                End If

                If replaceSubscript = True Then
                    CallByName(replaceFont, StringTable.GetText871(), CallType.Let, True)
                End If

                If replaceSuperscript = True Then
                    CallByName(replaceFont, StringTable.GetText872(), CallType.Let, True)
                End If

                If replaceShadow = True Then
                    CallByName(replaceFont, StringTable.GetText873(), CallType.Let, True)
                End If

                If replaceOutline = True Then
                    CallByName(replaceFont, StringTable.GetText874(), CallType.Let, True)
                End If

                If replaceEmboss = True Then
                    CallByName(replaceFont, StringTable.GetText875(), CallType.Let, True)
                End If

                If replaceEngrave = True Then
                    CallByName(replaceFont, StringTable.GetText876(), CallType.Let, True)
                End If

                ' This uses the same two-name test as the find side: the font name is copied only
                ' when it matches neither 859 nor String576.
                If replaceCell.Style.Font.Name <> StringTable.GetText859() Then
                    If replaceCell.Style.Font.Name <> StringTable.GetString576() Then
                        CallByName(replaceFont, StringTable.GetText860(), CallType.Let, replaceCell.Style.Font.Name)
                    End If
                End If

                ' Only the first-character test is made here; there is no full-text test against
                ' 861 as on the find side, so any size whose first character differs from 862 is
                ' copied.
                If Mid(CStr(replaceCell.Style.Font.Size), 1, 1) <> StringTable.GetText862() Then
                    CallByName(replaceFont, StringTable.GetText863(), CallType.Let, replaceCell.Style.Font.Size)
                End If

                ' When keepReplaceColor is False, the replace cell's ForeColor is packed with RGB
                ' and copied with no name test, unlike the find side; when it is True, the colour
                ' on replaceFont is left untouched.
                If keepReplaceColor = False Then
                    CallByName(replaceFont, StringTable.GetText866(), CallType.Let, RGB(replaceCell.Style.ForeColor.R, replaceCell.Style.ForeColor.G, replaceCell.Style.ForeColor.B))
                End If

                ' _noHighlight mirrors noHighlight on every call that gets this far.
                If noHighlight = True Then
                    ' Writes 0 to property 891 of the document's 890 member; the other branch
                    ' writes the index looked up for the replace cell's BackColor.
                    _noHighlight = True
                    CallByName(CallByName(wordDocument, StringTable.GetText890(), CallType.Get), StringTable.GetText891(), CallType.Let, 0)
                Else
                    _noHighlight = False
                    ' The result of HighlightIndexOfColor must convert with CInt, or the
                    ' exception goes to the Catch.
                    CallByName(CallByName(wordDocument, StringTable.GetText890(), CallType.Get), StringTable.GetText891(), CallType.Let, CInt(HighlightIndexOfColor(replaceCell.Style.BackColor.ToString)))
                End If

                ' Property 877, which the find side sets for findHighlight, is set True on the
                ' replacement child whenever this block runs.
                CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText852(), CallType.Get), StringTable.GetText877(), CallType.Let, True)
            End If

            ' This pass needs replaceAllStories. Member 892 is called on member 845 with the
            ' values 1, 2 and text 893 under the argument names 894, 895 and 860, and then search
            ' member 885 runs with findText and the number 2 under the names String578 and 896.
            If replaceAllStories = True Then

                NewLateBinding.LateCall(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), Nothing, StringTable.GetText892(), New Object() {1, 2, StringTable.GetText893()}, New String() {StringTable.GetText894(), StringTable.GetText895(), StringTable.GetText860()}, Nothing, Nothing, True)
                NewLateBinding.LateCall(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), Nothing, StringTable.GetText892(), New Object() {1, 2, StringTable.GetText893()}, New String() {StringTable.GetText894(), StringTable.GetText895(), StringTable.GetText860()}, Nothing, Nothing, True)

                executeArgs = New Object() {findText, 2}
                copyBack = New Boolean() {True, False}
                ' The final True tells LateCall to ignore any return value; found is not read
                ' after this call, so its outcome does not affect the status.
                NewLateBinding.LateCall(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), Nothing, StringTable.GetText885(), executeArgs, New String() {StringTable.GetString578(), StringTable.GetText896()}, Nothing, copyBack, True)
                ' findText is ByVal, so a written-back value changes only the local copy, which
                ' the later passes and the empty-text test at the end then use.
                If copyBack(0) Then findText = CStr(executeArgs(0))
            End If

            ' Method 897 of member 845 is called after each group of passes: here, after the
            ' includeHeaderFooter group, and after the shape loop.
            CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText897(), CallType.Method)

            If includeHeaderFooter = True Then
                ' When property 901 of the 900 child of 899 of member 898 reads 1 or 2, it is set
                ' to 3; any other value is left as it is.
                If CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText898(), CallType.Get), StringTable.GetText899(), CallType.Get), StringTable.GetText900(), CallType.Get), StringTable.GetText901(), CallType.Get) = 1 Or CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText898(), CallType.Get), StringTable.GetText899(), CallType.Get), StringTable.GetText900(), CallType.Get), StringTable.GetText901(), CallType.Get) = 2 Then
                    CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText898(), CallType.Get), StringTable.GetText899(), CallType.Get), StringTable.GetText900(), CallType.Get), StringTable.GetText901(), CallType.Let, 3)
                End If
                ' Property 902 of the same chain is set to 9 for the first pass of this group and
                ' to 10 for the second, and each setting is followed by a plain 885 call, a found
                ' check and a LateCall pass with findText.
                CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText898(), CallType.Get), StringTable.GetText899(), CallType.Get), StringTable.GetText900(), CallType.Get), StringTable.GetText902(), CallType.Let, 9)
                CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText885(), CallType.Method)

                If CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText886(), CallType.Get) = True Then found = True

                executeArgs = New Object() {findText, 2}
                copyBack = New Boolean() {True, False}
                NewLateBinding.LateCall(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), Nothing, StringTable.GetText885(), executeArgs, New String() {StringTable.GetString578(), StringTable.GetText896()}, Nothing, copyBack, True)
                If copyBack(0) Then findText = CStr(executeArgs(0))

                CallByName(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText898(), CallType.Get), StringTable.GetText899(), CallType.Get), StringTable.GetText900(), CallType.Get), StringTable.GetText902(), CallType.Let, 10)
                CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText885(), CallType.Method)

                If CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText886(), CallType.Get) = True Then found = True

                executeArgs = New Object() {findText, 2}
                copyBack = New Boolean() {True, False}
                NewLateBinding.LateCall(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), Nothing, StringTable.GetText885(), executeArgs, New String() {StringTable.GetString578(), StringTable.GetText896()}, Nothing, copyBack, True)
                If copyBack(0) Then findText = CStr(executeArgs(0))
            End If

            CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText897(), CallType.Method)

            If includeTextFrames = True Then
                ' Loops over the 903 collection of member 826 with a 1-based index up to its 736
                ' count, which is read once before the first item; a count of 0 runs no passes.
                For index As Integer = 1 To CInt(CallByName(CallByName(CallByName(wordDocument, StringTable.GetText826(), CallType.Get), StringTable.GetText903(), CallType.Get), StringTable.GetText736(), CallType.Get))
                    Dim item As Object = CallByName(CallByName(wordDocument, StringTable.GetText826(), CallType.Get), StringTable.GetText903(), CallType.Get, index)
                    ' Only items whose 605 child reports 904 as True are searched; other items are
                    ' skipped without touching found.
                    If CBool(CallByName(CallByName(item, StringTable.GetString605(), CallType.Get), StringTable.GetText904(), CallType.Get)) Then
                        ' Method 844 on the item's 905 child is called before the two search
                        ' passes for that item, which then follow the same check-and-LateCall
                        ' pattern as the groups above.
                        CallByName(CallByName(CallByName(item, StringTable.GetString605(), CallType.Get), StringTable.GetText905(), CallType.Get), StringTable.GetText844(), CallType.Method)
                        CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText885(), CallType.Method)

                        If CallByName(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), StringTable.GetText886(), CallType.Get) = True Then found = True

                        executeArgs = New Object() {findText, 2}
                        copyBack = New Boolean() {True, False}
                        NewLateBinding.LateCall(CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText850(), CallType.Get), Nothing, StringTable.GetText885(), executeArgs, New String() {StringTable.GetString578(), StringTable.GetText896()}, Nothing, copyBack, True)
                        If copyBack(0) Then findText = CStr(executeArgs(0))
                    End If
                Next
            End If

            CallByName(CallByName(wordDocument, StringTable.GetText845(), CallType.Get), StringTable.GetText897(), CallType.Method)

            ' The status is chosen in priority order: an empty findText (String31 or Nothing)
            ' gives 906, then an empty replaceText, then found. For example, a find text that is
            ' set, a replace text other than String31 and found True give 911.
            If findText = StringTable.GetString31() Or findText = Nothing Then
                statusCell.Value = StringTable.GetText906()
                ' _cellValues is indexed from zero, so itemNumber 1 and rowNumber 3 write to (0,
                ' 2); it is written only when KeepResultsLogCheck on u.DialogProvider.ProgressForm
                ' is checked.
                If u.DialogProvider.ProgressForm.KeepResultsLogCheck.Checked = True Then _cellValues(itemNumber - 1, rowNumber - 1) = StringTable.GetText906()
            ElseIf replaceText = StringTable.GetString31() Or findText = Nothing Then

                ' If emptyReplaceFlag matches CBool of text 907, the cell gets 908 and nothing is
                ' logged to _cellValues; a text that does not convert throws into the Catch.
                If emptyReplaceFlag = CBool(StringTable.GetText907()) Then

                    statusCell.Value = StringTable.GetText908()

                Else

                    If found = True Then
                        ' A found entry with an empty replacement shows 909 in the cell but logs
                        ' 910 in _cellValues, the one branch where the two values differ.
                        statusCell.Value = StringTable.GetText909()
                        If u.DialogProvider.ProgressForm.KeepResultsLogCheck.Checked = True Then _cellValues(itemNumber - 1, rowNumber - 1) = StringTable.GetText910()
                    Else
                        statusCell.Value = StringTable.GetText906()
                        If u.DialogProvider.ProgressForm.KeepResultsLogCheck.Checked = True Then _cellValues(itemNumber - 1, rowNumber - 1) = StringTable.GetText906()
                    End If
                End If

            ElseIf found = True Then
                statusCell.Value = StringTable.GetText911()
                If u.DialogProvider.ProgressForm.KeepResultsLogCheck.Checked = True Then _cellValues(itemNumber - 1, rowNumber - 1) = StringTable.GetText911()
            Else
                statusCell.Value = StringTable.GetText906()
                If u.DialogProvider.ProgressForm.KeepResultsLogCheck.Checked = True Then _cellValues(itemNumber - 1, rowNumber - 1) = StringTable.GetText906()
            End If

        Catch ex As Exception
            ' An exception from any step above, including a late-bound member name that does not
            ' exist, lands here. Work on this entry stops at that point, and the document keeps
            ' whatever settings and changes were made before the failure.
            SetStatus(CurrentStatusLabel, _currentItem.SubItems(2), ex.Message)
            ' _hasError is only ever set True here; this method never clears it.
            _hasError = True

            statusCell.Value = StringTable.GetText912()
            ' Unlike the success branches, the error value 912 is written to _cellValues whether
            ' or not the results-log check is on.
            _cellValues(itemNumber - 1, rowNumber - 1) = StringTable.GetText912()

        End Try
    End Sub
End Class
