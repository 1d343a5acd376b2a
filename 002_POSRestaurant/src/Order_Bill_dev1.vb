' The Windows Forms designer part of the order bill form. The constructor calls
' InitializeComponent, and Dispose releases the component container before the base form. It
' declares the buttons, labels, total and discount text boxes and grid columns, along with the
' data tables, authorization lists, paging integers and flags that the form's code shares.
Imports POS_Restaurant.Manage.ManageCon
Imports POS_Restaurant.Prepare_data.Prepare_datatoprint
Imports POS_Restaurant.Manage.Authentication.SYS_ROLE_ASM
Imports POS_Restaurant.Manage.Category_Items.CAS_CAT_ITEMS_ASM
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_Bill_dev1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent is the only step here, so any setup that touches the controls belongs
    ''' after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips components.Dispose when disposing is False or no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths, after the container has been released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents allows Handles clauses on these controls, and Friend opens them to the whole
    ''' assembly.
    ''' </summary>
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_total As System.Windows.Forms.TextBox
    Friend WithEvents t_discount As System.Windows.Forms.TextBox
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button

    Private m_MessageMonitorThread As MessageMonitorThread2
    ''' <summary>
    ''' Field initializers like these run before the constructor body, so these objects exist before
    ''' InitializeComponent.
    ''' </summary>
    Private ObjAcc As New Manage.ManageCon
    Private ObjGen As New General
    Private Prapare_data As New Prepare_data.Prepare_datatoprint
    Public tbname As String
    ''' <summary>
    ''' All four integers start at 0 until code assigns them.
    ''' </summary>
    Public lot, page_ord, min_ord, max_ord As Integer

    Private tbOrd As New DataTable
    Private UserAuthen As New ArrayList
    Private RoleAuthen As New ArrayList
    Public flag_free As String = "N"

    ''' <summary>
    ''' As New with several names creates a separate DataTable for each of tb_l, tb_ord_tmp and
    ''' tb_r.
    ''' </summary>
    Private tb_l, tb_ord_tmp, tb_r As New DataTable
    Public FlagClose As Boolean = False

    Private credit_name As String


End Class
