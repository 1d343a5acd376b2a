' A Windows Forms window that declares its grid, button, text box and label fields, holds helper
' objects and DataTables created with the form, and releases its component container when
' disposed.
Imports System.Drawing.Printing
Imports Project1.PrinterClassDll
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_Bill_dev1024
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fodprom_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel_L As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGrid_bill As System.Windows.Forms.DataGridView
    Friend WithEvents Index_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordid_l As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents dep_btn As System.Windows.Forms.Button
    Friend WithEvents debt_btn As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dep_tbx1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents debt_tbx1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

    Private m_MessageMonitorThread As MessageMonitorThread2

    ''' <summary>
    ''' These field initializers run when the form is constructed, before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Private ObjAcc As New Manage.ManageCon
    Private ObjGen As New General
    Private Prapare_data As New Prepare_data.Prepare_datatoprint

    Public tbname As String
    Public lot, page_ord, min_ord, max_ord As Integer
    ''' <summary>
    ''' Each DataTable starts empty rather than Nothing, so it can be filled or read without a null
    ''' check.
    ''' </summary>
    Private tbOrd As New DataTable
    Private UserAuthen As New ArrayList
    Private RoleAuthen As New ArrayList

    ''' <summary>
    ''' This field is public, so other code can read or set it, and it starts as "N" on every new
    ''' form.
    ''' </summary>
    Public flag_free As String = "N"
    Private tb_l As New DataTable
    Private tb_ord_tmp As New DataTable

    Private tb_r As New DataTable

    Public FlagClose As Boolean = False
    Private credit_name As String

    ''' <summary>
    ''' The constructor does nothing beyond calling InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, when disposing is True, and not
        ' from the finalizer; the Nothing check covers a form that has no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
