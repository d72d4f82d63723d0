' Stand-in for DevExpress written for SOLDEVO: the tab control, built on the Windows Forms TabControl.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage

        Public Sub New(ByVal prevPage As XtraTabPage, ByVal page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Private isVisible As Boolean = True
        Public ReadOnly Property Appearance As New PageAppearance

        ''' <summary>False takes the page out of its tab control.</summary>
        Public Property PageVisible As Boolean
            Get
                Return isVisible
            End Get
            Set(ByVal value As Boolean)
                isVisible = value
                ' Setting PageVisible back to True does not return the page to the control here,
                ' while DevExpress shows the hidden page again.
                If Not value AndAlso Parent IsNot Nothing Then Parent.Controls.Remove(Me)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Appearance.PageClient.ApplyTo(Me)
        End Sub
    End Class

    ''' <summary>Adds each visible page once: the designer adds the pages through Controls and again here.</summary>
    Public Class XtraTabPageCollection
        Private ReadOnly owner As TabControl

        Friend Sub New(ByVal owner As TabControl)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal pages As XtraTabPage())
            For Each p As XtraTabPage In pages
                If p.PageVisible AndAlso Not owner.TabPages.Contains(p) Then owner.TabPages.Add(p)
            Next
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private initializing As Boolean
        Private shownPage As XtraTabPage
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearancePage As New PageAppearance
        Public Property HeaderAutoFill As DefaultBoolean
        Public Shadows ReadOnly Property TabPages As New XtraTabPageCollection(Me)

        ''' <summary>Raised when the user or code selects another page, not while the designer sets the control up.</summary>
        Public Event SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs)

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                SelectedTab = value
                OnSelectedIndexChanged(EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' This property is read-only here, whereas in DevExpress SelectedTabPageIndex can also be
        ''' set to switch pages.
        ''' </summary>
        Public ReadOnly Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        ''' <summary>The header font becomes the control's font; the pages keep the font they had.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            shownPage = SelectedTabPage
            If AppearancePage.Header.Options.UseFont AndAlso AppearancePage.Header.Font IsNot Nothing Then
                For Each p As TabPage In MyBase.TabPages
                    p.Font = New Font(p.Font, p.Font.Style)
                Next
                Font = AppearancePage.Header.Font
            End If
            If HeaderAutoFill = DefaultBoolean.True Then SizeMode = TabSizeMode.FillToRight
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If SelectedTabPage Is shownPage Then Return
            MyBase.OnSelectedIndexChanged(e)
            If initializing Then Return
            Dim prev As XtraTabPage = shownPage
            shownPage = SelectedTabPage
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, shownPage))
        End Sub
    End Class

End Namespace
