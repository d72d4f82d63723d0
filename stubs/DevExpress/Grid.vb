' Stand-in for DevExpress written for SOLDEVO: the data grid; the view reads the bound table, a DataGridView in virtual mode draws it.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' Only Equal exists here, whereas DevExpress's FormatConditionEnum also offers other
    ''' comparisons such as NotEqual, Between, Greater and Expression.
    ''' </summary>
    Public Enum FormatConditionEnum
        Equal
    End Enum

    ''' <summary>Colours a cell, or its whole row with ApplyToRow, whose Column value equals Value1.</summary>
    Public Class StyleFormatCondition
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ApplyToRow As Boolean
        Public Property Column As GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Value1 As Object
    End Class

    Public Class GridSummaryItem
        Public Property SummaryType As Data.SummaryItemType
        Public Property FieldName As String
        Public Property DisplayFormat As String
    End Class

    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        ''' <summary>
        ''' The showInGroupColumnFooter argument is ignored and no ShowInGroupColumnFooter property
        ''' exists, while DevExpress stores that column so the summary appears in its group footer.
        ''' </summary>
        Public Sub New(ByVal summaryType As Data.SummaryItemType, ByVal fieldName As String, ByVal showInGroupColumnFooter As GridColumn, ByVal displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    Public Class NavigatorButton
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>
    ''' Only the five editing buttons exist, while DevExpress's navigator also has First, Prev,
    ''' Next, Last and page buttons.
    ''' </summary>
    Public Class NavigatorButtons
        Public ReadOnly Property Append As New NavigatorButton
        Public ReadOnly Property Remove As New NavigatorButton
        Public ReadOnly Property Edit As New NavigatorButton
        Public ReadOnly Property EndEdit As New NavigatorButton
        Public ReadOnly Property CancelEdit As New NavigatorButton
    End Class

    Public Class ControlNavigator
        Public Property Name As String
        Public ReadOnly Property Buttons As New NavigatorButtons
    End Class

    ''' <summary>
    ''' Shows the rows of DataSource (a DataTable, or a DataSet with DataMember or else its first table)
    ''' through MainView. With UseEmbeddedNavigator a bar below appends and removes rows.
    ''' </summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Private ReadOnly grid As New DataGridView
        Private ReadOnly nav As New ToolStrip
        Private initializing As Boolean
        Private syncing As Boolean
        Private source As Object
        Private member As String = ""
        Private view As GridView
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public Property UseEmbeddedNavigator As Boolean

        Public Sub New()
            grid.Dock = DockStyle.Fill
            grid.VirtualMode = True
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grid.MultiSelect = False
            nav.Dock = DockStyle.Bottom
            nav.GripStyle = ToolStripGripStyle.Hidden
            nav.Visible = False
            Controls.Add(grid)
            Controls.Add(nav)
            AddHandler grid.CellValueNeeded, AddressOf CellValueNeeded
            AddHandler grid.CellValuePushed, AddressOf CellValuePushed
            AddHandler grid.CellFormatting, AddressOf CellFormatting
            AddHandler grid.CellValidating, AddressOf CellValidating
            AddHandler grid.CurrentCellChanged, AddressOf CurrentCellChanged
            AddHandler grid.CurrentCellDirtyStateChanged, AddressOf CurrentCellDirtyStateChanged
        End Sub

        Public Property DataSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Rebind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return member
            End Get
            Set(ByVal value As String)
                member = value
                Rebind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return view
            End Get
            Set(ByVal value As BaseView)
                ' The value is cast to GridView, so any other view type throws
                ' InvalidCastException here, whereas DevExpress accepts any BaseView as MainView.
                view = CType(value, GridView)
                view.GridControl = Me
                Rebind()
            End Set
        End Property

        ''' <summary>True while the grid holds the keyboard focus or is its form's active control.</summary>
        Public ReadOnly Property IsFocused As Boolean
            Get
                Dim f As Form = FindForm()
                Return ContainsFocus OrElse (f IsNot Nothing AndAlso (f.ActiveControl Is Me OrElse Contains(f.ActiveControl)))
            End Get
        End Property

        ''' <summary>
        ''' Only a DataTable or a DataSet yields rows; any other source gives Nothing and so an
        ''' empty grid, while DevExpress also binds lists and other IList or IBindingList sources.
        ''' </summary>
        Friend ReadOnly Property Table As DataTable
            Get
                Dim ds As DataSet = TryCast(source, DataSet)
                If ds Is Nothing Then Return TryCast(source, DataTable)
                If member <> "" Then Return ds.Tables(member)
                Return If(ds.Tables.Count > 0, ds.Tables(0), Nothing)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            Rebind()
        End Sub

        ''' <summary>
        ''' Columns, options and appearances are read only here, on a change of DataSource,
        ''' DataMember or MainView or at EndInit, so later edits to them show nothing until one of
        ''' these happens, unlike DevExpress, which updates the grid at once.
        ''' </summary>
        Private Sub Rebind()
            If initializing OrElse view Is Nothing Then Return
            grid.Columns.Clear()
            grid.RowHeadersVisible = view.OptionsView.ShowIndicator
            grid.AutoSizeColumnsMode = If(view.OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            grid.AllowUserToOrderColumns = view.OptionsCustomization.AllowColumnMoving
            If view.RowHeight > 0 Then grid.RowTemplate.Height = view.RowHeight
            view.Appearance.Row.ApplyTo(grid.DefaultCellStyle)
            view.Appearance.EvenRow.ApplyTo(grid.AlternatingRowsDefaultCellStyle)
            For Each c As GridColumn In view.Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex)
                Dim dc As DataGridViewColumn = If(TypeOf c.ColumnEdit Is RepositoryItemCheckEdit, New DataGridViewCheckBoxColumn(), CType(New DataGridViewTextBoxColumn(), DataGridViewColumn))
                dc.HeaderText = If(c.Caption = "", c.FieldName, c.Caption)
                dc.Width = c.Width
                dc.FillWeight = c.Width
                dc.Tag = c
                ' Clicking a header never sorts, whereas DevExpress sorts by a column when its
                ' header is clicked unless sorting is turned off.
                dc.SortMode = DataGridViewColumnSortMode.NotSortable
                dc.ReadOnly = Not (view.OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit) OrElse (c.ColumnEdit IsNot Nothing AndAlso c.ColumnEdit.ReadOnly)
                dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString
                c.AppearanceHeader.ApplyTo(dc.HeaderCell.Style)
                grid.Columns.Add(dc)
            Next
            nav.Items.Clear()
            nav.Visible = UseEmbeddedNavigator
            Dim b As NavigatorButtons = EmbeddedNavigator.Buttons
            AddNavButton("เพิ่ม", b.Append, AddressOf view.AppendRow)
            AddNavButton("ลบ", b.Remove, AddressOf view.DeleteFocusedRow)
            AddNavButton("แก้ไข", b.Edit, Sub() grid.BeginEdit(True))
            AddNavButton("ตกลง", b.EndEdit, Sub() grid.EndEdit())
            AddNavButton("ยกเลิก", b.CancelEdit, Sub() grid.CancelEdit())
            RefreshRows()
        End Sub

        Private Sub AddNavButton(ByVal text As String, ByVal button As NavigatorButton, ByVal action As Action)
            If button.Visible Then nav.Items.Add(text, Nothing, Sub() action())
        End Sub

        ''' <summary>Brings the drawn rows and the current row in line with the view.</summary>
        Friend Sub RefreshRows()
            ' Setting the current cell ends an edit, which changes the row and calls here again.
            If view Is Nothing OrElse grid.ColumnCount = 0 OrElse syncing Then Return
            syncing = True
            Try
                Dim n As Integer = view.RowCount
                If grid.RowCount <> n Then grid.RowCount = n
                Dim h As Integer = view.FocusedRowHandle
                If h < 0 OrElse h >= n Then h = -1
                If h <> If(grid.CurrentCell Is Nothing, -1, grid.CurrentCell.RowIndex) Then grid.CurrentCell = If(h < 0, Nothing, grid(0, h))
                grid.Invalidate()
            Finally
                syncing = False
            End Try
        End Sub

        Private Function ColumnAt(ByVal index As Integer) As GridColumn
            Return CType(grid.Columns(index).Tag, GridColumn)
        End Function

        Private Sub CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            Dim value As Object = view.CellValue(e.RowIndex, c.FieldName)
            Dim check As RepositoryItemCheckEdit = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
            e.Value = If(check Is Nothing, value, check.IsChecked(value))
        End Sub

        Private Sub CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            Dim check As RepositoryItemCheckEdit = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
            view.SetCellValue(e.RowIndex, c.FieldName, If(check Is Nothing, e.Value, check.ValueOf(CBool(e.Value))))
        End Sub

        Private Sub CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            For Each fc As StyleFormatCondition In view.FormatConditions
                If fc.Column IsNot Nothing AndAlso (fc.ApplyToRow OrElse fc.Column Is ColumnAt(e.ColumnIndex)) AndAlso
                    Convert.ToString(view.CellValue(e.RowIndex, fc.Column.FieldName)) = Convert.ToString(fc.Value1) Then fc.Appearance.ApplyTo(e.CellStyle)
            Next
        End Sub

        Private Sub CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
            Dim t As RepositoryItemTextEdit = TryCast(ColumnAt(e.ColumnIndex).ColumnEdit, RepositoryItemTextEdit)
            If grid.IsCurrentCellInEditMode AndAlso t IsNot Nothing AndAlso Not t.Mask.Accepts(Convert.ToString(e.FormattedValue)) Then e.Cancel = True
        End Sub

        Private Sub CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not syncing AndAlso grid.CurrentCell IsNot Nothing Then view.FocusedRowHandle = grid.CurrentCell.RowIndex
        End Sub

        ''' <summary>A ticked check box is written to the row at once.</summary>
        Private Sub CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            If grid.IsCurrentCellDirty AndAlso TypeOf grid.CurrentCell Is DataGridViewCheckBoxCell Then grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If view IsNot Nothing Then view.RaiseGotFocus()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
    End Class

    Public Class GridColumn
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public Property Caption As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public Property FieldName As String = ""
        Public Property Name As String
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)

        ''' <summary>The column showing the field, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return Find(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class GridColumnSortInfo
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As Data.ColumnSortOrder

        Public Sub New(ByVal column As GridColumn, ByVal sortOrder As Data.ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>
    ''' DevExpress also has ShowForFocusedCell, ShowForFocusedRow and ShowOnlyInEditor, and this
    ''' value is never read here.
    ''' </summary>
    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
    End Enum

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer

        Public Sub New(ByVal prevFocusedRowHandle As Integer, ByVal focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class

    Public Class OptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property GridControl As GridControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Rows of the grid's table in SortInfo order; a row handle is the row's index in that order. The
    ''' focus follows changes of the table: it goes to row 0 when the table is refilled.
    ''' </summary>
    Public Class ColumnView
        Inherits BaseView

        Private rowsView As DataView
        Private sorted As Boolean
        Private focused As Integer = GridControl.InvalidRowHandle
        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property SortInfo As New List(Of GridColumnSortInfo)
        Public ReadOnly Property FormatConditions As New List(Of StyleFormatCondition)
        Public ReadOnly Property OptionsBehavior As New OptionsBehavior

        Public Event FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)
        Public Event GotFocus As EventHandler

        ''' <summary>The table's current rows, sorted once the sort fields exist (a table set up by the designer gets its columns late).</summary>
        Friend Function Rows() As DataView
            Dim t As DataTable = If(GridControl Is Nothing, Nothing, GridControl.Table)
            If t Is Nothing Then Return Nothing
            If rowsView Is Nothing OrElse rowsView.Table IsNot t Then
                If rowsView IsNot Nothing Then RemoveHandler rowsView.ListChanged, AddressOf ListChanged
                rowsView = New DataView(t)
                sorted = False
                focused = If(rowsView.Count > 0, 0, GridControl.InvalidRowHandle)
                AddHandler rowsView.ListChanged, AddressOf ListChanged
            End If
            ' SortInfo is applied once per table, so changes made to it afterwards take no effect
            ' until the view gets a different table, unlike DevExpress, which re-sorts when
            ' SortInfo changes.
            If Not sorted AndAlso SortInfo.All(Function(s) t.Columns.Contains(s.Column.FieldName)) Then
                sorted = True
                rowsView.Sort = String.Join(",", SortInfo.Select(Function(s) "[" & s.Column.FieldName & "]" & If(s.SortOrder = Data.ColumnSortOrder.Descending, " DESC", "")))
            End If
            Return rowsView
        End Function

        Private Sub ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            Dim n As Integer = rowsView.Count
            If n = 0 Then
                SetFocused(GridControl.InvalidRowHandle)
            ElseIf e.ListChangedType = ListChangedType.Reset OrElse focused < 0 Then
                SetFocused(0)
            ElseIf focused >= n Then
                SetFocused(n - 1)
            End If
            GridControl.RefreshRows()
        End Sub

        Private Sub SetFocused(ByVal handle As Integer)
            If handle = focused Then Return
            Dim prev As Integer = focused
            focused = handle
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, handle))
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Dim v As DataView = Rows()
                Return If(v Is Nothing, 0, v.Count)
            End Get
        End Property

        ''' <summary>Setting a handle that is no row has no effect: a row stays focused while the view has rows.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Rows()
                Return focused
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= RowCount Then Return
                SetFocused(value)
                If GridControl IsNot Nothing Then GridControl.RefreshRows()
            End Set
        End Property

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return If(FocusedRowHandle >= 0, 1, 0)
            End Get
        End Property

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return CellValue(FocusedRowHandle, fieldName)
        End Function

        ''' <summary>The first handle from startRowHandle on whose value in column equals value, else GridControl.InvalidRowHandle.</summary>
        Public Function LocateByValue(ByVal startRowHandle As Integer, ByVal column As GridColumn, ByVal value As Object) As Integer
            For h As Integer = Math.Max(startRowHandle, 0) To RowCount - 1
                If Convert.ToString(CellValue(h, column.FieldName)) = Convert.ToString(value) Then Return h
            Next
            Return GridControl.InvalidRowHandle
        End Function

        Friend Function CellValue(ByVal handle As Integer, ByVal fieldName As String) As Object
            Dim v As DataView = Rows()
            If v Is Nothing OrElse handle < 0 OrElse handle >= v.Count OrElse Not v.Table.Columns.Contains(fieldName) Then Return Nothing
            Return v(handle)(fieldName)
        End Function

        Friend Sub SetCellValue(ByVal handle As Integer, ByVal fieldName As String, ByVal value As Object)
            If handle >= 0 AndAlso handle < RowCount Then Rows()(handle).Row(fieldName) = If(value, DBNull.Value)
        End Sub

        Friend Sub AppendRow()
            Dim v As DataView = Rows()
            If v Is Nothing Then Return
            Dim r As DataRow = v.Table.NewRow()
            v.Table.Rows.Add(r)
            For h As Integer = 0 To v.Count - 1
                If v(h).Row Is r Then FocusedRowHandle = h
            Next
        End Sub

        Friend Sub DeleteFocusedRow()
            If FocusedRowHandle >= 0 Then Rows()(FocusedRowHandle).Row.Delete()
        End Sub

        Friend Sub RaiseGotFocus()
            RaiseEvent GotFocus(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' DevExpress also has CellFocus and RowFullFocus, and FocusRectStyle is never read here.
    ''' </summary>
    Public Enum DrawFocusRectStyle
        None
        RowFocus
    End Enum

    Public Enum GroupFooterShowMode
        Hidden
        VisibleAlways
        VisibleIfExpanded
    End Enum

    Public Class GridViewAppearances
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class OptionsColumnLayout
        Public Property AddNewColumns As Boolean = True
    End Class

    Public Class GridOptionsLayout
        Public ReadOnly Property Columns As New OptionsColumnLayout
    End Class

    Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
    End Class

    ''' <summary>
    ''' Only ColumnAutoWidth and ShowIndicator are read, by GridControl.Rebind; the other settings
    ''' change nothing here, while in DevExpress they show or hide the footer, group panel, filter
    ''' panel and detail buttons.
    ''' </summary>
    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanel As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    ''' <summary>Grouping, footers and summaries are kept only: nothing groups.</summary>
    Public Class GridView
        Inherits ColumnView

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property ActiveFilterEnabled As Boolean = True
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public ReadOnly Property GroupSummary As New List(Of GridSummaryItem)
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsLayout As New GridOptionsLayout
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property RowHeight As Integer = -1
        Public Property ShowButtonMode As ShowButtonModeEnum
    End Class

End Namespace
