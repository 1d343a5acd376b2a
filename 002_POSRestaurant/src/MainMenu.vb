' Declares the main menu form's Windows Forms controls, its menu items and a few working fields,
' on top of the base Form. The constructor calls InitializeComponent. The fields with initializers
' get their objects before that call runs. Dispose frees the designer's component container before
' handing off to the base Form's cleanup.
Imports System.Drawing.Drawing2D
Imports System.Windows
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports POS_Restaurant.Manage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Both conditions must hold. Disposing is True only on an explicit Dispose call, and
        ' components stays Nothing when no container was ever assigned, so the check skips the
        ' call rather than throwing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If

        ' This runs whether or not disposing is True, so the Form's own cleanup always happens. It
        ' comes after the container's disposal, so the container's components are released first.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on these control fields lets handler methods attach to their events through
    ''' Handles clauses. Reassigning one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents signup As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดจำนวนโตะหนาToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents เกยวกบครวToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดเวลาRefreshหนาจอToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents เกยวกบการรบชำระToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดยอดชำระขนตำสำหรบบตรเครดตToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ฐานขอมลToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดPathฐานขอมลToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ไฟลToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ปดโปรแกรมToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ไฟลToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ปดโปรแกรมToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดคาเรมตนของโปรแกรมToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents เกยวกบครวToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดจำนวนโตะหนาToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents เกยวกบครวToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดชวงเวลาRefreshหนาจอครวToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents เกยวกบการรบชำระToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดยอดรบชำระขนตำผานบตรเครดตToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ฐานขอมลToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents จดการขอมลToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents คยขอมลยอนหลงToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents S1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents S2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents กำหนดจำนวนRecordในหนาToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' VB runs field initializers after the implicit base constructor call and before the rest of
    ''' Sub New. So this ManageCon instance already exists when InitializeComponent runs, and each
    ''' MainMenu gets its own instance.
    ''' </summary>
    Dim objSQL As New POS_Restaurant.Manage.ManageCon
    ''' <summary>
    ''' No DataTable is created here, so dt8 stays Nothing until code assigns it. Any use before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Dim dt8 As System.Data.DataTable
    ''' <summary>
    ''' This starts at zero for every new form instance.
    ''' </summary>
    Dim MaxCat As Integer = 0
    ''' <summary>
    ''' Like objSQL, this General instance is built during construction, before InitializeComponent,
    ''' and belongs to this form.
    ''' </summary>
    Private ObjGen As New General
    ''' <summary>
    ''' Only the field is declared, so m_Thread holds Nothing and no thread object exists until code
    ''' assigns one.
    ''' </summary>
    Private m_Thread As MessageMonitorThread

    ''' <summary>
    ''' InitializeComponent must run here before any control field is read. Until it runs, those
    ''' fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
