' Stand-in for the word processor that the program drives by late binding through
' CreateObject("Word.Application", ""). This is a plain stand-in, not an automation server: a
' document is the text of its file (read as UTF-8), Find/Execute searches and replaces in that
' text (match case and whole word are honoured), Found tells whether anything matched, and
' SaveAs/Save write the text back. Formatting settings (fonts, highlight, wildcards, ...) are kept
' so the callers can set them, but they are neither applied nor rendered. Only the members the
' program calls are here.

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Global.Stubs.Word

    ''' <summary>The application object; ProgId "Word.Application".</summary>
    <ComVisible(True), ProgId("Word.Application")>
    Public Class WordApplication

        Private ReadOnly _documents As WordDocuments
        Private ReadOnly _selection As WordSelection
        Private ReadOnly _options As New WordOptions
        Private ReadOnly _activeWindow As New WordWindow(Me)
        Private _fileOpenDirectory As String

        ''' <summary>The story the selection is in: 0 the main text, any other SeekView value a
        ''' header or footer story (9 header, 10 footer).</summary>
        Friend Story As Integer = 0

        Public Sub New()
            _documents = New WordDocuments(Me)
            _selection = New WordSelection(Me)
        End Sub

        Public Property Visible As Object = False

        Public ReadOnly Property Version As String
            Get
                Return "16.0"
            End Get
        End Property

        Public ReadOnly Property Documents As WordDocuments
            Get
                Return _documents
            End Get
        End Property

        ''' <summary>The last opened document that is still open, or Nothing.</summary>
        Public ReadOnly Property ActiveDocument As WordDocument
            Get
                Return _documents.Active
            End Get
        End Property

        Public ReadOnly Property Selection As WordSelection
            Get
                Return _selection
            End Get
        End Property

        Public ReadOnly Property Options As WordOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As WordWindow
            Get
                Return _activeWindow
            End Get
        End Property

        ''' <summary>Relative file names given to SaveAs are resolved against this folder.</summary>
        Public Sub ChangeFileOpenDirectory(ByVal Path As Object)
            _fileOpenDirectory = CStr(Path)
        End Sub

        ''' <summary>Closes the active document without saving; does nothing when none is open.</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            _documents.CloseActive()
            Story = 0
        End Sub

        Friend Function ResolvePath(ByVal fileName As String) As String
            If Path.IsPathRooted(fileName) Then Return fileName
            Dim folder As String = If(String.IsNullOrEmpty(_fileOpenDirectory), Directory.GetCurrentDirectory(), _fileOpenDirectory)
            Return Path.Combine(folder, fileName)
        End Function
    End Class

    <ComVisible(True)>
    Public Class WordDocuments
        Private ReadOnly _app As WordApplication
        Private ReadOnly _open As New List(Of WordDocument)

        Friend Sub New(ByVal app As WordApplication)
            _app = app
        End Sub

        Friend ReadOnly Property Active As WordDocument
            Get
                If _open.Count = 0 Then Return Nothing
                Return _open(_open.Count - 1)
            End Get
        End Property

        Friend Sub CloseActive()
            If _open.Count > 0 Then _open.RemoveAt(_open.Count - 1)
        End Sub

        ''' <summary>Reads the file as UTF-8 text and makes it the active document. Every other
        ''' argument is accepted and ignored. A file that is not valid UTF-8 (a binary .docx, for
        ''' one) is refused with an exception rather than read lossily and later written back
        ''' damaged.</summary>
        Public Function Open(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing,
                             Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal AddToRecentFiles As Object = Nothing,
                             Optional ByVal PasswordDocument As Object = Nothing, Optional ByVal PasswordTemplate As Object = Nothing,
                             Optional ByVal Revert As Object = Nothing, Optional ByVal WritePasswordDocument As Object = Nothing,
                             Optional ByVal WritePasswordTemplate As Object = Nothing, Optional ByVal Format As Object = Nothing,
                             Optional ByVal Encoding As Object = Nothing, Optional ByVal Visible As Object = Nothing) As WordDocument
            Dim fullPath As String = _app.ResolvePath(CStr(FileName))
            Dim bytes As Byte() = File.ReadAllBytes(fullPath)
            Dim preamble As Byte() = New UTF8Encoding(True).GetPreamble()
            Dim hasBom As Boolean = bytes.Length >= 3 AndAlso bytes(0) = preamble(0) AndAlso bytes(1) = preamble(1) AndAlso bytes(2) = preamble(2)
            Dim start As Integer = If(hasBom, 3, 0)
            Dim text As String = New UTF8Encoding(False, True).GetString(bytes, start, bytes.Length - start)
            Dim doc As New WordDocument(_app, fullPath, text, hasBom)
            _open.Add(doc)
            _app.Story = 0
            Return doc
        End Function

        ''' <summary>Same as Open.</summary>
        Public Function OpenNoRepairDialog(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing,
                             Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal AddToRecentFiles As Object = Nothing,
                             Optional ByVal PasswordDocument As Object = Nothing, Optional ByVal PasswordTemplate As Object = Nothing,
                             Optional ByVal Revert As Object = Nothing, Optional ByVal WritePasswordDocument As Object = Nothing,
                             Optional ByVal WritePasswordTemplate As Object = Nothing, Optional ByVal Format As Object = Nothing,
                             Optional ByVal Encoding As Object = Nothing, Optional ByVal Visible As Object = Nothing) As WordDocument
            Return Open(FileName, ConfirmConversions, [ReadOnly], AddToRecentFiles, PasswordDocument, PasswordTemplate,
                        Revert, WritePasswordDocument, WritePasswordTemplate, Format, Encoding, Visible)
        End Function
    End Class

    <ComVisible(True)>
    Public Class WordDocument
        Private ReadOnly _app As WordApplication
        Private ReadOnly _hasBom As Boolean
        Private ReadOnly _shapes As New WordShapes
        ''' <summary>Story texts: 0 is the main text; header and footer stories start empty.</summary>
        Private ReadOnly _stories As New Dictionary(Of Integer, String)

        Friend Sub New(ByVal app As WordApplication, ByVal path As String, ByVal text As String, ByVal hasBom As Boolean)
            _app = app
            FullName = path
            _hasBom = hasBom
            _stories(0) = text
        End Sub

        ''' <summary>The path the document was read from or last saved to.</summary>
        Friend Property FullName As String

        Public Property ShowSpellingErrors As Object = True
        Public Property ShowGrammaticalErrors As Object = True

        Public ReadOnly Property Shapes As WordShapes
            Get
                Return _shapes
            End Get
        End Property

        Friend Property StoryText(ByVal story As Integer) As String
            Get
                Dim text As String = Nothing
                If _stories.TryGetValue(story, text) Then Return text
                Return String.Empty
            End Get
            Set(value As String)
                _stories(story) = value
            End Set
        End Property

        ''' <summary>Writes the main text to FileName (relative names go to the folder given to
        ''' ChangeFileOpenDirectory) and makes it the document's path. The other arguments are
        ''' accepted and ignored.</summary>
        Public Sub SaveAs(ByVal FileName As Object, Optional ByVal FileFormat As Object = Nothing,
                          Optional ByVal LockComments As Object = Nothing, Optional ByVal Password As Object = Nothing,
                          Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal WritePassword As Object = Nothing,
                          Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal EmbedTrueTypeFonts As Object = Nothing,
                          Optional ByVal SaveNativePictureFormat As Object = Nothing, Optional ByVal SaveFormsData As Object = Nothing,
                          Optional ByVal SaveAsAOCELetter As Object = Nothing)
            Dim target As String = _app.ResolvePath(CStr(FileName))
            File.WriteAllText(target, StoryText(0), New UTF8Encoding(_hasBom))
            FullName = target
        End Sub

        ''' <summary>Writes the main text to the document's path.</summary>
        Public Sub Save()
            File.WriteAllText(FullName, StoryText(0), New UTF8Encoding(_hasBom))
        End Sub

        ''' <summary>Moves the selection to this document's main text.</summary>
        Public Sub [Select]()
            _app.Story = 0
        End Sub
    End Class

    ''' <summary>A plain text file has no shapes.</summary>
    <ComVisible(True)>
    Public Class WordShapes
        Public ReadOnly Property Count As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

    <ComVisible(True)>
    Public Class WordSelection
        Private ReadOnly _app As WordApplication
        Private ReadOnly _find As WordFind
        Private ReadOnly _range As New WordRange

        Friend Sub New(ByVal app As WordApplication)
            _app = app
            _find = New WordFind(app)
        End Sub

        Public ReadOnly Property Find As WordFind
            Get
                Return _find
            End Get
        End Property

        Public ReadOnly Property Range As WordRange
            Get
                Return _range
            End Get
        End Property

        ''' <summary>Moves the selection back to the main text; the arguments are ignored.</summary>
        Public Sub [GoTo](Optional ByVal What As Object = Nothing, Optional ByVal Which As Object = Nothing,
                          Optional ByVal Count As Object = Nothing, Optional ByVal Name As Object = Nothing)
            _app.Story = 0
        End Sub

        Public Sub Collapse(Optional ByVal Direction As Object = Nothing)
        End Sub
    End Class

    <ComVisible(True)>
    Public Class WordRange
        Public Property HighlightColorIndex As Object = 0
    End Class

    <ComVisible(True)>
    Public Class WordOptions
        Public Property DefaultHighlightColorIndex As Object = 7
    End Class

    <ComVisible(True)>
    Public Class WordWindow
        Private ReadOnly _pane As WordPane

        Friend Sub New(ByVal app As WordApplication)
            _pane = New WordPane(app)
        End Sub

        Public ReadOnly Property ActivePane As WordPane
            Get
                Return _pane
            End Get
        End Property
    End Class

    <ComVisible(True)>
    Public Class WordPane
        Private ReadOnly _view As WordView

        Friend Sub New(ByVal app As WordApplication)
            _view = New WordView(app)
        End Sub

        Public ReadOnly Property View As WordView
            Get
                Return _view
            End Get
        End Property
    End Class

    <ComVisible(True)>
    Public Class WordView
        Private ReadOnly _app As WordApplication
        Private _type As Integer = 3

        Friend Sub New(ByVal app As WordApplication)
            _app = app
        End Sub

        ''' <summary>The view type (1 normal, 2 outline, 3 print layout, ...); kept only.</summary>
        Public Property Type As Object
            Get
                Return _type
            End Get
            Set(value As Object)
                _type = CInt(value)
            End Set
        End Property

        ''' <summary>0 puts the selection in the main text, 9 in the header story, 10 in the
        ''' footer story (both empty for a text file).</summary>
        Public Property SeekView As Object
            Get
                Return _app.Story
            End Get
            Set(value As Object)
                _app.Story = CInt(value)
            End Set
        End Property
    End Class

    ''' <summary>Character formatting; every value is kept, none is applied.</summary>
    <ComVisible(True)>
    Public Class WordFont
        Public Property Bold As Object
        Public Property Italic As Object
        Public Property StrikeThrough As Object
        Public Property Underline As Object
        Public Property Name As Object
        Public Property Size As Object
        Public Property Color As Object
        Public Property DoubleStrikeThrough As Object
        Public Property Hidden As Object
        Public Property SmallCaps As Object
        Public Property AllCaps As Object
        Public Property Subscript As Object
        Public Property Superscript As Object
        Public Property Shadow As Object
        Public Property Outline As Object
        Public Property Emboss As Object
        Public Property Engrave As Object

        Friend Sub Reset()
            Bold = Nothing : Italic = Nothing : StrikeThrough = Nothing : Underline = Nothing
            Name = Nothing : Size = Nothing : Color = Nothing : DoubleStrikeThrough = Nothing
            Hidden = Nothing : SmallCaps = Nothing : AllCaps = Nothing : Subscript = Nothing
            Superscript = Nothing : Shadow = Nothing : Outline = Nothing : Emboss = Nothing : Engrave = Nothing
        End Sub
    End Class

    <ComVisible(True)>
    Public Class WordReplacement
        Private ReadOnly _font As New WordFont

        Public Property Text As Object = String.Empty
        Public Property Highlight As Object = False

        Public ReadOnly Property Font As WordFont
            Get
                Return _font
            End Get
        End Property

        Public Sub ClearFormatting()
            _font.Reset()
            Highlight = False
        End Sub
    End Class

    <ComVisible(True)>
    Public Class WordFind
        Private ReadOnly _app As WordApplication
        Private ReadOnly _font As New WordFont
        Private ReadOnly _replacement As New WordReplacement
        Private _found As Boolean

        Friend Sub New(ByVal app As WordApplication)
            _app = app
            ClearFormatting()
        End Sub

        Public Property Text As Object = String.Empty
        Public Property Highlight As Object
        Public Property MatchCase As Object
        Public Property MatchWholeWord As Object
        Public Property MatchWildcards As Object
        Public Property MatchSoundsLike As Object
        Public Property MatchAllWordForms As Object
        Public Property Forward As Object
        Public Property Wrap As Object
        Public Property Format As Object

        Public ReadOnly Property Font As WordFont
            Get
                Return _font
            End Get
        End Property

        Public ReadOnly Property Replacement As WordReplacement
            Get
                Return _replacement
            End Get
        End Property

        ''' <summary>Whether the last Execute matched.</summary>
        Public ReadOnly Property Found As Boolean
            Get
                Return _found
            End Get
        End Property

        ''' <summary>Resets the find font and the search switches (Text is kept).</summary>
        Public Sub ClearFormatting()
            _font.Reset()
            Highlight = False
            MatchCase = False
            MatchWholeWord = False
            MatchWildcards = False
            MatchSoundsLike = False
            MatchAllWordForms = False
            Forward = True
            Wrap = 0
            Format = False
        End Sub

        ''' <summary>Searches the story the selection is in for FindText (when given) or Text,
        ''' honouring MatchCase and MatchWholeWord. Replace = 1 replaces the first match,
        ''' Replace = 2 every match, with Replacement.Text. Returns (and Found tells) whether
        ''' anything matched. An empty search text matches nothing.</summary>
        Public Function Execute(Optional ByRef FindText As Object = Nothing, Optional ByVal Replace As Object = Nothing) As Boolean
            _found = False
            Dim doc As WordDocument = _app.ActiveDocument
            If doc Is Nothing Then Throw New InvalidOperationException("No document is open.")

            Dim pattern As String = If(FindText Is Nothing, CStr(If(Text, String.Empty)), CStr(FindText))
            If String.IsNullOrEmpty(pattern) Then Return False

            Dim story As Integer = _app.Story
            Dim source As String = doc.StoryText(story)
            Dim comparison As StringComparison = If(CBool(If(MatchCase, False)), StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim wholeWord As Boolean = CBool(If(MatchWholeWord, False))
            Dim mode As Integer = If(Replace Is Nothing, 0, CInt(Replace))
            Dim replaceWith As String = CStr(If(_replacement.Text, String.Empty))

            Dim result As New StringBuilder
            Dim copied As Integer = 0
            Dim position As Integer = 0
            Do While position <= source.Length - pattern.Length
                Dim hit As Integer = source.IndexOf(pattern, position, comparison)
                If hit < 0 Then Exit Do
                If wholeWord AndAlso Not IsWholeWord(source, hit, pattern.Length) Then
                    position = hit + 1
                    Continue Do
                End If
                _found = True
                If mode = 0 Then Exit Do
                result.Append(source, copied, hit - copied).Append(replaceWith)
                copied = hit + pattern.Length
                position = copied
                If mode = 1 Then Exit Do
            Loop

            If _found AndAlso mode <> 0 Then
                result.Append(source, copied, source.Length - copied)
                doc.StoryText(story) = result.ToString()
            End If
            Return _found
        End Function

        Private Shared Function IsWholeWord(ByVal source As String, ByVal start As Integer, ByVal length As Integer) As Boolean
            If start > 0 AndAlso Char.IsLetterOrDigit(source(start - 1)) Then Return False
            Dim after As Integer = start + length
            If after < source.Length AndAlso Char.IsLetterOrDigit(source(after)) Then Return False
            Return True
        End Function
    End Class

End Namespace
