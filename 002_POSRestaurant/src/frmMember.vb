' Declares the member form as a partial Windows Forms class marked as designer-generated: a long
' set of controls plus a few private and public state fields. The Imports are file-scoped in
' Visual Basic, so the ADO.NET types (DataTable, the SqlClient classes) and the
' POS_Restaurant.Manage namespace are usable without qualification only within this file. Every
' control is a Friend WithEvents field, so event handlers can attach through Handles clauses. The
' state fields are plain fields with no property logic, and each starts at its type's default
' until assigned.
Imports System.Data
Imports System.Data.SqlClient
Imports POS_Restaurant.Manage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMember
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach the control directly. WithEvents keeps a
    ''' Handles-based handler tied to the field rather than to one object: assigning a new instance
    ''' to the field detaches the handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents txtRemarkc As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox4 and CheckBox1 expose Checked as a Boolean; CheckState also reports an
    ''' Indeterminate value, but only if ThreeState is enabled on the control.
    ''' </summary>
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DateTimePicker1 and the other pickers give their date through Value as a DateTime, while
    ''' Text is only the formatted display string.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each toolbar entry is a ToolStripButton, which is a ToolStripItem and not a Control, so it
    ''' is never found by walking a form's Controls collection, and it raises Click like an ordinary
    ''' button.
    ''' </summary>
    Friend WithEvents B_serch As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_add As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_save As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Re As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_up As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtRegisDay is a DateTimePicker despite its prefix, so a registration date read from it
    ''' should come from Value rather than from a string.
    ''' </summary>
    Friend WithEvents txtRegisDay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtPeriod is a TextBox, so any number typed here arrives as a string and must be parsed
    ''' before arithmetic, for example before being stored in an Integer such as Duration.
    ''' </summary>
    Friend WithEvents txtPeriod As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents tbx_remark As System.Windows.Forms.TextBox
    Friend WithEvents tbx_email2 As System.Windows.Forms.TextBox
    Friend WithEvents tbx_twister As System.Windows.Forms.TextBox
    Friend WithEvents tbx_hi5 As System.Windows.Forms.TextBox
    Friend WithEvents tbx_FB As System.Windows.Forms.TextBox
    Friend WithEvents tbx_email1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtCitizen As System.Windows.Forms.TextBox
    Friend WithEvents txtProvice As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents t_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtBirthdate is also a DateTimePicker, so it always holds some date and cannot be left empty
    ''' the way a TextBox can.
    ''' </summary>
    Friend WithEvents txtBirthdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtTitle and txtSex are ComboBoxes; depending on DropDownStyle the user may type free text,
    ''' so Text and SelectedItem can differ.
    ''' </summary>
    Friend WithEvents txtTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents txtroom As System.Windows.Forms.TextBox
    Friend WithEvents txtfloor As System.Windows.Forms.TextBox
    Friend WithEvents txttown As System.Windows.Forms.TextBox
    Friend WithEvents txtsoi As System.Windows.Forms.TextBox
    Friend WithEvents txtmoo As System.Windows.Forms.TextBox
    Friend WithEvents txthome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox3 is declared as a ComboBox, so code using it gets ComboBox members such as Items and
    ''' SelectedIndex, not TextBox members.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtA As System.Windows.Forms.TextBox
    Friend WithEvents txtT As System.Windows.Forms.TextBox
    Friend WithEvents txtroad As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label

    ''' <summary>
    ''' Type is a public field, so any caller holding the form can set it before or after showing
    ''' the form, with no validation on assignment.
    ''' </summary>
    Public Type As String

    ''' <summary>
    ''' tbMember is a private DataTable and starts as Nothing, so it must be assigned before its
    ''' Rows or Columns are touched.
    ''' </summary>
    Private tbMember As DataTable
    ''' <summary>
    ''' Duration is an Integer and starts at 0 until code sets it.
    ''' </summary>
    Private Duration As Integer
    ''' <summary>
    ''' One As clause after a comma-separated list gives every listed name that type, so MyDate and
    ''' MyDate2 are both DateTime and both start at DateTime.MinValue.
    ''' </summary>
    Private MyDate, MyDate2 As DateTime
    ''' <summary>
    ''' Date is the Visual Basic keyword for System.DateTime, so isDate has the same type as MyDate
    ''' and MyDate2 and also defaults to DateTime.MinValue.
    ''' </summary>
    Private isDate As Date
    ''' <summary>
    ''' seMemberID is a private String and starts as Nothing.
    ''' </summary>
    Private seMemberID As String
    ''' <summary>
    ''' default_pic is public, so other classes can supply the image, and it stays Nothing until one
    ''' is assigned.
    ''' </summary>
    Public default_pic As Image
    ''' <summary>
    ''' copy_flag is a private String that starts as Nothing.
    ''' </summary>
    Private copy_flag As String
    ''' <summary>
    ''' De_ID is a public String field that starts as Nothing, so a caller can set it directly on
    ''' the form instance.
    ''' </summary>
    Public De_ID As String

End Class
