' Declares the controls and working state of a bill form: a bill grid, deposit and debt buttons
' and text boxes, database and print helpers, and data tables kept for the form's lifetime. The
' constructor only builds the controls, and Dispose releases the component container before the
' base form.
Imports System.Data.OleDb
Imports System.Drawing.Printing

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_Bill_dev1600
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components; it may stay Nothing, so Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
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

    'MonitorMessageThread
    Private m_MessageMonitorThread As MessageMonitorThread2

    Dim ObjAcc As New Manage.ManageCon
    Dim ObjGen As New General
    Dim Prapare_data As New Prepare_data.Prepare_datatoprint
    Public tbname As String

    Public lot As Integer

    ''' <summary>
    ''' These public bounds can be set by the caller before the form is shown.
    ''' </summary>
    Public page_ord As Integer
    Public min_ord As Integer
    Public max_ord As Integer

    Dim tbOrd As New DataTable
    Dim UserAuthen As New ArrayList
    Dim RoleAuthen As New ArrayList

    ''' <summary>
    ''' A string flag, not a Boolean, that starts as "N".
    ''' </summary>
    Public flag_free As String = "N"

    Dim tb_l As New DataTable 'ค่าอาหาร DataGrid_bill
    Dim tb_ord_tmp As New DataTable
    Dim tb_r As New DataTable ' ศูนย์อาหาร DataGrid_none

    Public FlagClose As Boolean = False
    Dim credit_name As String

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field is Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, and managed objects must not
        ' be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the form's own handle and controls are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
