' Stand-in for the Crystal Reports engine: reads a plain-text report definition embedded beside the report class.
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private _definition As ReportDefinition
        Private _data As DataDefinition
        Friend Title As String = ""
        Friend TableName As String = ""
        Friend Sql As String = ""
        Friend DataSource As DataSet

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            DataSource = dataSet
        End Sub

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Load()
                Return _definition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Load()
                Return _data
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing, so a plain ReportDocument gets an empty definition with no sections or
        ''' parameters; Crystal Reports' ReportDocument instead loads a report file passed to its
        ''' Load method.
        ''' </summary>
        Friend Overridable Function OpenDefinition() As Stream
            Return Nothing
        End Function

        ' Lines are Key=Value (Title, Table, Section, Parameter); "SQL=" takes the rest of the file.
        Friend Sub Load()
            If _definition IsNot Nothing Then Return
            Dim definition As New ReportDefinition
            Dim data As New DataDefinition
            Dim stream As Stream = OpenDefinition()
            If stream IsNot Nothing Then
                Dim lines As String()
                Using reader As New StreamReader(stream)
                    lines = reader.ReadToEnd().Replace(vbCr, "").Split(CChar(vbLf))
                End Using
                For i As Integer = 0 To lines.Length - 1
                    Dim at As Integer = lines(i).IndexOf("=")
                    If lines(i).StartsWith("#") OrElse at < 0 Then Continue For
                    Dim value As String = lines(i).Substring(at + 1).Trim()
                    Select Case lines(i).Substring(0, at).Trim()
                        Case "Title" : Title = value
                        Case "Table" : TableName = value
                        Case "Section" : definition.Sections.Add(New Section(value))
                        Case "Parameter"
                            Dim field As New ParameterField
                            field.ParameterFieldName = value
                            data.ParameterFields.Add(field)
                        Case "SQL"
                            Sql = (value & vbLf & String.Join(vbLf, lines, i + 1, lines.Length - i - 1)).Trim()
                            Exit For
                    End Select
                Next
            End If
            _data = data
            _definition = definition
        End Sub

        ''' <summary>Releases the loaded definition and data; a later use loads the definition again.</summary>
        Public Sub Close()
            _definition = Nothing
            _data = Nothing
            DataSource = Nothing
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String

        Friend Overrides Function OpenDefinition() As Stream
            Dim assembly As Reflection.Assembly = [GetType]().Assembly
            For Each name As String In assembly.GetManifestResourceNames()
                If name = ResourceName OrElse name.EndsWith("." & ResourceName) Then Return assembly.GetManifestResourceStream(name)
            Next
            Throw New FileNotFoundException("Report definition not found: " & ResourceName)
        End Function
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections() As New List(Of Section)
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields() As New List(Of IParameterField)
    End Class

    Public Class Section
        Public ReadOnly Property Name() As String

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

End Namespace
