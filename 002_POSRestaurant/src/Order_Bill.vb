' Holds the fields and lifetime code of a Windows Forms bill window: group boxes, panels, labels,
' text boxes for total, discount and net amount, command buttons, and two grids whose column
' fields come in matching sets ending in _l and _r. Helper objects and data tables are created
' with each instance, before the constructor body runs. The constructor builds the controls
' through InitializeComponent, and Dispose frees the component container before the base form's
' own cleanup. Public fields such as tbname, lot, page_ord, min_ord, max_ord and flag_free can be
' set by other code on the instance.
Imports System.IO
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports System

Imports System.Text 'for Read text file
Imports System.Convert
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_Bill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, methods with Handles clauses attach to their
    ''' events, and the handlers follow the control when a field is reassigned.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel_b As System.Windows.Forms.Panel
    Friend WithEvents Panel_L As System.Windows.Forms.Panel
    Friend WithEvents Panel_total As System.Windows.Forms.Panel
    Friend WithEvents Panel_r As System.Windows.Forms.Panel
    Friend WithEvents Panel_command As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_discount As System.Windows.Forms.TextBox
    Friend WithEvents t_total As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid_bill As System.Windows.Forms.DataGridView
    Friend WithEvents bt_addall_money As System.Windows.Forms.Button
    Friend WithEvents bt_add_money As System.Windows.Forms.Button
    Friend WithEvents bt_addall_none As System.Windows.Forms.Button
    Friend WithEvents bt_add_none As System.Windows.Forms.Button
    Friend WithEvents t_discash As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_disper As System.Windows.Forms.TextBox
    Friend WithEvents bt_Exit As System.Windows.Forms.Button
    Friend WithEvents bt_Bill As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_net As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid_none As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Ten column fields end in _l and ten end in _r, with the same stems in the same order, so a
    ''' row in either set has the same layout of index, id, name, quantity, price, status and the
    ''' remaining fields.
    ''' </summary>
    Friend WithEvents Index_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordid_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfnamesp_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordqty_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordprice_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordstat_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodsusales_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fdiscount_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfood_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprom_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Index_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordid_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfnamesp_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordqty_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordprice_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordstat_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodsusales_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fdiscount_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordfood_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fodprom_r As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Only declared here, so this stays Nothing until something assigns it.
    ''' </summary>
    Dim m_MessageMonitorThread As MessageMonitorThread2
    ''' <summary>
    ''' These initializers run in every instance constructor before InitializeComponent, so the
    ''' helpers already exist when the controls are built.
    ''' </summary>
    Dim ObjAcc As New POS_Restaurant.Manage.ManageCon
    Dim ObjGen As New General
    Dim Prapare_data As New POS_Restaurant.Prepare_data.Prepare_datatoprint
    Dim EngClass As New EngClass
    Public tbname As String
    ''' <summary>
    ''' All four start at 0 until set.
    ''' </summary>
    Public lot, page_ord, min_ord, max_ord As Integer
    ''' <summary>
    ''' Starts as an empty table with no columns, one per form instance.
    ''' </summary>
    Dim tbOrd As New DataTable

    ''' <summary>
    ''' Untyped ArrayLists, so any item type can be added and reads need a cast.
    ''' </summary>
    Dim UserAuthen As New ArrayList
    Dim RoleAuthen As New ArrayList
    ''' <summary>
    ''' A string flag, not a Boolean; it starts as "N".
    ''' </summary>
    Public flag_free As String = "N"
    ''' <summary>
    ''' These three tables have no New, so each stays Nothing until assigned, and reading one first
    ''' raises NullReferenceException.
    ''' </summary>
    Dim tb_l As DataTable
    Dim tb_ord_tmp As DataTable
    Dim tb_r As DataTable

    ''' <summary>
    ''' InitializeComponent must run here before any control field is used, since the control fields
    ''' are Nothing until it sets them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), not from the
        ' finalizer, and AndAlso skips the call when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is told to clean up on both paths, whether or not the container was
        ' disposed above.
        MyBase.Dispose(disposing)
    End Sub
End Class
