' Declares the application's main window class and its own entry point: Main starts the Windows
' Forms message loop on a new Form1, the constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container. The fields hold a
' tabbed layout, a DevExpress grid with its columns and in-place editors, text and lookup editors,
' option checkboxes, a SQL Server connection and an in-memory DataSet, plus a login form and a
' server-selection form that exist from the moment Form1 is constructed. Two plain string fields
' carry state shared by the class: an INI file path and UserDEP. With Option Strict Off, this file
' allows late binding and implicit narrowing conversions.
Option Strict Off
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlTypes
Imports System.Drawing.Color
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The path is relative, so it resolves against the process's current working directory, which
    ''' is not always the folder of the executable.
    ''' </summary>
    Private INIPATH As String = ".\CFG_MULTISERVER.INI"
    ''' <summary>
    ''' Starts as "normal"; nothing in this file assigns it a different value.
    ''' </summary>
    Private UserDEP As String = "normal"
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for COM-based features such
    ''' as the clipboard, drag-and-drop and common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run blocks until this form closes, so closing Form1 ends the program.
        Application.Run(New Form1())
    End Sub

    ''' <summary>
    ''' Field initializers, including the New on Login_Form and FormSelectServer, run before
    ''' InitializeComponent, so both secondary forms already exist while the controls are being
    ''' built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True only when called through Dispose(); from a finalizer it is False and
    ''' managed objects must not be touched.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when no designer component needed a container, so this
            ' check prevents a NullReferenceException.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base Form always releases its window handle and controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container that the designer registers components in; disposing it disposes each of them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Created once with Form1 and reused; with WithEvents, any Handles clauses for it detach
    ''' automatically if the field is reassigned.
    ''' </summary>
    Friend WithEvents Login_Form As New LoginForm

    Friend WithEvents FormSelectServer As New SelectServerForm
    ''' <summary>
    ''' The XtraTabPage fields are pages of this tab control.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CbxOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colREPORT_DP_FLAG As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are shared editor definitions that grid columns use through ColumnEdit; one
    ''' item can serve several columns, so changing its settings affects every column that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents CbxIsReportDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colDELETE_FLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BtnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnTransOut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LueDepartCode As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colCANCEL_FLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents CbxTransfered As System.Windows.Forms.CheckBox
    Friend WithEvents TbxPurchaseCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnEditAssetGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents tbxLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LueAssetGroup As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents colEND_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents TbxEndDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents colBEGIN_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents TbxFirstUsedate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' GridControl1 hosts GridView1, and the col fields are GridView columns; each column shows
    ''' data by its FieldName, not by the name of its field here.
    ''' </summary>
    Friend WithEvents GridControl1 As GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TbxRemark As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Declared WithEvents, so the class can handle connection events such as StateChange or
    ''' InfoMessage with Handles clauses.
    ''' </summary>
    Friend WithEvents sqlconn As SqlConnection
    Friend WithEvents LblServer As System.Windows.Forms.Label
    Friend WithEvents TbxREF As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' DataSet1, DataTable1 and the DataColumn fields form an in-memory table; its rows exist only
    ''' in memory until other code writes them through sqlconn.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Price, quantity and date values are entered in plain TextEdit controls, so they arrive as
    ''' text and any numeric or date parsing is up to the code that reads them.
    ''' </summary>
    Friend WithEvents TbxPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents TbxQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents TbxModel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents TbxDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxAssetCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxACCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents BtnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents colAC_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colASSET_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPURCHASE_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDESCRIPTION As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMODEL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQTY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents colPRICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREMARK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CbxOption5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxOption4 As System.Windows.Forms.CheckBox
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents BtnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CbxOption3 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BtnOption As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' OptionPanel is an ordinary WinForms Panel that sits alongside BtnOption and BtnCloseOption
    ''' among the form's fields.
    ''' </summary>
    Friend WithEvents OptionPanel As System.Windows.Forms.Panel
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents BtnCloseOption As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TbxBuyDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxLife As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TbxExpireDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents colBUYDATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEXPIREDATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLIFE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' CbxOption1 to CbxOption5 are standard WinForms CheckBoxes rather than DevExpress editors, so
    ''' their state is read through Checked or CheckState.
    ''' </summary>
    Friend WithEvents CbxOption2 As System.Windows.Forms.CheckBox

#End Region

End Class
