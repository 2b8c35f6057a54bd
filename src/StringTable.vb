Namespace Global.App.Strings

    ''' <summary>
    ''' The program's texts, one getter each. Grid column names and the member names of the
    ''' late-bound automation calls live here too.
    ''' </summary>
    Friend Class StringTable

        ''' <summary>
        ''' Supplies the program's fixed texts through parameterless shared functions, each
        ''' returning its own value with no shared state, so they can be called in any order and
        ''' from any thread. All of them return string literals except GetText829 and GetText972,
        ''' which build their value from framework members at call time. Several getters return
        ''' identical text, such as GetText803 and GetText808, yet stay separate, so editing one
        ''' leaves the others unchanged. Entries used as late-bound member names, COM program IDs,
        ''' dialog filters or Word find codes are checked only at run time, so a misspelling there
        ''' compiles cleanly and fails when the call runs.
        ''' </summary>
        Friend Shared Function GetString3() As String
            Return "Version"
        End Function
        Friend Shared Function GetString31() As String
            Return ""
        End Function
        Friend Shared Function GetString114() As String
            Return "Processing files"
        End Function
        ''' <summary>
        ''' Comma-separated pattern list, unlike the semicolon-separated patterns in GetText740;
        ''' split on the comma from GetString225 it gives four entries, "*.doc", "*.docx", "*.rtf"
        ''' and "*.txt", with no surrounding spaces.
        ''' </summary>
        Friend Shared Function GetString139() As String
            Return "*.doc,*.docx,*.rtf,*.txt"
        End Function
        ''' <summary>
        ''' Extension with its leading dot, the same form Path.GetExtension returns, so
        ''' Path.GetExtension("a.docx") equals this text; a plain equality test is case-sensitive,
        ''' so "A.DOCX" would not match unless case is folded first.
        ''' </summary>
        Friend Shared Function GetString182() As String
            Return ".docx"
        End Function
        ''' <summary>
        ''' The nine entries from here through GetString212 are single camel-cased tokens with no
        ''' spaces; they match only as exact text, and GetString205 and GetText890 both return
        ''' "Options" from separate getters.
        ''' </summary>
        Friend Shared Function GetString204() As String
            Return "PresetFilter"
        End Function
        Friend Shared Function GetString205() As String
            Return "Options"
        End Function
        Friend Shared Function GetString206() As String
            Return "AddFolder"
        End Function
        Friend Shared Function GetString207() As String
            Return "AddFiles"
        End Function
        Friend Shared Function GetString208() As String
            Return "SaveList"
        End Function
        Friend Shared Function GetString209() As String
            Return "Run"
        End Function
        Friend Shared Function GetString210() As String
            Return "FilterByType"
        End Function
        Friend Shared Function GetString211() As String
            Return "FilterByName"
        End Function
        Friend Shared Function GetString212() As String
            Return "ResultsFilter"
        End Function
        Friend Shared Function GetString218() As String
            Return "No folder was chosen."
        End Function
        Friend Shared Function GetString222() As String
            Return "Adding files"
        End Function
        Friend Shared Function GetString223() As String
            Return "Choose the folder whose files you want to add."
        End Function
        Friend Shared Function GetString224() As String
            Return "Working..."
        End Function
        ''' <summary>
        ''' Bare comma with no following space, whereas GetText960 returns comma plus space; text
        ''' joined with one and split on the other keeps a leading space on each piece after the
        ''' first, so "a, b" split on "," gives "a" and " b".
        ''' </summary>
        Friend Shared Function GetString225() As String
            Return ","
        End Function
        ''' <summary>
        ''' Forward slash, distinct from GetText829, which yields the platform directory separator,
        ''' a backslash on Windows.
        ''' </summary>
        Friend Shared Function GetString227() As String
            Return "/"
        End Function
        ''' <summary>
        ''' Font family name held as text, so whether it names an installed font is only checked
        ''' when a font is built from it.
        ''' </summary>
        Friend Shared Function GetString576() As String
            Return "Arial"
        End Function
        ''' <summary>
        ''' From here through GetString618 the values are camel-cased keys: find-side names start
        ''' with "find", replace-side names with "replace", and options such as matchCase or
        ''' wildcard carry neither prefix. Keys match as exact text, so after renaming one here any
        ''' text still keyed by the old name no longer matches.
        ''' </summary>
        Friend Shared Function GetString578() As String
            Return "findText"
        End Function
        Friend Shared Function GetString579() As String
            Return "replaceText"
        End Function
        Friend Shared Function GetString580() As String
            Return "status"
        End Function
        ''' <summary>
        ''' Same text as GetText966; the two getters are independent, so a change to this key has to
        ''' be made in both for them to keep agreeing.
        ''' </summary>
        Friend Shared Function GetString581() As String
            Return "findInHighlighted"
        End Function
        Friend Shared Function GetString582() As String
            Return "matchCase"
        End Function
        Friend Shared Function GetString583() As String
            Return "matchWhole"
        End Function
        Friend Shared Function GetString584() As String
            Return "wildcard"
        End Function
        Friend Shared Function GetString585() As String
            Return "findStrike"
        End Function
        Friend Shared Function GetString586() As String
            Return "findDoubleStrike"
        End Function
        Friend Shared Function GetString587() As String
            Return "findHidden"
        End Function
        Friend Shared Function GetString588() As String
            Return "findSmallCaps"
        End Function
        Friend Shared Function GetString589() As String
            Return "findAllCaps"
        End Function
        Friend Shared Function GetString590() As String
            Return "findSubscript"
        End Function
        Friend Shared Function GetString591() As String
            Return "findSuperscript"
        End Function
        Friend Shared Function GetString592() As String
            Return "findFontName"
        End Function
        Friend Shared Function GetString593() As String
            Return "findFontSize"
        End Function
        Friend Shared Function GetString594() As String
            Return "extra"
        End Function
        Friend Shared Function GetString595() As String
            Return "replaceDoubleStrike"
        End Function
        Friend Shared Function GetString596() As String
            Return "replaceSubs"
        End Function
        Friend Shared Function GetString597() As String
            Return "replaceSupers"
        End Function
        Friend Shared Function GetString598() As String
            Return "replaceSmall"
        End Function
        Friend Shared Function GetString599() As String
            Return "replaceAll"
        End Function
        Friend Shared Function GetString600() As String
            Return "replaceHidden"
        End Function
        Friend Shared Function GetString601() As String
            Return "replaceFontName"
        End Function
        Friend Shared Function GetString602() As String
            Return "replaceFontSize"
        End Function
        Friend Shared Function GetString603() As String
            Return "mainDocument"
        End Function
        Friend Shared Function GetString604() As String
            Return "headerFooter"
        End Function
        Friend Shared Function GetString605() As String
            Return "textFrame"
        End Function
        Friend Shared Function GetString606() As String
            Return "soundLikeEnglish"
        End Function
        Friend Shared Function GetString607() As String
            Return "allForm"
        End Function
        Friend Shared Function GetString608() As String
            Return "normalize"
        End Function
        Friend Shared Function GetString609() As String
            Return "findShadow"
        End Function
        Friend Shared Function GetString610() As String
            Return "findOutline"
        End Function
        Friend Shared Function GetString611() As String
            Return "findEmboss"
        End Function
        Friend Shared Function GetString612() As String
            Return "findEngrave"
        End Function
        Friend Shared Function GetString613() As String
            Return "replaceShadow"
        End Function
        Friend Shared Function GetString614() As String
            Return "replaceOutline"
        End Function
        Friend Shared Function GetString615() As String
            Return "replaceEmboss"
        End Function
        Friend Shared Function GetString616() As String
            Return "replaceEngrave"
        End Function
        Friend Shared Function GetString617() As String
            Return "transBG"
        End Function
        Friend Shared Function GetString618() As String
            Return "empty"
        End Function
        ''' <summary>
        ''' From here on, many entries are property and method names reached by late binding: Value,
        ''' Visible and Maximum are property names, Add and Count collection member names, and each
        ''' is looked up by name only when the call executes.
        ''' </summary>
        Friend Shared Function GetText729() As String
            Return "Value"
        End Function
        Friend Shared Function GetText730() As String
            Return "Visible"
        End Function
        Friend Shared Function GetText731() As String
            Return "Maximum"
        End Function
        Friend Shared Function GetText734() As String
            Return "Add"
        End Function
        Friend Shared Function GetText736() As String
            Return "Count"
        End Function
        ''' <summary>
        ''' File dialog filter string: description and pattern alternate between bars, so this holds
        ''' two choices, documents first and all files second, and FilterIndex 1 selects the first.
        ''' Patterns inside one choice are separated by semicolons, not the commas of GetString139,
        ''' and an odd number of bar-separated parts makes the Filter setter throw an
        ''' ArgumentException.
        ''' </summary>
        Friend Shared Function GetText740() As String
            Return "Documents (*.doc;*.docx;*.rtf;*.txt)|*.doc;*.docx;*.rtf;*.txt|All files (*.*)|*.*"
        End Function
        Friend Shared Function GetText741() As String
            Return "Cancel"
        End Function
        ''' <summary>
        ''' Ends in a space so an appended count reads cleanly, for example "Files: " &amp; 12 gives
        ''' "Files: 12"; GetText745 returns the same text from a separate getter.
        ''' </summary>
        Friend Shared Function GetText742() As String
            Return "Files: "
        End Function
        ''' <summary>
        ''' GetText743 and GetText744 frame a number: "Listed " &amp; 3 &amp; " files" gives "Listed
        ''' 3 files", and the word stays plural even for one file because neither getter varies with
        ''' the count.
        ''' </summary>
        Friend Shared Function GetText743() As String
            Return "Listed "
        End Function
        Friend Shared Function GetText744() As String
            Return " files"
        End Function
        Friend Shared Function GetText745() As String
            Return "Files: "
        End Function
        ''' <summary>
        ''' The number five is fixed inside this sentence, so a different limit needs the text
        ''' changed here as well.
        ''' </summary>
        Friend Shared Function GetText746() As String
            Return "The trial version lists at most five files. Activate the program to list more."
        End Function
        Friend Shared Function GetText747() As String
            Return "Adding: "
        End Function
        ''' <summary>
        ''' Prefix that Microsoft Office gives the hidden owner files it creates beside an open
        ''' document, such as "~$report.docx"; a StartsWith test against it picks out those files.
        ''' </summary>
        Friend Shared Function GetText748() As String
            Return "~$"
        End Function
        ''' <summary>
        ''' GetText749 to GetText751 are three-character extension prefixes: a StartsWith test on
        ''' ".do" accepts both ".doc" and ".docx", and ".tx" accepts ".txt", but such a test also
        ''' accepts any other extension beginning with the same three characters.
        ''' </summary>
        Friend Shared Function GetText749() As String
            Return ".do"
        End Function
        Friend Shared Function GetText750() As String
            Return ".rt"
        End Function
        Friend Shared Function GetText751() As String
            Return ".tx"
        End Function
        Friend Shared Function GetText752() As String
            Return "Adding a folder"
        End Function
        ''' <summary>
        ''' Semicolon, the separator inside one filter choice of GetText740 and GetText756, and
        ''' distinct from the commas of GetString225 and GetText960.
        ''' </summary>
        Friend Shared Function GetText753() As String
            Return ";"
        End Function
        Friend Shared Function GetText754() As String
            Return "That folder does not exist."
        End Function
        Friend Shared Function GetText755() As String
            Return "Removing: "
        End Function
        ''' <summary>
        ''' Two-choice filter shaped like GetText740: the first choice groups four extensions in one
        ''' pattern list and the second accepts every file. GetText757 has the same two-choice shape
        ''' for plain text.
        ''' </summary>
        Friend Shared Function GetText756() As String
            Return "Spreadsheets (*.csv;*.txt;*.xls;*.xlsx)|*.csv;*.txt;*.xls;*.xlsx|All files (*.*)|*.*"
        End Function
        Friend Shared Function GetText757() As String
            Return "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        End Function
        Friend Shared Function GetText758() As String
            Return "Importing "
        End Function
        ''' <summary>
        ''' COM program ID of Excel; passed to CreateObject it creates an Excel instance, and the
        ''' call raises an exception when Excel is not registered. Workbooks, Open, Filename,
        ''' Application, ActiveSheet, Rows and Cells that follow are names from Excel's object
        ''' model, and Filename is the name of the first parameter of Workbooks.Open.
        ''' </summary>
        Friend Shared Function GetText759() As String
            Return "Excel.Application"
        End Function
        Friend Shared Function GetText760() As String
            Return "Workbooks"
        End Function
        Friend Shared Function GetText761() As String
            Return "Open"
        End Function
        Friend Shared Function GetText762() As String
            Return "Filename"
        End Function
        Friend Shared Function GetText763() As String
            Return "Application"
        End Function
        Friend Shared Function GetText764() As String
            Return "ActiveSheet"
        End Function
        Friend Shared Function GetText765() As String
            Return "Rows"
        End Function
        Friend Shared Function GetText766() As String
            Return "Words: "
        End Function
        Friend Shared Function GetText767() As String
            Return "Cells"
        End Function
        ''' <summary>
        ''' Spaced connector for progress text, for example 3 &amp; " of " &amp; 10 gives "3 of 10";
        ''' GetText770 supplies the percent sign with no leading space, as in "30%".
        ''' </summary>
        Friend Shared Function GetText768() As String
            Return " of "
        End Function
        Friend Shared Function GetText769() As String
            Return "Round"
        End Function
        Friend Shared Function GetText770() As String
            Return "%"
        End Function
        ''' <summary>
        ''' Close and Quit are object-model member names: Close applies to a single workbook or
        ''' document, while Quit ends the whole application instance.
        ''' </summary>
        Friend Shared Function GetText771() As String
            Return "Close"
        End Function
        Friend Shared Function GetText772() As String
            Return "Quit"
        End Function
        Friend Shared Function GetText773() As String
            Return "Done"
        End Function
        ''' <summary>
        ''' GetText774 to GetText789 are sixteen texts in the form System.Drawing.Color.ToString
        ''' returns for named colors, for example Color.Black.ToString() gives "Color [Black]". A
        ''' color built from ARGB values prints its components instead, such as "Color [A=255, R=0,
        ''' G=0, B=0]", so it never equals any of these even when the channels match.
        ''' </summary>
        Friend Shared Function GetText774() As String
            Return "Color [Black]"
        End Function
        Friend Shared Function GetText775() As String
            Return "Color [Blue]"
        End Function
        Friend Shared Function GetText776() As String
            Return "Color [Lime]"
        End Function
        Friend Shared Function GetText777() As String
            Return "Color [Navy]"
        End Function
        Friend Shared Function GetText778() As String
            Return "Color [DarkRed]"
        End Function
        Friend Shared Function GetText779() As String
            Return "Color [Olive]"
        End Function
        Friend Shared Function GetText780() As String
            Return "Color [Silver]"
        End Function
        Friend Shared Function GetText781() As String
            Return "Color [Gray]"
        End Function
        Friend Shared Function GetText782() As String
            Return "Color [Green]"
        End Function
        Friend Shared Function GetText783() As String
            Return "Color [Fuchsia]"
        End Function
        Friend Shared Function GetText784() As String
            Return "Color [Red]"
        End Function
        Friend Shared Function GetText785() As String
            Return "Color [Teal]"
        End Function
        Friend Shared Function GetText786() As String
            Return "Color [Aqua]"
        End Function
        Friend Shared Function GetText787() As String
            Return "Color [Purple]"
        End Function
        Friend Shared Function GetText788() As String
            Return "Color [White]"
        End Function
        Friend Shared Function GetText789() As String
            Return "Color [Yellow]"
        End Function
        ''' <summary>
        ''' Key name matching the Keys.F5 enumeration member, so [Enum].Parse(GetType(Keys), "F5")
        ''' returns Keys.F5; the caption in GetText791 is a separate text.
        ''' </summary>
        Friend Shared Function GetText790() As String
            Return "F5"
        End Function
        Friend Shared Function GetText791() As String
            Return "Run find and replace"
        End Function
        Friend Shared Function GetText792() As String
            Return "Cancel"
        End Function
        Friend Shared Function GetText793() As String
            Return "Creating the output folder..."
        End Function
        Friend Shared Function GetText794() As String
            Return "secret"
        End Function
        Friend Shared Function GetText795() As String
            Return "Opening..."
        End Function
        Friend Shared Function GetText796() As String
            Return "Processing: "
        End Function
        Friend Shared Function GetText797() As String
            Return "File: "
        End Function
        ''' <summary>
        ''' Elapsed-time units that carry their own spaces: "Done in " &amp; 2 &amp; " min " &amp; 5
        ''' &amp; " s" reads "Done in 2 min 5 s".
        ''' </summary>
        Friend Shared Function GetText798() As String
            Return " min "
        End Function
        Friend Shared Function GetText799() As String
            Return " s"
        End Function
        Friend Shared Function GetText800() As String
            Return "Done in "
        End Function
        Friend Shared Function GetText801() As String
            Return "Waiting"
        End Function
        Friend Shared Function GetText802() As String
            Return "Failed"
        End Function
        ''' <summary>
        ''' COM program ID of Word, returned identically by GetText808; CreateObject with it raises
        ''' an exception when Word is not registered.
        ''' </summary>
        Friend Shared Function GetText803() As String
            Return "Word.Application"
        End Function
        Friend Shared Function GetText804() As String
            Return ""
        End Function
        Friend Shared Function GetText805() As String
            Return "Build"
        End Function
        Friend Shared Function GetText806() As String
            Return ""
        End Function
        Friend Shared Function GetText807() As String
            Return ""
        End Function
        Friend Shared Function GetText808() As String
            Return "Word.Application"
        End Function
        Friend Shared Function GetText809() As String
            Return "This Word version cannot open .docx files."
        End Function
        Friend Shared Function GetText810() As String
            Return "Documents"
        End Function
        ''' <summary>
        ''' Format and OpenNoRepairDialog are named parameters of Word's Documents.Open; late-bound
        ''' named arguments are matched by their text, so a misspelling raises an error from Word
        ''' instead of a compile error.
        ''' </summary>
        Friend Shared Function GetText820() As String
            Return "Format"
        End Function
        Friend Shared Function GetText823() As String
            Return "OpenNoRepairDialog"
        End Function
        Friend Shared Function GetText824() As String
            Return "password"
        End Function
        Friend Shared Function GetText825() As String
            Return "Password protected"
        End Function
        ''' <summary>
        ''' ActiveDocument is the Word application's focused document, and ShowSpellingErrors and
        ''' ShowGrammaticalErrors are Boolean document properties that switch the on-screen error
        ''' marks on or off.
        ''' </summary>
        Friend Shared Function GetText826() As String
            Return "ActiveDocument"
        End Function
        Friend Shared Function GetText827() As String
            Return "ShowSpellingErrors"
        End Function
        Friend Shared Function GetText828() As String
            Return "ShowGrammaticalErrors"
        End Function
        ''' <summary>
        ''' Computed at call time rather than a literal: Path.DirectorySeparatorChar is a backslash
        ''' on Windows, so "out" &amp; this &amp; "a.docx" gives "out\a.docx".
        ''' </summary>
        Friend Shared Function GetText829() As String
            Return IO.Path.DirectorySeparatorChar.ToString()
        End Function
        Friend Shared Function GetText830() As String
            Return "_"
        End Function
        Friend Shared Function GetText831() As String
            Return "Saving..."
        End Function
        ''' <summary>
        ''' SaveAs is the Word document method that writes to a new path and format;
        ''' ChangeFileOpenDirectory is an Application method that sets the folder Word looks in for
        ''' files to open.
        ''' </summary>
        Friend Shared Function GetText832() As String
            Return "SaveAs"
        End Function
        Friend Shared Function GetText842() As String
            Return "ChangeFileOpenDirectory"
        End Function
        Friend Shared Function GetText843() As String
            Return "Clearing highlight..."
        End Function
        ''' <summary>
        ''' Select, Selection and Range name Word's selection and range members, and
        ''' HighlightColorIndex is the range property that holds a highlight color as an index
        ''' number.
        ''' </summary>
        Friend Shared Function GetText844() As String
            Return "Select"
        End Function
        Friend Shared Function GetText845() As String
            Return "Selection"
        End Function
        Friend Shared Function GetText846() As String
            Return "Range"
        End Function
        Friend Shared Function GetText847() As String
            Return "HighlightColorIndex"
        End Function
        Friend Shared Function GetText848() As String
            Return "Save"
        End Function
        ''' <summary>
        ''' Save writes a document back to its current path, while Saved is the document flag Word
        ''' clears when content changes; setting it to True makes Word treat the document as
        ''' unchanged when it is closed.
        ''' </summary>
        Friend Shared Function GetText849() As String
            Return "Saved"
        End Function
        ''' <summary>
        ''' Find names a range's Find object and Replacement its replace-side counterpart;
        ''' ClearFormatting on either removes formatting conditions left from an earlier search,
        ''' which otherwise carry into the next Execute on the same object.
        ''' </summary>
        Friend Shared Function GetText850() As String
            Return "Find"
        End Function
        Friend Shared Function GetText851() As String
            Return "ClearFormatting"
        End Function
        Friend Shared Function GetText852() As String
            Return "Replacement"
        End Function
        Friend Shared Function GetText853() As String
            Return "Finding: "
        End Function
        ''' <summary>
        ''' Font and the property names that follow, such as Bold, Italic, StrikeThrough, Underline,
        ''' Name, Size, Color and the others through Engrave, are properties of Word's Font object
        ''' as reached from Find.Font or Replacement.Font.
        ''' </summary>
        Friend Shared Function GetText854() As String
            Return "Font"
        End Function
        Friend Shared Function GetText855() As String
            Return "Bold"
        End Function
        Friend Shared Function GetText856() As String
            Return "Italic"
        End Function
        Friend Shared Function GetText857() As String
            Return "StrikeThrough"
        End Function
        Friend Shared Function GetText858() As String
            Return "Underline"
        End Function
        ''' <summary>
        ''' Parenthesised texts, here and in GetText861, that cannot be a real font name or a
        ''' numeric size, so a value equal to one of them can be told apart from an actual choice.
        ''' </summary>
        Friend Shared Function GetText859() As String
            Return "(font)"
        End Function
        Friend Shared Function GetText860() As String
            Return "Name"
        End Function
        Friend Shared Function GetText861() As String
            Return "(size)"
        End Function
        ''' <summary>
        ''' Numeric values held as strings, as here and in GetText865 and GetText974; CSng("9")
        ''' yields 9, and converting any non-numeric text this way throws an InvalidCastException.
        ''' </summary>
        Friend Shared Function GetText862() As String
            Return "9"
        End Function
        Friend Shared Function GetText863() As String
            Return "Size"
        End Function
        Friend Shared Function GetText864() As String
            Return "Black"
        End Function
        Friend Shared Function GetText865() As String
            Return "0"
        End Function
        Friend Shared Function GetText866() As String
            Return "Color"
        End Function
        Friend Shared Function GetText867() As String
            Return "DoubleStrikeThrough"
        End Function
        Friend Shared Function GetText868() As String
            Return "Hidden"
        End Function
        Friend Shared Function GetText869() As String
            Return "SmallCaps"
        End Function
        Friend Shared Function GetText870() As String
            Return "AllCaps"
        End Function
        Friend Shared Function GetText871() As String
            Return "Subscript"
        End Function
        Friend Shared Function GetText872() As String
            Return "Superscript"
        End Function
        Friend Shared Function GetText873() As String
            Return "Shadow"
        End Function
        Friend Shared Function GetText874() As String
            Return "Outline"
        End Function
        Friend Shared Function GetText875() As String
            Return "Emboss"
        End Function
        Friend Shared Function GetText876() As String
            Return "Engrave"
        End Function
        ''' <summary>
        ''' Highlight is the Find property for matching highlighted text; MatchWholeWord,
        ''' MatchWildcards, MatchSoundsLike and MatchAllWordForms are Boolean search options on the
        ''' same object.
        ''' </summary>
        Friend Shared Function GetText877() As String
            Return "Highlight"
        End Function
        Friend Shared Function GetText878() As String
            Return "MatchWholeWord"
        End Function
        Friend Shared Function GetText879() As String
            Return "MatchWildcards"
        End Function
        Friend Shared Function GetText880() As String
            Return "MatchSoundsLike"
        End Function
        Friend Shared Function GetText881() As String
            Return "MatchAllWordForms"
        End Function
        ''' <summary>
        ''' Text, Forward and Wrap are Find properties for the search string, the direction and what
        ''' happens at the end of the range; Execute runs the search and returns True when it finds
        ''' a match.
        ''' </summary>
        Friend Shared Function GetText882() As String
            Return "Text"
        End Function
        Friend Shared Function GetText883() As String
            Return "Forward"
        End Function
        Friend Shared Function GetText884() As String
            Return "Wrap"
        End Function
        Friend Shared Function GetText885() As String
            Return "Execute"
        End Function
        ''' <summary>
        ''' Found is also the Find property that reports whether the last Execute matched;
        ''' GetText909 and GetText910 return the same word from separate getters.
        ''' </summary>
        Friend Shared Function GetText886() As String
            Return "Found"
        End Function
        ''' <summary>
        ''' Framing text for a replacement step: "Replacing: " &amp; "a" &amp; " with " &amp; "b"
        ''' gives "Replacing: a with b".
        ''' </summary>
        Friend Shared Function GetText887() As String
            Return "Replacing: "
        End Function
        Friend Shared Function GetText888() As String
            Return " with "
        End Function
        ''' <summary>
        ''' Boolean held as text; CBool("True") gives True, and GetText907 returns the same text
        ''' independently.
        ''' </summary>
        Friend Shared Function GetText889() As String
            Return "True"
        End Function
        Friend Shared Function GetText890() As String
            Return "Options"
        End Function
        ''' <summary>
        ''' Property of Word's Options object, reached through the name in GetText890, that sets
        ''' which highlight color Word applies when a replacement turns highlighting on.
        ''' </summary>
        Friend Shared Function GetText891() As String
            Return "DefaultHighlightColorIndex"
        End Function
        ''' <summary>
        ''' GoTo moves a selection or range; What and Which are the names of its first two
        ''' parameters, choosing the kind of item and the direction or position to go to.
        ''' </summary>
        Friend Shared Function GetText892() As String
            Return "GoTo"
        End Function
        Friend Shared Function GetText893() As String
            Return "1"
        End Function
        Friend Shared Function GetText894() As String
            Return "What"
        End Function
        Friend Shared Function GetText895() As String
            Return "Which"
        End Function
        ''' <summary>
        ''' Replace is the name of Find.Execute's parameter that chooses between replacing one match
        ''' and replacing all, and Collapse shrinks a range or selection to its start or end point.
        ''' </summary>
        Friend Shared Function GetText896() As String
            Return "Replace"
        End Function
        Friend Shared Function GetText897() As String
            Return "Collapse"
        End Function
        ''' <summary>
        ''' ActiveWindow, ActivePane and View lead to the view of the focused pane; its Type sets
        ''' the view kind and SeekView moves editing into headers, footers or back to the main
        ''' document.
        ''' </summary>
        Friend Shared Function GetText898() As String
            Return "ActiveWindow"
        End Function
        Friend Shared Function GetText899() As String
            Return "ActivePane"
        End Function
        Friend Shared Function GetText900() As String
            Return "View"
        End Function
        Friend Shared Function GetText901() As String
            Return "Type"
        End Function
        Friend Shared Function GetText902() As String
            Return "SeekView"
        End Function
        ''' <summary>
        ''' Shapes, HasText and TextRange lead from a document's shapes to their text: a shape's
        ''' text frame reports through HasText whether it holds text, and TextRange is the range
        ''' containing that text.
        ''' </summary>
        Friend Shared Function GetText903() As String
            Return "Shapes"
        End Function
        Friend Shared Function GetText904() As String
            Return "HasText"
        End Function
        Friend Shared Function GetText905() As String
            Return "TextRange"
        End Function
        ''' <summary>
        ''' Result words such as Not found, Removed, Found and Replaced come from separate getters,
        ''' and a plain equality comparison against any of them is exact and case-sensitive.
        ''' </summary>
        Friend Shared Function GetText906() As String
            Return "Not found"
        End Function
        Friend Shared Function GetText907() As String
            Return "True"
        End Function
        Friend Shared Function GetText908() As String
            Return "Removed"
        End Function
        Friend Shared Function GetText909() As String
            Return "Found"
        End Function
        Friend Shared Function GetText910() As String
            Return "Found"
        End Function
        Friend Shared Function GetText911() As String
            Return "Replaced"
        End Function
        Friend Shared Function GetText912() As String
            Return "Error"
        End Function
        Friend Shared Function GetText913() As String
            Return "There are no files to process. Add some files first."
        End Function
        ''' <summary>
        ''' Single punctuation marks: the colon of GetText915 is not allowed in Windows file names,
        ''' while the hyphen here is.
        ''' </summary>
        Friend Shared Function GetText914() As String
            Return "-"
        End Function
        Friend Shared Function GetText915() As String
            Return ":"
        End Function
        Friend Shared Function GetText916() As String
            Return "No suffix is set, so the original files will be overwritten. Do you want to go on?"
        End Function
        Friend Shared Function GetText917() As String
            Return "Overwrite original files"
        End Function
        ''' <summary>
        ''' GetText918 to GetText945 are special-character codes of Word's Find and Replace, each
        ''' starting with a caret; ^p stands for a paragraph mark, ^t for a tab and ^^ for a literal
        ''' caret. Word reads them, so in a .NET string they are only plain characters.
        ''' </summary>
        Friend Shared Function GetText918() As String
            Return "^p"
        End Function
        Friend Shared Function GetText919() As String
            Return "^t"
        End Function
        Friend Shared Function GetText920() As String
            Return "^#"
        End Function
        Friend Shared Function GetText921() As String
            Return "^$"
        End Function
        Friend Shared Function GetText922() As String
            Return "^?"
        End Function
        Friend Shared Function GetText923() As String
            Return "^^"
        End Function
        Friend Shared Function GetText924() As String
            Return "^%"
        End Function
        Friend Shared Function GetText925() As String
            Return "^v"
        End Function
        Friend Shared Function GetText926() As String
            Return "^n"
        End Function
        Friend Shared Function GetText927() As String
            Return "^+"
        End Function
        Friend Shared Function GetText928() As String
            Return "^="
        End Function
        Friend Shared Function GetText929() As String
            Return "^e"
        End Function
        Friend Shared Function GetText930() As String
            Return "^d"
        End Function
        Friend Shared Function GetText931() As String
            Return "^f"
        End Function
        Friend Shared Function GetText932() As String
            Return "^g"
        End Function
        Friend Shared Function GetText933() As String
            Return "^l"
        End Function
        Friend Shared Function GetText934() As String
            Return "^m"
        End Function
        Friend Shared Function GetText935() As String
            Return "^~"
        End Function
        Friend Shared Function GetText936() As String
            Return "^s"
        End Function
        Friend Shared Function GetText937() As String
            Return "^-"
        End Function
        Friend Shared Function GetText938() As String
            Return "^b"
        End Function
        Friend Shared Function GetText939() As String
            Return "^w"
        End Function
        ''' <summary>
        ''' These four use Word's caret-zero form, a caret followed by a decimal character code,
        ''' which Word reads as the character with that code.
        ''' </summary>
        Friend Shared Function GetText940() As String
            Return "^0169"
        End Function
        Friend Shared Function GetText941() As String
            Return "^0174"
        End Function
        Friend Shared Function GetText942() As String
            Return "^0153"
        End Function
        Friend Shared Function GetText943() As String
            Return "^0167"
        End Function
        Friend Shared Function GetText944() As String
            Return "^c"
        End Function
        Friend Shared Function GetText945() As String
            Return "^&"
        End Function
        Friend Shared Function GetText946() As String
            Return "Do you want to exit the program?"
        End Function
        Friend Shared Function GetText947() As String
            Return "Exit"
        End Function
        Friend Shared Function GetText948() As String
            Return "There are no results to show yet."
        End Function
        Friend Shared Function GetText949() As String
            Return "Do you want to close the program?"
        End Function
        Friend Shared Function GetText950() As String
            Return "Found text will be removed, so the replace text is cleared and turned off."
        End Function
        Friend Shared Function GetText951() As String
            Return "The file list is empty. Add some files first."
        End Function
        Friend Shared Function GetText952() As String
            Return "Select one or more files in the list first."
        End Function
        Friend Shared Function GetText953() As String
            Return "Remove all files from the list?"
        End Function
        Friend Shared Function GetText954() As String
            Return "Clear the list"
        End Function
        Friend Shared Function GetText955() As String
            Return "The file list is already empty."
        End Function
        Friend Shared Function GetText956() As String
            Return "Clear all find formatting?"
        End Function
        Friend Shared Function GetText957() As String
            Return "Find formatting"
        End Function
        Friend Shared Function GetText958() As String
            Return "Clear all replace formatting?"
        End Function
        Friend Shared Function GetText959() As String
            Return "Replace formatting"
        End Function
        ''' <summary>
        ''' Comma followed by a space, so String.Join(", ", {"a", "b"}) gives "a, b".
        ''' </summary>
        Friend Shared Function GetText960() As String
            Return ", "
        End Function
        Friend Shared Function GetText961() As String
            Return "Matched: "
        End Function
        Friend Shared Function GetText962() As String
            Return "No files have been listed yet. Add some files first."
        End Function
        Friend Shared Function GetText963() As String
            Return "No files match, so the list is left as it was."
        End Function
        Friend Shared Function GetText964() As String
            Return "#"
        End Function
        Friend Shared Function GetText965() As String
            Return "The replace text is turned off while found text is set to be removed."
        End Function
        Friend Shared Function GetText966() As String
            Return "findInHighlighted"
        End Function
        Friend Shared Function GetText967() As String
            Return "Type the text to find first."
        End Function
        Friend Shared Function GetText968() As String
            Return "There are no rows to save."
        End Function
        ''' <summary>
        ''' Two-choice dialog filter for files with the .frl extension; GetText973 returns the same
        ''' text separately, so the two filters drift apart if only one is edited.
        ''' </summary>
        Friend Shared Function GetText969() As String
            Return "Word lists (*.frl)|*.frl|All files (*.*)|*.*"
        End Function
        ''' <summary>
        ''' Bar character, the separator between filter parts in the dialog filters above, so it
        ''' cannot appear inside a single description or pattern of those filters.
        ''' </summary>
        Friend Shared Function GetText970() As String
            Return "|"
        End Function
        Friend Shared Function GetText971() As String
            Return "Saved"
        End Function
        ''' <summary>
        ''' Only a line feed, not the carriage return and line feed pair that Environment.NewLine
        ''' gives on Windows; splitting "a" &amp; vbCrLf &amp; "b" on it leaves "a" &amp; vbCr and
        ''' "b", so a trailing carriage return has to be trimmed.
        ''' </summary>
        Friend Shared Function GetText972() As String
            Return ControlChars.Lf
        End Function
        Friend Shared Function GetText973() As String
            Return "Word lists (*.frl)|*.frl|All files (*.*)|*.*"
        End Function
        Friend Shared Function GetText974() As String
            Return "0"
        End Function
        ''' <summary>
        ''' Same text as GetText1211; "Software" is the name of the standard key under both
        ''' HKEY_CURRENT_USER and HKEY_LOCAL_MACHINE in the Windows registry.
        ''' </summary>
        Friend Shared Function GetText1012() As String
            Return "Software"
        End Function
        Friend Shared Function GetText1173() As String
            Return " "
        End Function
        Friend Shared Function GetText1174() As String
            Return "A"
        End Function
        Friend Shared Function GetText1175() As String
            Return "3"
        End Function
        Friend Shared Function GetText1176() As String
            Return "C"
        End Function
        Friend Shared Function GetText1177() As String
            Return "7"
        End Function
        Friend Shared Function GetText1178() As String
            Return "E"
        End Function
        Friend Shared Function GetText1179() As String
            Return "2"
        End Function
        Friend Shared Function GetText1180() As String
            Return "B"
        End Function
        Friend Shared Function GetText1181() As String
            Return "5"
        End Function
        Friend Shared Function GetText1182() As String
            Return "D"
        End Function
        Friend Shared Function GetText1183() As String
            Return "F"
        End Function
        Friend Shared Function GetText1184() As String
            Return "4"
        End Function
        Friend Shared Function GetText1185() As String
            Return "8"
        End Function
        Friend Shared Function GetText1186() As String
            Return "6"
        End Function
        ''' <summary>
        ''' Two zero characters; as a custom numeric format, 7.ToString("00") gives "07".
        ''' </summary>
        Friend Shared Function GetText1187() As String
            Return "00"
        End Function
        ''' <summary>
        ''' Prefix of the Windows device path that names a physical disk by its number.
        ''' </summary>
        Friend Shared Function GetText1188() As String
            Return "\\.\PhysicalDrive"
        End Function
        ''' <summary>
        ''' WQL query for WMI: the WHERE clause drops adapters that have no MAC address, yet a
        ''' machine can still return several rows, one for each adapter that has one, so any single
        ''' value taken from it depends on enumeration order.
        ''' </summary>
        Friend Shared Function GetText1189() As String
            Return "SELECT MACAddress FROM Win32_NetworkAdapter WHERE MACAddress IS NOT NULL"
        End Function
        Friend Shared Function GetText1190() As String
            Return "MACAddress"
        End Function
        ''' <summary>
        ''' Win32_Processor is the WMI class for processors, and CpuStatus and ProcessorId are two
        ''' of its properties; a machine with more than one processor returns one instance for each.
        ''' </summary>
        Friend Shared Function GetText1191() As String
            Return "Win32_Processor"
        End Function
        Friend Shared Function GetText1192() As String
            Return "CpuStatus"
        End Function
        Friend Shared Function GetText1193() As String
            Return "ProcessorId"
        End Function
        Friend Shared Function GetText1194() As String
            Return "http://"
        End Function
        Friend Shared Function GetText1195() As String
            Return "/api/"
        End Function
        ''' <summary>
        ''' Accept and X-Api-Key are HTTP header names, and application/json is a media type that
        ''' GetText1199 returns again from a separate getter.
        ''' </summary>
        Friend Shared Function GetText1196() As String
            Return "Accept"
        End Function
        Friend Shared Function GetText1197() As String
            Return "application/json"
        End Function
        Friend Shared Function GetText1198() As String
            Return "X-Api-Key"
        End Function
        Friend Shared Function GetText1199() As String
            Return "application/json"
        End Function
        ''' <summary>
        ''' Braces and the field names Status, Error and Data are JSON text pieces; JSON field names
        ''' are case-sensitive, so "Status" does not match "status".
        ''' </summary>
        Friend Shared Function GetText1201() As String
            Return "{"
        End Function
        Friend Shared Function GetText1202() As String
            Return "Status"
        End Function
        Friend Shared Function GetText1203() As String
            Return "Error"
        End Function
        Friend Shared Function GetText1204() As String
            Return "Data"
        End Function
        Friend Shared Function GetText1205() As String
            Return "}"
        End Function
        ''' <summary>
        ''' Upper-case placeholder text that contains letters beyond F, so it can never be mistaken
        ''' for a hexadecimal identifier.
        ''' </summary>
        Friend Shared Function GetText1206() As String
            Return "UNKNOWN"
        End Function
        ''' <summary>
        ''' LicenseKey, MacId, ProcId and DiskId are field names that differ from the WMI property
        ''' names MACAddress and ProcessorId, so a value read under one name has to be written under
        ''' the other rather than shared under one key.
        ''' </summary>
        Friend Shared Function GetText1207() As String
            Return "LicenseKey"
        End Function
        Friend Shared Function GetText1208() As String
            Return "MacId"
        End Function
        Friend Shared Function GetText1209() As String
            Return "ProcId"
        End Function
        Friend Shared Function GetText1210() As String
            Return "DiskId"
        End Function
        Friend Shared Function GetText1211() As String
            Return "Software"
        End Function
        ''' <summary>
        ''' Confirmation for clearing the find/replace pair list, a separate text from GetText953,
        ''' which asks about clearing the file list.
        ''' </summary>
        Friend Shared Function GetText1212() As String
            Return "Remove all find/replace pairs from the list?"
        End Function

    End Class

End Namespace
