' Declares the controls and per-instance state of a Windows Forms window built around two
' ten-column DataGridViews, text boxes and command buttons. The constructor must run
' InitializeComponent first, since every WithEvents control field stays Nothing until it is
' assigned. Helper objects, DataTables and role lists are fields created once per form instance
' and shared by all of its methods. Dispose releases the designer's component container and then
' the base form.
Imports POS_Restaurant.Prepare_data
Imports POS_Restaurant.Manage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_Bill1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field re-binds its Handles-clause event handlers whenever it is reassigned,
    ''' so replacing a control at runtime keeps the handlers attached.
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
    ''' <summary>
    ''' These ten columns have the same names as the set starting with Index_l, differing only in
    ''' the _r suffix, so code that reads one grid by column name can be mirrored for the other by
    ''' changing the suffix.
    ''' </summary>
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
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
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
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only declared here, so it stays Nothing until some method assigns it, and any call on it
    ''' before then throws.
    ''' </summary>
    Private m_MessageMonitorThread As MessageMonitorThread2

    ''' <summary>
    ''' These New initializers run before the constructor body, so each form instance gets its own
    ''' helper objects, already available when InitializeComponent runs.
    ''' </summary>
    Private ObjAcc As New ManageCon
    Private ObjGen As New General
    Private Prapare_data As New Prepare_datatoprint
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the Private lines above.
    ''' </summary>
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Public, so a caller can set it after constructing the form and before showing it.
    ''' </summary>
    Public tbname As String

    ''' <summary>
    ''' These Public integers default to 0 until a caller or method sets them.
    ''' </summary>
    Public lot As Integer
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer

    ''' <summary>
    ''' Created empty, with no columns or rows, so code must add its schema or fill it before
    ''' reading it.
    ''' </summary>
    Private tbOrd As New DataTable

    ''' <summary>
    ''' Untyped ArrayLists hold Object items, so reads need a cast; both start empty.
    ''' </summary>
    Private UserAuthen As New ArrayList
    Private RoleAuthen As New ArrayList
    ''' <summary>
    ''' Starts as "N" for every new instance.
    ''' </summary>
    Public flag_free As String = "N"

    ''' <summary>
    ''' Unlike tbOrd, these three tables start as Nothing and must be assigned before any row
    ''' access.
    ''' </summary>
    Private tb_l As DataTable
    Private tb_ord_tmp As DataTable
    Private tb_r As DataTable

    ''' <summary>
    ''' InitializeComponent creates and lays out the controls; code placed after this call can
    ''' safely touch them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created no components that need a container,
        ' hence the check before disposing it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always reached, so the base form releases its window handle and child controls even when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

End Class
