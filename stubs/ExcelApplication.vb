' Stand-in for the spreadsheet application that ImportWordsFromFile drives by late binding
' through CreateObject("Excel.Application", ""). This is a plain stand-in, not an automation
' server: a workbook is one sheet read from a comma- or tab-separated text file (a line that holds
' a tab is split on tabs, any other line on commas; no quoting rules). Only the members
' ImportWordsFromFile calls are here.

Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Stubs.Excel

    ''' <summary>The application object; ProgId "Excel.Application".</summary>
    <ComVisible(True), ProgId("Excel.Application")>
    Public Class ExcelApplication
        Private ReadOnly _workbooks As ExcelWorkbooks

        Public Sub New()
            _workbooks = New ExcelWorkbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As ExcelWorkbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>The sheet of the last opened workbook, or Nothing.</summary>
        Public ReadOnly Property ActiveSheet As ExcelSheet
            Get
                If _workbooks.Last Is Nothing Then Return Nothing
                Return _workbooks.Last.Sheet
            End Get
        End Property

        Public Sub Quit()
        End Sub
    End Class

    <ComVisible(True)>
    Public Class ExcelWorkbooks
        Private ReadOnly _app As ExcelApplication

        Friend Sub New(ByVal app As ExcelApplication)
            _app = app
        End Sub

        Friend Property Last As ExcelWorkbook

        ''' <summary>Reads the text file into one sheet and returns its workbook.</summary>
        Public Function Open(ByVal Filename As Object) As ExcelWorkbook
            Dim rows As New List(Of String())
            For Each line As String In File.ReadAllLines(CStr(Filename))
                rows.Add(line.Split(If(line.Contains(ControlChars.Tab), ControlChars.Tab, ","c)))
            Next
            Last = New ExcelWorkbook(_app, New ExcelSheet(rows))
            Return Last
        End Function
    End Class

    <ComVisible(True)>
    Public Class ExcelWorkbook
        Private ReadOnly _app As ExcelApplication

        Friend Sub New(ByVal app As ExcelApplication, ByVal sheet As ExcelSheet)
            _app = app
            Me.Sheet = sheet
        End Sub

        Friend ReadOnly Property Sheet As ExcelSheet

        Public ReadOnly Property Application As ExcelApplication
            Get
                Return _app
            End Get
        End Property

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    <ComVisible(True)>
    Public Class ExcelSheet
        Private ReadOnly _rows As List(Of String())
        Private ReadOnly _rowsObject As ExcelRows

        Friend Sub New(ByVal rows As List(Of String()))
            _rows = rows
            _rowsObject = New ExcelRows(rows.Count)
        End Sub

        Public ReadOnly Property Rows As ExcelRows
            Get
                Return _rowsObject
            End Get
        End Property

        ''' <summary>The cell at a 1-based row and column; its Value is "" beyond the data.</summary>
        Public ReadOnly Property Cells(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As ExcelCell
            Get
                Dim r As Integer = CInt(RowIndex) - 1
                Dim c As Integer = CInt(ColumnIndex) - 1
                Dim value As String = String.Empty
                If r >= 0 AndAlso r < _rows.Count AndAlso c >= 0 AndAlso c < _rows(r).Length Then value = _rows(r)(c)
                Return New ExcelCell(value)
            End Get
        End Property
    End Class

    <ComVisible(True)>
    Public Class ExcelRows
        Private ReadOnly _count As Integer

        Friend Sub New(ByVal count As Integer)
            _count = count
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _count
            End Get
        End Property
    End Class

    <ComVisible(True)>
    Public Class ExcelCell
        Private ReadOnly _value As String

        Friend Sub New(ByVal value As String)
            _value = value
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return _value
            End Get
        End Property
    End Class

End Namespace
