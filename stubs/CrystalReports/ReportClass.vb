' Stand-in for Crystal Reports' report engine (CrystalDecisions.CrystalReports.Engine), a renderer that
' can't be had here. No .rpt file is read: a report job (report file, selection formula and the texts
' and formulas set) is written as plain text. Printing puts that text into the "Printer" folder beside
' the program and says where on the console; ExportToDisk writes it to the file asked for.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class TextObject
        Public Property Text As String = ""
    End Class

    Public Class NamedItems
        Private ReadOnly mItems As New Dictionary(Of String, TextObject)(StringComparer.OrdinalIgnoreCase)
        Public Function Item(ByVal Name As String) As TextObject
            If Not mItems.ContainsKey(Name) Then mItems(Name) = New TextObject
            Return mItems(Name)
        End Function
        Friend Function Lines(ByVal Caption As String) As String
            Dim s As String = ""
            For Each k In mItems.Keys
                s &= Caption & " " & k & ": " & mItems(k).Text & Environment.NewLine
            Next
            Return s
        End Function
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New NamedItems
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New NamedItems
    End Class

    Public Class ReportClass
        Public Property FileName As String = ""
        Public Property RecordSelectionFormula As String = ""
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition

        ''' <summary>The report job as text: what a renderer would be asked to produce.</summary>
        Public Function JobText() As String
            Return "Report: " & IO.Path.GetFileName(FileName.Replace("\", "/")) & Environment.NewLine &
                   "Selection: " & RecordSelectionFormula & Environment.NewLine &
                   ReportDefinition.ReportObjects.Lines("Text") & DataDefinition.FormulaFields.Lines("Formula")
        End Function

        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim Folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printer")
            IO.Directory.CreateDirectory(Folder)
            Dim Job As String = IO.Path.Combine(Folder, IO.Path.GetFileNameWithoutExtension(FileName.Replace("\", "/")) & "-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".txt")
            For i As Integer = 1 To Math.Max(nCopies, 1)
                IO.File.AppendAllText(Job, JobText())
            Next
            Console.WriteLine("Printed: " & Job)
        End Sub

        Public Sub ExportToDisk(ByVal formatType As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            IO.File.WriteAllText(fileName, JobText())
            Console.WriteLine("Exported: " & fileName)
        End Sub
    End Class
End Namespace

Namespace CrystalDecisions.Shared
    Public Enum ExportFormatType
        NoFormat = 0
        CrystalReport = 1
        RichText = 2
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
    End Enum
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows the report job that a renderer would draw.</summary>
    Public Class CrystalReportViewer
        Inherits TextBox
        Private mSource As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
            Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 10)
        End Sub

        Public Property ReportSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value
                Text = If(value Is Nothing, "", value.JobText().Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
            End Set
        End Property
    End Class
End Namespace
