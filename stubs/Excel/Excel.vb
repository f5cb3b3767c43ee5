' Stand-in for Microsoft Excel, which is a host program that cannot be had here (see README).
' It holds only the members the program calls. A sheet keeps what it is given: values, number
' formats, colours, merges, borders, protection and pasted pictures. When the application is made
' visible, each sheet's values are written beside the program as a tab-separated text file
' (Excel_<book>_<sheet>.txt), so a user can see what Excel would show.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
        xlColorIndexNone = -4142
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Private _visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property ActiveWorkbook As Workbook

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If value Then
                    For Each Book As Workbook In Workbooks.Items
                        For Each Sheet As Worksheet In Book.Sheets.Items
                            Sheet.WriteText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel_" & Book.Name & "_" & Sheet.Name & ".txt"))
                        Next
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application
        Public ReadOnly Items As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Public Function Add() As Workbook
            Dim Book As New Workbook(_app, "Book" & (Items.Count + 1))
            Book.Sheets.Add()
            Items.Add(Book)
            _app.ActiveWorkbook = Book
            Return Book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Application As Application
        Public ReadOnly Property Name As String
        Public ReadOnly Property Sheets As Sheets
        Public Property ActiveSheet As Object

        Friend Sub New(ByVal app As Application, ByVal bookName As String)
            Application = app
            Name = bookName
            Sheets = New Sheets(Me)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _book As Workbook
        Private _made As Integer
        Public ReadOnly Items As New List(Of Worksheet)

        Friend Sub New(ByVal book As Workbook)
            _book = book
        End Sub

        ''' <summary>Adds a sheet in front of the active one and makes it active, as Excel does.</summary>
        Public Function Add() As Object
            _made += 1
            Dim Sheet As New Worksheet(_book.Application, "Sheet" & _made)
            Dim At As Integer = Items.IndexOf(TryCast(_book.ActiveSheet, Worksheet))
            Items.Insert(Math.Max(At, 0), Sheet)
            _book.ActiveSheet = Sheet
            Return Sheet
        End Function
    End Class

    Public Class Worksheet
        Public ReadOnly Property Application As Application
        Public ReadOnly Property Name As String
        Public ReadOnly Values As New Dictionary(Of Long, Object)
        Public ReadOnly Formats As New Dictionary(Of Long, Range)
        ''' <summary>Every range and column the program has asked for, with what it set on them.</summary>
        Public ReadOnly Ranges As New List(Of Range)
        Public ReadOnly Pictures As New List(Of KeyValuePair(Of Range, Object))
        Public Property ProtectedWith As String
        Public Property ProtectContents As Boolean

        Friend Sub New(ByVal app As Application, ByVal sheetName As String)
            Application = app
            Name = sheetName
        End Sub

        Friend Shared Function Key(ByVal row As Integer, ByVal col As Integer) As Long
            Return CLng(row) * 100000 + col
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Cell1 As Object) As Range
            Get
                Ranges.Add(Excel.Range.Parse(Me, CStr(Cell1)))
                Return Ranges(Ranges.Count - 1)
            End Get
        End Property

        Public ReadOnly Property Columns(ByVal ColumnIndex As Object) As Range
            Get
                Dim Ends() As String = CStr(ColumnIndex).Split(":"c)
                Return Range(Ends(0) & "1:" & Ends(1) & "1048576")
            End Get
        End Property

        Public Sub Protect(Optional ByVal Password As Object = Nothing, Optional ByVal DrawingObjects As Object = Nothing, Optional ByVal Contents As Object = Nothing, Optional ByVal Scenarios As Object = Nothing, Optional ByVal UserInterfaceOnly As Object = Nothing)
            ProtectedWith = CStr(Password)
            ProtectContents = Contents Is Nothing OrElse CBool(Contents)
        End Sub

        ''' <summary>Pastes the clipboard's picture with its top-left corner at Destination.</summary>
        Public Sub Paste(Optional ByVal Destination As Object = Nothing)
            Pictures.Add(New KeyValuePair(Of Range, Object)(CType(Destination, Range), System.Windows.Forms.Clipboard.GetImage()))
        End Sub

        ''' <summary>
        ''' The text Excel shows in a cell: a number in the number format of the cell, or else of the
        ''' last range holding it; text as it is.
        ''' </summary>
        Public Function Text(ByVal row As Integer, ByVal col As Integer) As String
            Dim V As Object = Nothing
            If Not Values.TryGetValue(Key(row, col), V) OrElse V Is Nothing Then Return ""
            Dim NF As Object = Nothing
            Dim F As Range = Nothing
            For Each R As Range In Ranges
                If R.NumberFormat IsNot Nothing AndAlso row >= R.Row AndAlso row <= R.LastRow AndAlso col >= R.Column AndAlso col <= R.LastColumn Then NF = R.NumberFormat
            Next
            If Formats.TryGetValue(Key(row, col), F) AndAlso F.NumberFormat IsNot Nothing Then NF = F.NumberFormat
            If Not TypeOf V Is String AndAlso NF IsNot Nothing Then Return Format(V, CStr(NF))
            Return CStr(V)
        End Function

        Friend Sub WriteText(ByVal file As String)
            Dim LastRow, LastCol As Integer
            For Each K As Long In Values.Keys
                LastRow = Math.Max(LastRow, CInt(K \ 100000))
                LastCol = Math.Max(LastCol, CInt(K Mod 100000))
            Next
            Using SW As New StreamWriter(file, False, System.Text.Encoding.UTF8)
                For Row As Integer = 1 To LastRow
                    Dim Line(LastCol - 1) As String
                    For Col As Integer = 1 To LastCol
                        Line(Col - 1) = Text(Row, Col)
                    Next
                    SW.WriteLine(String.Join(vbTab, Line))
                Next
            End Using
        End Sub
    End Class

    Public Class Range
        Public ReadOnly Property Worksheet As Worksheet
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property LastRow As Integer
        Public ReadOnly Property LastColumn As Integer
        Public Property NumberFormat As Object
        Public Property HorizontalAlignment As Object
        Public Property ColumnWidth As Object
        Public Property MergeCells As Object
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property Border As New Borders

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Worksheet = sheet
            Row = Math.Min(row1, row2)
            Column = Math.Min(col1, col2)
            LastRow = Math.Max(row1, row2)
            LastColumn = Math.Max(col1, col2)
        End Sub

        ''' <summary>Reads an A1 address such as "B2", "b3:e13" or "i2:m53".</summary>
        Friend Shared Function Parse(ByVal sheet As Worksheet, ByVal address As String) As Range
            Dim Parts() As String = address.ToUpperInvariant().Split(":"c)
            Dim R(1), C(1) As Integer
            For N As Integer = 0 To 1
                Dim A As String = Parts(Math.Min(N, Parts.Length - 1))
                Dim P As Integer = 0
                While P < A.Length AndAlso Char.IsLetter(A(P))
                    C(N) = C(N) * 26 + (AscW(A(P)) - AscW("A"c) + 1)
                    P += 1
                End While
                R(N) = CInt(A.Substring(P))
            Next
            Return New Range(sheet, R(0), C(0), R(1), C(1))
        End Function

        ''' <summary>The cell at RowIndex, ColumnIndex counted from this range's top-left cell.</summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Dim R As Integer = Row + CInt(RowIndex) - 1
                Dim C As Integer = Column + CInt(If(ColumnIndex, 1)) - 1
                Dim Key As Long = Worksheet.Key(R, C)
                Dim Cell As Range = Nothing
                If Not Worksheet.Formats.TryGetValue(Key, Cell) Then
                    Cell = New Range(Worksheet, R, C, R, C)
                    Worksheet.Formats(Key) = Cell
                End If
                Return Cell
            End Get
            Set(ByVal value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim V As Object = Nothing
                Worksheet.Values.TryGetValue(Worksheet.Key(Row, Column), V)
                Return V
            End Get
            Set(ByVal value As Object)
                ' Like Excel, text that reads as a number is kept as a number.
                If TypeOf value Is String AndAlso IsNumeric(value) Then value = CDbl(value)
                For R As Integer = Row To LastRow
                    For C As Integer = Column To LastColumn
                        Worksheet.Values(Worksheet.Key(R, C)) = value
                    Next
                Next
            End Set
        End Property

        ''' <summary>Draws a box around the range; the later box wins on shared edges.</summary>
        Public Function BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As Object = Nothing, Optional ByVal ColorIndex As Object = Nothing, Optional ByVal Color As Object = Nothing) As Object
            Border.LineStyle = If(LineStyle, 1)
            Border.Weight = Weight
            Border.ColorIndex = ColorIndex
            Return True
        End Function
    End Class

    Public Class Font
        Public Property Color As Object
    End Class

    Public Class Borders
        Public Property LineStyle As Object
        Public Property Weight As Object
        Public Property ColorIndex As Object
    End Class

End Namespace
