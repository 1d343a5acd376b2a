' Declares the controls and per-instance state of a designer-generated Windows Forms form: a bill
' grid, buttons, text boxes and labels, plus data-access, helper and print-preparation objects and
' working DataTables. The constructor calls InitializeComponent, and Dispose releases the
' designer's component container before the base form cleans up.
Imports System.Data.OleDb
Imports System.Object

Imports POS_Restaurant.General
Imports POS_Restaurant.Manage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_Bill_dev800
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so that Handles clauses in the partial class can attach
    ''' event handlers to them.
    ''' </summary>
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
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button


    Private m_MessageMonitorThread As MessageMonitorThread2


    ''' <summary>
    ''' These helpers are created by field initializers, so each form instance gets its own objects
    ''' before the constructor body runs.
    ''' </summary>
    Dim ObjAcc As New Manage.ManageCon
    Dim ObjGen As New General
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint
    Public tbname As String
    Public lot As Integer
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer


    Dim tbOrd As New DataTable

    Dim UserAuthen As New ArrayList
    Dim RoleAuthen As New ArrayList


    ''' <summary>
    ''' flag_free starts as "N" and FlagClose as False; both are public, so code outside the form
    ''' can read or change them.
    ''' </summary>
    Public flag_free As String = "N"
    Dim tb_l As New DataTable
    Dim tb_ord_tmp As New DataTable
    Dim tb_r As New DataTable
    Public FlagClose As Boolean = False
    Dim credit_name As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, and only if the designer created
        ' the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own resources are released whatever the
        ' disposing value.
        MyBase.Dispose(disposing)
    End Sub

End Class
