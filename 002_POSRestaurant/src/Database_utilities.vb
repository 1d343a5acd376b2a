Imports POS_Restaurant.Manage

Public Class Database_utilities
    Dim ObjAcc As New ManageCon

    Dim EngClass As New EngClass
    ''' <summary>
    ''' Shown again after a Hide, the screen is maximized as its designer says: under Mono the window
    ''' manager forgets a hidden window's state. On Windows it is maximized already and nothing is set.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        If value AndAlso Me.WindowState <> FormWindowState.Maximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The ticks show which database the reports read, as MainMenu's own pair of menu items do.
    ''' </summary>
    Private Sub Database_utilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Database_utilities()
        End If
        If ShareValue.screenWidth <= 1280 And ShareValue.screenHeight < 1024 Then
            ObjAcc.check_environment_Dbmenu()
        End If
        ใชฐานขอมลHistoryToolStripMenuItem.Checked = (ShareValue.select_database_history = "Y")
        ใชฐานขอมลปจจบนToolStripMenuItem.Checked = Not ใชฐานขอมลHistoryToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Modal over this menu: Backup_db_frm hides this menu itself when it closes the day, and its
    ''' cancel button only closes it, which leaves this menu in view.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Backup_db_frm.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clear_db.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        เปลยนฐานขอมลสำหรบToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub ใชฐานขอมลHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ใชฐานขอมลHistoryToolStripMenuItem.Click
        ShareValue.select_database_history = "Y"
        ใชฐานขอมลHistoryToolStripMenuItem.Checked = True
        ใชฐานขอมลปจจบนToolStripMenuItem.Checked = False
    End Sub

    Private Sub ใชฐานขอมลปจจบนToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ใชฐานขอมลปจจบนToolStripMenuItem.Click
        ShareValue.select_database_history = "N"
        ใชฐานขอมลHistoryToolStripMenuItem.Checked = False
        ใชฐานขอมลปจจบนToolStripMenuItem.Checked = True
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub
End Class
