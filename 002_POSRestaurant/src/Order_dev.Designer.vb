<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Order_dev
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents p_Gfood_dis As System.Windows.Forms.Panel
    Friend WithEvents p_Gfood_bt As System.Windows.Forms.Panel
    Friend WithEvents b_Gnext As System.Windows.Forms.Button
    Friend WithEvents l_Gfood As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents l_Lfood As System.Windows.Forms.Label
    Friend WithEvents b_Lback As System.Windows.Forms.Button
    Friend WithEvents b_Lnext As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents l_oname As System.Windows.Forms.Label
    Friend WithEvents l_oqty As System.Windows.Forms.Label
    Friend WithEvents l_oprice As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents b_save As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents btn_PrintKit As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents l_oname_eng As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents b_Gback As System.Windows.Forms.Button
    Friend WithEvents Btn_HoldPage As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents t_total As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents g_Index As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfnamesp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_stat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfood As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfname_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordprn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfnamesp_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn

    Public button_fg As New Button '-----Generate food group button
    Public button_fl As New Button '-----Generate food list button
    Public button_sp As New Button '-----Generate special order button
    Public button_fg_sp As New Button '-----Generate special order button
    Private Prapare_data As New Prepare_data.Prepare_datatoprint
    Private tb_fg As DataTable
    Private tb_fg_tmp As DataTable
    Private tb_fl As DataTable
    Private tb_fl_tmp As DataTable
    Private tb_sp As DataTable
    Private tb_ord As DataTable
    Private tb_ord_tmp As DataTable
    Private min_fg As String '-----Variable for food group paging
    Private max_fg As String
    Private min_fl As String '-----Variable for food list paging
    Private max_fl As String
    Private min_ord As String '-----Variable for order list paging
    Private max_ord As String
    Private page_fg As Integer 'Paging showen on form 
    Private total_fg As Integer 'Total page
    Private page_fl As Integer
    Private total_fl As Integer
    Private page_ord As Integer
    Private ObjAcc As New Manage.ManageCon
    Private ObjGen As New General
    Private food_g As String
    Private food_l As String
    Public tb_name As String = "" '-----Table name of click button 
    Private new_orid As Integer
    Public lotid As Integer
    Public t_name As String
    Private flag_fodset_on As String = ""
    Public l_arrSP As New ArrayList
    Public l_arrSP_eng As New ArrayList
    Dim objprint As New Manage_kitchen.Print_Ticket


    Public special_type As String = ""
    Public parant_table As String = ""
    Public parent_lot As Integer = 0
    Public sel_food_id As Integer = 0
    Public sel_food_price As Decimal = 0
    Public sel_food_qty As Decimal = 0
    Public sel_food_name As String = ""
    Public sel_food_name_sp As String = ""
    Public sel_food_name_eng As String = ""
    Public sel_food_name_eng_sp As String = ""
    Public sel_food_type As String = ""
    Public sel_food_printer As String = ""
    Public sel_ordid As Integer = 0
    Public sel_food_status As String = ""
    Public order_empid As Integer = 0
    Public order_empname As String = ""
    Public memid As String = ""

End Class
