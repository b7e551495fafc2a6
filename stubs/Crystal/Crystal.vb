' Stand-in for the Crystal Reports runtime (a renderer that can't be had here): a report keeps the
' path, data table and parameter values it is given and renders them as plain text; the viewer
' shows that text and PrintToPrinter writes it to standard output. No .rpt file is read.
Imports System.ComponentModel
Imports System.Text

Namespace CrystalDecisions.Shared
    Public Interface IParameterField
    End Interface

    Public Enum PaperSize
        DefaultPaperSize = 0
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class PrintOptions
        Public Property PrinterName As String = ""
        ''' <summary>
        ''' Stored here, but nothing reads it, whereas in Crystal Reports it sets the paper the
        ''' report prints on.
        ''' </summary>
        Public Property PaperSize As CrystalDecisions.Shared.PaperSize
    End Class

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class ParameterField
        Implements CrystalDecisions.Shared.IParameterField
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public ReadOnly Property Name As String
        Public Property Value As Object
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New List(Of ParameterField)
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Private FileName As String = ""
        Private DataSource As DataTable

        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
            DataDefinition.ParameterFields.Clear()
            DataSource = Nothing
        End Sub

        Public Sub SetDataSource(ByVal table As DataTable)
            DataSource = table
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            Dim field As ParameterField = DataDefinition.ParameterFields.Find(Function(p) p.Name = name)
            If field Is Nothing Then
                field = New ParameterField(name)
                DataDefinition.ParameterFields.Add(field)
            End If
            field.Value = value
        End Sub

        ''' <summary>The report as plain text: its file, each parameter, then the data table's columns and rows.</summary>
        Public Function RenderText() As String
            Dim text As New StringBuilder
            text.AppendLine("[" & IO.Path.GetFileName(FileName.Replace("\", "/")) & "]")
            For Each field As ParameterField In DataDefinition.ParameterFields
                text.AppendLine(field.Name & ": " & Convert.ToString(field.Value))
            Next
            If DataSource IsNot Nothing Then
                Dim names As New List(Of String)
                For Each column As DataColumn In DataSource.Columns
                    names.Add(column.ColumnName)
                Next
                text.AppendLine(String.Join(vbTab, names))
                For Each row As DataRow In DataSource.Rows
                    Dim cells As New List(Of String)
                    For Each item As Object In row.ItemArray
                        cells.Add(Convert.ToString(item).Trim)
                    Next
                    text.AppendLine(String.Join(vbTab, cells))
                Next
            End If
            Return text.ToString
        End Function

        ''' <summary>
        ''' The collated, startPageN and endPageN arguments are ignored, and every copy is the whole
        ''' text. Crystal Reports prints only the given page range, collated as asked.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            For copy As Integer = 1 To nCopies
                ' PrinterName only labels the output here, whereas in Crystal Reports it chooses
                ' the printer that receives the report.
                Console.Out.WriteLine("--- " & If(PrintOptions.PrinterName = "", "default printer", PrintOptions.PrinterName) & " ---")
                Console.Out.Write(RenderText())
            Next
            Console.Out.Flush()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String = ""
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows the text of the report given as ReportSource.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
                                                  .WordWrap = False, .Dock = DockStyle.Fill}
        Private source As Object

        Public Sub New()
            Controls.Add(page)
        End Sub

        ''' <summary>
        ''' Stored but never read, so no refresh button appears or hides, unlike the real viewer's
        ''' toolbar.
        ''' </summary>
        Public Property ShowRefreshButton As Boolean = True

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Render()
            End Set
        End Property

        ''' <summary>The report is drawn again when the viewer is shown, so parameters set after ReportSource appear.</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then Render()
        End Sub

        Private Sub Render()
            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(source, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            page.Text = If(report Is Nothing, "", report.RenderText().Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
        End Sub
    End Class
End Namespace
