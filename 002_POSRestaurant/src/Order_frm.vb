' Declares the state of an order-entry form: designer grid columns, buttons created with the form,
' DataTables and String/Integer pairs grouped under the fg, fl and ord names, and public fields
' for the selected food item, order and employee. The constructor builds the designer controls,
' and Dispose frees the component container before the base form cleans up.
Imports POS_Restaurant.Manage
Imports POS_Restaurant.Prepare_data
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order_frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents g_ordfood As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfname_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordprn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g_ordfnamesp_eng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emp_Name As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Variable"

    ''' <summary>
    ''' These buttons are made when the form instance is built and are public, so other code can
    ''' reach them.
    ''' </summary>
    Public button_fg As New Button
    Public button_fl As New Button
    Public button_sp As New Button
    Public button_fg_sp As New Button
    Private Prapare_data As New Prepare_datatoprint

    ''' <summary>
    ''' Unlike the fields created with New, these tables stay Nothing until something assigns them.
    ''' </summary>
    Private tb_fg As DataTable
    Private tb_fg_tmp As DataTable
    Private tb_fl As DataTable
    Private tb_fl_tmp As DataTable
    Private tb_sp As DataTable
    Private tb_ord As DataTable
    Private tb_ord_tmp As DataTable
    Private min_fg, max_fg As String
    Private min_fl, max_fl As String
    Private min_ord, max_ord As String
    Private page_fg As Integer
    Private total_fg As Integer
    Private page_fl As Integer
    Private total_fl As Integer
    Private ObjAcc As New ManageCon
    Private ObjGen As New General
    Private food_g As String
    Private food_l As String
    ''' <summary>
    ''' Starting at an empty string rather than Nothing lets string comparisons run before a table
    ''' is chosen.
    ''' </summary>
    Public tb_name As String = ""
    Dim new_orid As Integer
    Dim flag_fodset_on As String = ""
    Public l_arrSP As New ArrayList
    Public l_arrSP_eng As New ArrayList
    Private objprint As New Manage_kitchen.Print_Ticket
    Public special_type As String = ""
    Public parant_table As String = ""
    Public parent_lot As Integer = 0
    'รายการอาหาร
    Public sel_food_id As Integer = 0

    ''' <summary>
    ''' Zero and empty-string starting values stand for no food item chosen yet.
    ''' </summary>
    Public sel_food_price As Decimal = 0
    Public sel_food_qty As Decimal = 0
    Public sel_food_name As String = ""
    Public sel_food_name_sp As String = ""
    Public sel_food_name_eng As String = ""
    Public sel_food_name_eng_sp As String = ""
    Public sel_food_type As String = ""
    Public sel_food_printer As String = ""

    Public sel_ordid As Integer = 0 'ไอดีออเดอร์
    Public sel_food_status As String = "" 'สถานะอาหาร

    Public order_empid As Integer = 0
    Public order_empname As String = ""

    Dim EngClass As New EngClass


#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is freed only on explicit disposal and only if it was created; the base
        ' Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
