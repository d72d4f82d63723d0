' Typed wrapper over the embedded report definition Report_AssetGroup.rpt.
Public Class Report_AssetGroup
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Report_AssetGroup.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub
End Class
