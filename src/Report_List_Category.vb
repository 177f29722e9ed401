' Wraps the Report_List_Category.rpt Crystal Reports layout as a typed report class, and adds a
' cacheable component that hands out instances of it. The report class returns fixed resource
' names, ignores attempts to set them, and exposes its sections by position. The cached component
' answers the ICachedReport questions with constants and builds a new report on each CreateReport
' call.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class Report_List_Category
    Inherits ReportClass

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Name of the embedded report resource. The setter discards any value, so the name stays
    ''' fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Report_List_Category.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified form of ResourceName. Like the other getters here, it returns a
    ''' constant.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WelleDor.Report_List_Category.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section1 to Section5 map to indexes 0 to 4 of ReportDefinition.Sections, so they rely on the
    ''' report defining at least five sections in that order. They are hidden from the property grid
    ''' and from designer serialization.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedReport_List_Category
    Inherits Component
    Implements ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property  'IsCacheable

    ''' <summary>
    ''' False means cached instances do not share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean _
      Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default timeout, and the setter ignores new values.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan _
      Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument _
      Implements ICachedReport.CreateReport

        ' A new report is built on every call, and it is given this component's Site so it sits in
        ' the same container.
        Dim rpt As New Report_List_Category()
        rpt.Site = Me.Site
        Return rpt

    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request _
      As RequestContext) As String _
      Implements ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing, so no custom cache key is supplied for any request.
        Dim customKey As String = Nothing
        Return customKey
    End Function

End Class
