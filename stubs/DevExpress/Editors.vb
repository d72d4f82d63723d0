' Stand-in for DevExpress written for SOLDEVO: editors built on the Windows Forms text box, combo box, button and panel.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
        RegEx
    End Enum

    Public Enum AutoCompleteType
        None
    End Enum

    Public Class MaskProperties
        Public Property MaskType As MaskType
        Public Property EditMask As String = ""
        Public Property AutoComplete As AutoCompleteType
        ''' <summary>
        ''' BeepOnError, IgnoreMaskBlank, ShowPlaceHolders and AutoComplete are stored, but nothing
        ''' here reads them, so unlike in DevExpress they change nothing.
        ''' </summary>
        Public Property BeepOnError As Boolean
        Public Property IgnoreMaskBlank As Boolean = True
        Public Property ShowPlaceHolders As Boolean = True

        ''' <summary>A numeric mask lets only digits be typed, and a "f" mask also one decimal point.</summary>
        Friend Function AcceptsKey(ByVal c As Char, ByVal text As String) As Boolean
            ' Unlike a DevExpress numeric mask, this one allows no minus sign or group separator
            ' and enforces no digit limit: only control keys, digits and one point for "f" masks
            ' pass.
            If MaskType <> MaskType.Numeric OrElse Char.IsControl(c) OrElse Char.IsDigit(c) Then Return True
            Return c = "."c AndAlso EditMask.StartsWith("f") AndAlso Not text.Contains(".")
        End Function

        ''' <summary>A regular-expression mask accepts an empty text or one that it matches as a whole.</summary>
        Friend Function Accepts(ByVal text As String) As Boolean
            ' The regular-expression mask is checked only when the editor is validated, not
            ' keystroke by keystroke as in DevExpress, so any text can be typed before leaving the
            ' editor.
            Return MaskType <> MaskType.RegEx OrElse text = "" OrElse Regex.IsMatch(text, "^(?:" & EditMask & ")$")
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum HeaderClickMode
        AutoSearch
    End Enum

    Public Enum SearchMode
        OnlyInPopup
    End Enum

    Public Enum StyleIndeterminate
        Unchecked
    End Enum

    Public Enum TextEditStyles
        Standard
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines

        Public Sub New(Optional ByVal kind As ButtonPredefines = ButtonPredefines.Combo, Optional ByVal caption As String = "", Optional ByVal width As Integer = -1, Optional ByVal enabled As Boolean = True, Optional ByVal visible As Boolean = True, Optional ByVal isLeft As Boolean = False, Optional ByVal imageAlignment As HorzAlignment = HorzAlignment.Center, Optional ByVal image As Image = Nothing)
            ' Only the kind is kept; caption, width, enablement, visibility, side and image are
            ' ignored, though DevExpress applies them to the button.
            Me.Kind = kind
        End Sub
    End Class

    ''' <summary>One field shown in a LookUpEdit's list; Width shares out the list's width.</summary>
    Public Class LookUpColumnInfo
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer

        ''' <summary>
        ''' Format type and string, visibility, alignment and sort order are ignored here;
        ''' DevExpress applies them to the column.
        ''' </summary>
        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer, ByVal formatType As FormatType, ByVal formatString As String, ByVal visible As Boolean, ByVal alignment As HorzAlignment, ByVal sortOrder As Data.ColumnSortOrder)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Editor settings; Owner is the editor control they belong to, Nothing in a grid column.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Friend Owner As Control
        Private isReadOnly As Boolean
        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Property [ReadOnly] As Boolean
            Get
                Return isReadOnly
            End Get
            Set(ByVal value As Boolean)
                isReadOnly = value
                If TypeOf Owner Is TextBoxBase Then CType(Owner, TextBoxBase).ReadOnly = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New MaskProperties

        Public Property Enabled As Boolean
            Get
                Return Owner Is Nothing OrElse Owner.Enabled
            End Get
            Set(ByVal value As Boolean)
                If Owner IsNot Nothing Then Owner.Enabled = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New List(Of EditorButton)
    End Class

    ''' <summary>A check box in a grid column: ticking writes ValueChecked, clearing writes ValueUnchecked (Nothing stores DBNull).</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Property NullStyle As StyleIndeterminate
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property ValueGrayed As Object

        Friend Function IsChecked(ByVal value As Object) As Boolean
            Return Convert.ToString(value) = Convert.ToString(ValueChecked)
        End Function

        Friend Function ValueOf(ByVal checked As Boolean) As Object
            Return If(checked, ValueChecked, If(ValueUnchecked, DBNull.Value))
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItem

        Public Property AllowNullInput As DefaultBoolean
        Public Property AutoSearchColumnIndex As Integer
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public ReadOnly Property Columns As New List(Of LookUpColumnInfo)
        Public Property DataSource As Object
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public Property HeaderClickMode As HeaderClickMode
        Public Property NullText As String = ""
        Public Property SearchMode As SearchMode

        Friend Function Rows() As DataView
            If TypeOf DataSource Is DataTable Then Return CType(DataSource, DataTable).DefaultView
            Return TryCast(DataSource, DataView)
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Public ReadOnly Property Buttons As New List(Of EditorButton)

        ''' <summary>
        ''' Items and TextEditStyle go through the owning ComboBox, so a RepositoryItemComboBox with
        ''' no Owner, as in a grid column, throws; a DevExpress repository item keeps its own items.
        ''' </summary>
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return CType(Owner, ComboBox).Items
            End Get
        End Property

        ''' <summary>HideTextEditor makes the list pick-only.</summary>
        Public Property TextEditStyle As TextEditStyles
            Get
                Return If(CType(Owner, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList, TextEditStyles.HideTextEditor, TextEditStyles.Standard)
            End Get
            Set(ByVal value As TextEditStyles)
                CType(Owner, ComboBox).DropDownStyle = If(value = TextEditStyles.HideTextEditor, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Friend Module EnterKey
        ''' <summary>Enter moves the focus to the next control once the KeyDown handlers have seen it, unless they moved the focus themselves.</summary>
        Sub MoveOnEnter(ByVal c As Control, ByVal e As KeyEventArgs, ByVal enabled As Boolean)
            If Not enabled OrElse e.KeyCode <> Keys.Enter OrElse e.Handled OrElse Not c.ContainsFocus Then Return
            e.SuppressKeyPress = True
            Dim f As Form = c.FindForm()
            If f IsNot Nothing Then f.SelectNextControl(c, True, True, True, True)
        End Sub
    End Module

    Public Class TextEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New RepositoryItemTextEdit
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            Properties.Owner = Me
        End Sub

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Properties.Appearance.ApplyTo(Me)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, e, EnterMoveNextControl)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Properties.Mask.AcceptsKey(e.KeyChar, Text) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>A text its mask refuses keeps the focus here.</summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            If Not Properties.Mask.Accepts(Text) Then e.Cancel = True
            MyBase.OnValidating(e)
        End Sub
    End Class

    ''' <summary>An editable drop-down over the rows of Properties.DataSource; the list shows the fields of Properties.Columns.</summary>
    Public Class LookUpEdit
        Inherits ComboBox

        Public ReadOnly Property Properties As New RepositoryItemLookUpEdit
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            Properties.Owner = Me
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        ''' <summary>The ValueMember field of the row whose DisplayMember field is the text, else Nothing.</summary>
        Public ReadOnly Property EditValue As Object
            Get
                ' Unlike DevExpress, where EditValue can be set and holds the value itself, here
                ' it is read-only and found by matching the text against DisplayMember, so with
                ' duplicate display texts the first row wins.
                Dim rows As DataView = Properties.Rows()
                If rows Is Nothing OrElse Properties.DisplayMember = "" OrElse Properties.ValueMember = "" Then Return Nothing
                For Each r As DataRowView In rows
                    If Convert.ToString(r(Properties.DisplayMember)) = Text Then Return r(Properties.ValueMember)
                Next
                Return Nothing
            End Get
        End Property

        Public Sub ClosePopup()
            DroppedDown = False
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Properties.Appearance.ApplyTo(Me)
        End Sub

        ''' <summary>The list is filled before a click or Alt+Down opens it: Windows Forms opens no list that has no items.</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            FillList()
            MyBase.OnMouseDown(e)
        End Sub

        Private Sub FillList()
            Dim typed As String = Text
            BeginUpdate()
            Items.Clear()
            Dim rows As DataView = Properties.Rows()
            If rows IsNot Nothing AndAlso Properties.DisplayMember <> "" Then
                For Each r As DataRowView In rows
                    Items.Add(New LookUpRow(r, Convert.ToString(r(Properties.DisplayMember))))
                Next
            End If
            DropDownWidth = Math.Max(Width, 120 * Properties.Columns.Count)
            EndUpdate()
            Text = typed
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim row As DataRowView = CType(Items(e.Index), LookUpRow).Row
                Dim total As Integer = Math.Max(1, Properties.Columns.Sum(Function(c) c.Width))
                Dim x As Single = e.Bounds.X
                For Each c As LookUpColumnInfo In Properties.Columns
                    Dim w As Single = e.Bounds.Width * c.Width / total
                    Dim text As String = If(row.Row.Table.Columns.Contains(c.FieldName), Convert.ToString(row(c.FieldName)), "")
                    TextRenderer.DrawText(e.Graphics, text, e.Font, New Rectangle(CInt(x), e.Bounds.Y, CInt(w), e.Bounds.Height), e.ForeColor, TextFormatFlags.EndEllipsis)
                    x += w
                Next
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Down AndAlso e.Alt Then FillList()
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, e, EnterMoveNextControl)
        End Sub

        Private Class LookUpRow
            Public ReadOnly Row As DataRowView
            Private ReadOnly display As String

            Public Sub New(ByVal row As DataRowView, ByVal display As String)
                Me.Row = row
                Me.display = display
            End Sub

            Public Overrides Function ToString() As String
                Return display
            End Function
        End Class
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox

        Public ReadOnly Property Properties As New RepositoryItemComboBox

        Public Sub New()
            Properties.Owner = Me
        End Sub

        Public Property EditValue As Object
            Get
                Return If(SelectedItem, Text)
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Nothing opens it, so it stays hidden.</summary>
    Public Class PopupContainerControl
        Inherits PanelControl

        Public Sub New()
            Visible = False
        End Sub
    End Class

    ''' <summary>
    ''' A plain Windows Forms form; no DevExpress skinning is applied.
    ''' </summary>
    Public Class XtraForm
        Inherits Form
    End Class

End Namespace
