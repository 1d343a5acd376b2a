Public Class Setting_Booking
    Dim EngClass As New EngClass
    Dim objgen As New General

    ''' <summary>
    ''' TextBox1 Define_Time (release a booked table the customer has not taken, minutes after the
    ''' booking), TextBox2 Pre_Time (block the table before the booking), TextBox3 Pretime2 (the
    ''' table can be booked again after the previous booking), TextBox4 Pre_Book_Time (book at
    ''' least this far ahead), TextBox5 before_reserve_Time (warn of a booking on an occupied
    ''' table).
    ''' </summary>
    Private Sub Setting_Booking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Setting_Booking()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        TextBox1.Text = CStr(Define_Time)
        TextBox2.Text = CStr(Pre_Time)
        TextBox3.Text = Pretime2
        TextBox4.Text = CStr(Pre_Book_Time)
        TextBox5.Text = before_reserve_Time
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Writes the five booking keys to the config file and to ShareValue, where the booking and
    ''' table screens read them.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or TextBox5.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Define_Time = CInt(Val(TextBox1.Text)) : UpdateAppSettings("Define_Time", CStr(Define_Time))
        Pre_Time = CInt(Val(TextBox2.Text)) : UpdateAppSettings("Pre_Time", CStr(Pre_Time))
        Pretime2 = CStr(CInt(Val(TextBox3.Text))) : UpdateAppSettings("Pretime2", Pretime2)
        Pre_Book_Time = CInt(Val(TextBox4.Text)) : UpdateAppSettings("Pre_Book_Time", CStr(Pre_Book_Time))
        before_reserve_Time = CStr(CInt(Val(TextBox5.Text))) : UpdateAppSettings("before_reserve_Time", before_reserve_Time)
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Exit Sub
        End If
        objgen.chkNumericKeyPress(e)
    End Sub
End Class
