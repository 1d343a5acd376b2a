<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntro
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.เปลยนรปLOGOรานToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ไมใสLOGOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.เปลยนLogoPOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ไมใชToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.เปลยนรปLOGOรานToolStripMenuItem, Me.ไมใสLOGOToolStripMenuItem, Me.เปลยนLogoPOSToolStripMenuItem, Me.ไมใชToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'เปลยนรปLOGOรานToolStripMenuItem
        '
        Me.เปลยนรปLOGOรานToolStripMenuItem.Name = "เปลยนรปLOGOรานToolStripMenuItem"
        Me.เปลยนรปLOGOรานToolStripMenuItem.Text = "เปลี่ยนรูป LOGO ร้าน"
        '
        'ไมใสLOGOToolStripMenuItem
        '
        Me.ไมใสLOGOToolStripMenuItem.Name = "ไมใสLOGOToolStripMenuItem"
        Me.ไมใสLOGOToolStripMenuItem.Text = "ไม่ใส่ LOGO"
        '
        'เปลยนLogoPOSToolStripMenuItem
        '
        Me.เปลยนLogoPOSToolStripMenuItem.Name = "เปลยนLogoPOSToolStripMenuItem"
        Me.เปลยนLogoPOSToolStripMenuItem.Text = "เปลี่ยนภาพพื้นหลัง"
        '
        'ไมใชToolStripMenuItem
        '
        Me.ไมใชToolStripMenuItem.Name = "ไมใชToolStripMenuItem"
        Me.ไมใชToolStripMenuItem.Text = "ไม่ใช้ภาพพื้นหลัง"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'frmIntro
        '
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmIntro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents เปลยนรปLOGOรานToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ไมใสLOGOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents เปลยนLogoPOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ไมใชToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
