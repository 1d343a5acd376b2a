Imports POS_Restaurant.Manage
''' <summary>
''' Creates a table, or with type "Edit" edits the table whose name the caller put in t_name.
''' Saving goes through ManageCon.NewTable / UpdateTable. A new table's id is left in tblid for
''' Table_Plan to place its button; tblid stays 0 when nothing was created.
''' </summary>
Public Class NewTable
    Dim ObjAcc As New ManageCon
    Public tblid As Integer = 0
    Public type As String = ""
    Dim old_name As String = ""
    ' tbl_background as stored (a path under SavePath) and a newly chosen file, if any.
    Dim pic As String = ""
    Dim new_pic As String = ""

    Private Sub NewTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If type <> "Edit" Then Exit Sub
        Me.Text = "แก้ไขข้อมูลโต๊ะ"
        Button1.Text = "บันทึก"
        old_name = t_name.Text
        Dim dt As DataTable = ObjAcc.GetDataTable("select * from tblmast", "")
        If dt Is Nothing Then Exit Sub
        For Each r As DataRow In dt.Rows
            If r("tblname").ToString = old_name Then
                t_seat.Value = Math.Min(Val(r("tblseat").ToString), t_seat.Maximum)
                t_memo1.Text = r("tblmemo1").ToString
                t_memo2.Text = r("tblmemo2").ToString
                t_memo3.Text = r("tblmemo3").ToString
                t_flag_y.Checked = (r("flag_hide").ToString = "Y")
                t_flag_n.Checked = Not t_flag_y.Checked
                pic = r("tbl_background").ToString
                If pic <> "" AndAlso System.IO.File.Exists(SavePath & pic) Then PictureBox1.ImageLocation = SavePath & pic
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same rule as the food pictures: png, jpg or gif of at most 90 x 65 pixels.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
            If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Using p As Image = Image.FromFile(dlg.FileName)
                If p.Width > 90 Or p.Height > 65 Then
                    MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 90 pixel และความยาวไม่เกิน 65 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End Using
            new_pic = dlg.FileName
            PictureBox1.ImageLocation = new_pic
            CheckBox1.Checked = False
        End Using
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tname As String = Trim(t_name.Text)
        If tname = "" Then
            MsgBox("กรุณาระบุชื่อโต๊ะ")
            Exit Sub
        End If
        If tname <> old_name Then
            If ObjAcc.CheckDupTable(tname) Then
                MsgBox("ชื่อโต๊ะนี้มีอยู่แล้ว")
                Exit Sub
            End If
            ' Orders refer to a table by name, so a table with an open order keeps its name.
            If type = "Edit" AndAlso HasOpenOrder() Then
                MsgBox("โต๊ะนี้มี่การรับ Order อยู่ ไม่สามารถแก้ไขข้อมูลชื่อโต๊ะได้ จนกว่าโต๊ะจะมีสถานะว่าง")
                Exit Sub
            End If
        End If
        If CheckBox1.Checked Then
            pic = ""
        ElseIf new_pic <> "" Then
            If Not System.IO.Directory.Exists(SavePath & "tablepic") Then System.IO.Directory.CreateDirectory(SavePath & "tablepic")
            pic = "tablepic\" & Format(Now, "yyyyMMddHHmmss") & System.IO.Path.GetExtension(new_pic)
            System.IO.File.Copy(new_pic, SavePath & pic, True)
        End If
        Dim flag As String = IIf(t_flag_y.Checked, "Y", "N")
        If type = "Edit" Then
            If Not ObjAcc.UpdateTable(old_name, tname, CInt(t_seat.Value), t_memo1.Text, t_memo2.Text, t_memo3.Text, flag, pic) Then Exit Sub
        Else
            tblid = CInt(ObjAcc.NewTable(tname, CInt(t_seat.Value), t_memo1.Text, t_memo2.Text, t_memo3.Text, flag, pic))
            If tblid = 0 Then Exit Sub
        End If
        Me.Close()
    End Sub

    Private Function HasOpenOrder() As Boolean
        Dim dt As DataTable = ObjAcc.GetDataTable("select ordbillto from ordtrans where ordstat not in ('ยกเลิก','จ่าย')", "")
        If dt Is Nothing Then Return False
        For Each r As DataRow In dt.Rows
            If r("ordbillto").ToString = old_name Then Return True
        Next
        Return False
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        tblid = 0
        Me.Close()
    End Sub
End Class
