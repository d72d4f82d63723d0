' Stand-in for the Crystal Reports shared types: parameters, logon details and the report cache contract.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Shared

    Public Interface IParameterField
        ReadOnly Property ParameterFieldName() As String
    End Interface

    Public Class ParameterField
        Implements IParameterField

        Public Property ParameterFieldName() As String Implements IParameterField.ParameterFieldName
        ''' <summary>
        ''' A plain list of discrete values only; in Crystal Reports, CurrentValues is a
        ''' ParameterValues collection that can also hold range values.
        ''' </summary>
        Public ReadOnly Property CurrentValues() As New List(Of ParameterDiscreteValue)
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    Public Class ParameterDiscreteValue
        Public Property Value() As Object
    End Class

    Public Class ConnectionInfo
        Public Property ServerName() As String = ""
        Public Property DatabaseName() As String = ""
        Public Property UserID() As String = ""
        Public Property Password() As String = ""
    End Class

    Public Class TableLogOnInfo
        Public ReadOnly Property ConnectionInfo() As New ConnectionInfo
    End Class

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Function CreateReport() As ReportDocument
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace
