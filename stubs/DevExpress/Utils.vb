' Stand-in for DevExpress written for SOLDEVO: shared enums and appearance settings.
Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
    End Enum

    Public Enum FormatType
        None
        Numeric
    End Enum

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    ''' <summary>Colours and font kept from the designer; ApplyTo copies the ones marked in Options onto a control.</summary>
    Public Class AppearanceObject
        Public Property BackColor As Color
        ''' <summary>
        ''' ApplyTo never uses this colour, so no gradient is painted, whereas DevExpress can blend
        ''' the background from BackColor into BackColor2.
        ''' </summary>
        Public Property BackColor2 As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Friend Sub ApplyTo(ByVal c As Control)
            If Options.UseFont AndAlso Font IsNot Nothing Then c.Font = Font
            If Options.UseBackColor Then c.BackColor = BackColor
            If Options.UseForeColor Then c.ForeColor = ForeColor
        End Sub

        Friend Sub ApplyTo(ByVal s As DataGridViewCellStyle)
            If Options.UseFont AndAlso Font IsNot Nothing Then s.Font = Font
            If Options.UseBackColor Then s.BackColor = BackColor
            If Options.UseForeColor Then s.ForeColor = ForeColor
            If Options.UseTextOptions AndAlso TextOptions.HAlignment = HorzAlignment.Center Then s.Alignment = DataGridViewContentAlignment.MiddleCenter
        End Sub
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum SummaryItemType
        Sum
    End Enum

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Office2003
    End Enum

    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle
        Public Property UseWindowsXPTheme As Boolean
    End Class

End Namespace
