' Typed wrapper over the embedded report definition BarCodeSticker.rpt.
Public Class BarCodeSticker
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "BarCodeSticker.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub
End Class
