Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper that loads the embedded report named after the class, as Report_Baby_Check does.
''' The .rpt layouts are not in the project.
''' </summary>
Public MustInherit Class EmbeddedReport
    Inherits ReportClass

    ''' <summary>
    ''' Built from the runtime type, so each subclass gets its own name without overriding:
    ''' Report_Mom_Money gives "Report_Mom_Money.rpt". Assigned values are dropped, so callers
    ''' cannot change it.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return Me.GetType().Name & ".rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True; the setter discards whatever is assigned.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Prefixes ResourceName, so Report_MomCheck gives "WelleDor.Report_MomCheck.rpt"; renaming a
    ''' subclass changes which embedded resource it asks for, and the setter is ignored as well.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WelleDor." & ResourceName
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

''' <summary>
''' Each subclass adds nothing: its class name alone chooses the layout, so it must equal the
''' embedded .rpt file's name.
''' </summary>
Public Class Report_Baby_Check_by_date
    Inherits EmbeddedReport
End Class

Public Class Report_Baby_Vaccin
    Inherits EmbeddedReport
End Class

Public Class Report_BabyVaccin_sum
    Inherits EmbeddedReport
End Class

Public Class Report_BabyVaccin_sum_Money
    Inherits EmbeddedReport
End Class

Public Class Report_Birth_Data_by_date
    Inherits EmbeddedReport
End Class

Public Class Report_Birth_Data
    Inherits EmbeddedReport
End Class

Public Class Report_Brith_Money
    Inherits EmbeddedReport
End Class

Public Class Report_Brith_Money_Nallmor
    Inherits EmbeddedReport
End Class

Public Class Report_Brith_Money_Tolls
    Inherits EmbeddedReport
End Class

Public Class Report_MomCheck_by_date
    Inherits EmbeddedReport
End Class

Public Class Report_MomCheck
    Inherits EmbeddedReport
End Class

Public Class Report_MomCheck_sum
    Inherits EmbeddedReport
End Class

Public Class Report_MomCheck_Money
    Inherits EmbeddedReport
End Class

Public Class Report_Mom_Money
    Inherits EmbeddedReport
End Class

Public Class Report_Mom_Vaccin
    Inherits EmbeddedReport
End Class
