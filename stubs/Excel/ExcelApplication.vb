' Stands in for Microsoft Excel's automation object, CreateObject("Excel.Application"), which can't be
' had here: only the members the day report's ExcelReport (and its sheet formatting) calls. It keeps
' what is written into the cells; formatting (merge, colours, fonts, borders, alignment, page setup,
' row height) is accepted and not drawn. Made visible, it writes each sheet that holds cells as CSV
' into the "Excel" folder beside the program and says where on the console.
Namespace Excel
    ''' <summary>
    ''' Workbooks.Add makes a workbook that already holds one worksheet, and Application.Sheets
    ''' reaches the sheets of the workbook added last. Each worksheet keeps its values and number
    ''' formats in dictionaries keyed by a (column, row) point. Every Cells, Range or Rows call
    ''' builds a fresh Range over a rectangle of that sheet, and that Range reads and writes those
    ''' dictionaries.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("Excel.Application")> _
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>The sheets of the active workbook, the one added last.</summary>
        Public ReadOnly Property Sheets As Sheets
            Get
                Return Workbooks.Books.Last.Sheets
            End Get
        End Property

        Private mVisible As Boolean
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Not value Then Exit Property
                Dim Folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel")
                IO.Directory.CreateDirectory(Folder)
                For Each Book As Workbook In Workbooks.Books
                    For Each Sheet As Worksheet In Book.Sheets.List
                        If Sheet.Values.Count = 0 Then Continue For
                        Dim File As String = IO.Path.Combine(Folder, Book.Name & "-" & Sheet.Name & "-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".csv")
                        IO.File.WriteAllText(File, Sheet.Csv())
                        Console.WriteLine("Excel sheet: " & File)
                    Next
                Next
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend ReadOnly Books As New List(Of Workbook)

        Public Function Add() As Workbook
            Books.Add(New Workbook("Book" & (Books.Count + 1)))
            Return Books.Last
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Name As String
        Public ReadOnly Property Sheets As New Sheets

        Public Sub New(ByVal LName As String)
            Name = LName
            Sheets.Add()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)

        Default Public ReadOnly Property Item(ByVal Name As String) As Worksheet
            Get
                ' A name that no sheet has gives Nothing here, unlike Excel, which raises an
                ' error. A number index is looked up as if it were a name.
                Return List.Find(Function(s) String.Equals(s.Name, Name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function Add() As Worksheet
            List.Add(New Worksheet("Sheet" & (List.Count + 1)))
            Return List.Last
        End Function
    End Class

    Public Class Worksheet
        Public ReadOnly Name As String
        ''' <summary>Cell values and number formats by (column, row), both from 1.</summary>
        Friend ReadOnly Values As New Dictionary(Of Point, Object)
        Friend ReadOnly Formats As New Dictionary(Of Point, Object)
        Public ReadOnly Property PageSetup As New PageSetup

        Public Sub New(ByVal LName As String)
            Name = LName
        End Sub

        Public Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Object
            Get
                Return New Range(Me, New Point(Column, Row), New Point(Column, Row))
            End Get
            Set(ByVal value As Object)
                Cells(Row, Column).Value = value
            End Set
        End Property

        ''' <summary>An address such as "A7:F12" or "B3" (letters in either case, leading zeros allowed).</summary>
        Public ReadOnly Property Range(ByVal Address As String) As Range
            Get
                Dim Ends() As String = Address.Split(":"c)
                Return New Range(Me, CellOf(Ends(0)), CellOf(Ends(Ends.Length - 1)))
            End Get
        End Property

        Public ReadOnly Property Rows(ByVal Row As Integer) As Range
            Get
                Return New Range(Me, New Point(1, Row), New Point(16384, Row))
            End Get
        End Property

        ''' <summary>
        ''' This does nothing here, unlike Excel, which activates the sheet.
        ''' </summary>
        Public Sub [Select]()
        End Sub

        Private Shared Function CellOf(ByVal Address As String) As Point
            Dim Column As Integer = 0, i As Integer = 0
            Address = Address.Trim.ToUpperInvariant
            Do While i < Address.Length AndAlso Char.IsLetter(Address(i))
                Column = Column * 26 + AscW(Address(i)) - AscW("A"c) + 1
                i += 1
            Loop
            Return New Point(Column, CInt(Address.Substring(i)))
        End Function

        ''' <summary>
        ''' A leading apostrophe marks a value as text and is not shown; a number with a number
        ''' format is shown in it.
        ''' </summary>
        Private Function Shown(ByVal Cell As Point) As String
            Dim Value As Object = Values(Cell)
            If TypeOf Value Is String AndAlso Value.StartsWith("'") Then Return Value.Substring(1)
            If Formats.ContainsKey(Cell) AndAlso IsNumeric(Value) Then Return Format(CDbl(Value), Formats(Cell))
            Return Convert.ToString(Value)
        End Function

        Friend Function Csv() As String
            Dim Text As New Text.StringBuilder
            Dim LastColumn As Integer = Values.Keys.Max(Function(p) p.X)
            For Row As Integer = 1 To Values.Keys.Max(Function(p) p.Y)
                Dim Fields As New List(Of String)
                For Column As Integer = 1 To LastColumn
                    Dim Field As String = If(Values.ContainsKey(New Point(Column, Row)), Shown(New Point(Column, Row)), "")
                    If Field.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Field = """" & Field.Replace("""", """""") & """"
                    Fields.Add(Field)
                Next
                Text.AppendLine(String.Join(",", Fields))
            Next
            Return Text.ToString
        End Function
    End Class

    Public Class Range
        Private ReadOnly mSheet As Worksheet
        Private ReadOnly mFirst, mLast As Point
        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Font As New Font
        Public Property HorizontalAlignment As Object
        Public Property RowHeight As Object

        Friend Sub New(ByVal LSheet As Worksheet, ByVal LFirst As Point, ByVal LLast As Point)
            mSheet = LSheet
            mFirst = LFirst
            mLast = LLast
        End Sub

        Public ReadOnly Property Borders(ByVal Index As Integer) As Border
            Get
                Return New Border
            End Get
        End Property

        ''' <summary>The top-left cell's value; setting it fills every cell of the range.</summary>
        Public Property Value As Object
            Get
                ' This gives only the top-left cell's value, even for a range of many cells,
                ' unlike Excel, which returns a two-dimensional array of all of them.
                Return If(mSheet.Values.ContainsKey(mFirst), mSheet.Values(mFirst), Nothing)
            End Get
            Set(ByVal value As Object)
                For Each Cell As Point In Covered()
                    mSheet.Values(Cell) = value
                Next
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return If(mSheet.Formats.ContainsKey(mFirst), mSheet.Formats(mFirst), "General")
            End Get
            Set(ByVal value As Object)
                For Each Cell As Point In Covered()
                    mSheet.Formats(Cell) = value
                Next
            End Set
        End Property

        ''' <summary>Merged cells show the top-left value, which is the only one the callers write.</summary>
        Public Sub Merge()
        End Sub

        Private Iterator Function Covered() As IEnumerable(Of Point)
            For Row As Integer = mFirst.Y To mLast.Y
                For Column As Integer = mFirst.X To mLast.X
                    Yield New Point(Column, Row)
                Next
            Next
        End Function
    End Class

    Public Class Interior
        Public Property ColorIndex As Object
        Public Property Pattern As Object
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property Size As Object
        Public Property Name As Object
    End Class

    Public Class Border
        Public Property LineStyle As Object
    End Class

    Public Class PageSetup
        Public Property LeftMargin As Object
        Public Property RightMargin As Object
        Public Property TopMargin As Object
        Public Property BottomMargin As Object
        Public Property CenterHorizontally As Object
        Public Property PaperSize As Object
        Public Property Orientation As Object
    End Class
End Namespace
