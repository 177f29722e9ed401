' Plain stand-in for Crystal Reports (CrystalDecisions.*). A report renderer is not rebuilt and the
' .rpt layouts are not read: a report keeps the text objects the code sets and the rows handed to
' SetDataSource, and CrystalReportViewer shows the report's name, those texts and the rows.
Imports System.ComponentModel

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly definition As New ReportDefinition
        Private rows As DataTable

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return definition
            End Get
        End Property

        ''' <summary>The rows handed to SetDataSource, copied as they were then.</summary>
        Public ReadOnly Property DataSource As DataTable
            Get
                Return rows
            End Get
        End Property

        ''' <summary>Takes the rows of an ADODB recordset (or a DataTable).</summary>
        Public Sub SetDataSource(ByVal source As Object)
            Dim rs = TryCast(source, ADODB.Recordset)
            Dim table = If(rs IsNot Nothing, rs.Table, TryCast(source, DataTable))
            rows = If(table Is Nothing, Nothing, table.Copy())
        End Sub

        ''' <summary>
        ''' Does nothing in this stub; in Crystal Reports it reloads the report's data.
        ''' </summary>
        Public Sub Refresh()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class ReportDefinition
        Private ReadOnly objects As New ReportObjects
        Private ReadOnly allSections As New Sections

        Public ReadOnly Property ReportObjects As ReportObjects
            Get
                Return objects
            End Get
        End Property

        Public ReadOnly Property Sections As Sections
            Get
                Return allSections
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly made As New Dictionary(Of Integer, Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                If Not made.ContainsKey(index) Then made(index) = New Section
                Return made(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

    ''' <summary>A text object for any name; the same name gives the same object.</summary>
    Public Class ReportObjects
        Private ReadOnly named As New Dictionary(Of String, TextObject)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                If Not named.ContainsKey(name) Then named(name) = New TextObject With {.Name = name}
                Return named(name)
            End Get
        End Property

        Public ReadOnly Property TextObjects As IEnumerable(Of TextObject)
            Get
                Return named.Values
            End Get
        End Property
    End Class

    Public Class ReportObject
        Public Property Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Property Text As String = ""
    End Class

End Namespace

Namespace CrystalDecisions.Shared
    Public Class ExportOptions
    End Class

    Public Class RequestContext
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

    ''' <summary>Shows the report's name, its text objects and its rows in a read-only grid.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly header As New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 80}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private source As Object

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(header)
        End Sub

        ''' <summary>
        ''' Stored but has no effect here, unlike the Crystal viewer, where it shows or hides the
        ''' group tree.
        ''' </summary>
        Public Property DisplayGroupTree As Boolean = True

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                ' Anything other than a ReportDocument is kept but shows nothing, whereas the
                ' Crystal viewer also accepts a report file path as its source.
                If report Is Nothing Then Return
                header.Text = report.GetType().Name & vbLf &
                    String.Join(vbLf, report.ReportDefinition.ReportObjects.TextObjects.Select(Function(t) t.Name & ": " & t.Text))
                grid.DataSource = report.DataSource
            End Set
        End Property

        ''' <summary>
        ''' Ignored in this stub; the Crystal viewer scales the page to the given percent.
        ''' </summary>
        Public Sub Zoom(ByVal percent As Integer)
        End Sub
    End Class

End Namespace
