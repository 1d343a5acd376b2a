' Lets staff browse and edit the groups of special food options stored in specgrp_tbl, and gives
' each group a small background picture. showdata loads every group into the dgvprinter grid. A
' cell click copies that row into the edit controls. The edit button validates the input and
' copies any newly chosen picture through CopyPicture. It then updates the group row and the group
' names held in special_spec_order. The class-level str and tb are reused by several methods, and
' flag tells CopyPicture which branch to take.
Imports System.Drawing.Printing
Public Class specialfood_group
    Dim objSQL As New POS_Restaurant.Manage.ManageCon
    Dim tb As New DataTable 'ตารางข้อมูลจัดเก็บชั่วคราว
    Dim str As String 'ประกาศตัวแปรเก็บ sql statement 'จัดเก็บคำสั่ง
    Dim ObjGen As New General
    ''' <summary>
    ''' Set to "EDIT" just before CopyPicture runs. CopyPicture takes its "ADD" branch only when
    ''' this holds "ADD".
    ''' </summary>
    Dim flag As String
    ''' <summary>
    ''' Holds the picture the designer put in t_picture, so init_value and CellClick can bring it
    ''' back when a group has no picture.
    ''' </summary>
    Dim default_img As Image
    ''' <summary>
    ''' Subfolder under ShareValue.SavePath that receives the copied pictures. Saved paths are
    ''' relative to SavePath and start with this name.
    ''' </summary>
    Dim sp_foldername As String = "sp_food_group_pic"

    Private Sub SplitContainer1_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Closes this form and the shadow_frm overlay, then shows MainMenu again.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
        Call shadow_frm.Close()
        Call MainMenu.Show()
    End Sub

    Dim EngClass As New EngClass
    ''' <summary>
    ''' default_img must be captured before init_value runs, because init_value assigns it back to
    ''' t_picture. When the second language is off, the English-name controls are disabled and
    ''' Label2 is relabelled and moved.
    ''' </summary>
    Private Sub specialfood_group_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_specialfood_group()
        End If


        If ShareValue.Enable_2_language <> "Y" Then
            t_gspname_eng.Enabled = False
            Button4.Enabled = False
            Label7.Enabled = False


            Label2.Text = "ชื่อกลุ่มรายการพิเศษ"
            Label2.Location = New Point(207, 62)
        End If

        CheckBox1.Checked = False
        default_img = t_picture.Image
        init_value()
        showdata()
    End Sub
    ''' <summary>
    ''' Clears the grid and reloads every row of specgrp_tbl, so edits made elsewhere appear after
    ''' each reload. Every column except specgrpid passes through ObjGen.CheckNull with an
    ''' empty-string fallback before it reaches the grid.
    ''' </summary>
    Sub showdata()
        dgvprinter.Rows.Clear()
        str = "select specgrpid,specgrp,memo1,memo2,spec_background,specgrp_eng,flag_hide from specgrp_tbl"
        tb = objSQL.GetDataTable(str, "tb1")

        If Not tb Is Nothing Then
            If tb.Rows.Count > 0 Then
                For t As Integer = 0 To tb.Rows.Count - 1
                    dgvprinter.Rows.Add()
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("specgrpid").Value = tb.Rows(t).Item("specgrpid")
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("specgrp").Value = ObjGen.CheckNull(tb.Rows(t).Item("specgrp"), "")
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("memo1").Value = ObjGen.CheckNull(tb.Rows(t).Item("memo1"), "")
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("memo2").Value = ObjGen.CheckNull(tb.Rows(t).Item("memo2"), "")
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("spec_background").Value = ObjGen.CheckNull(tb.Rows(t).Item("spec_background"), "")
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("specgrp_eng").Value = ObjGen.CheckNull(tb.Rows(t).Item("specgrp_eng"), "")
                    dgvprinter.Rows(dgvprinter.Rows.Count - 1).Cells("flag_hide").Value = ObjGen.CheckNull(tb.Rows(t).Item("flag_hide"), "")

                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the edit controls to a blank state. chk2 ends up checked, so with no other change a
    ''' save writes flag_hide as "N".
    ''' </summary>
    Sub init_value()
        t_gspid.Text = ""
        t_gspname.Text = ""
        t_memo1.Text = ""
        t_memo2.Text = ""
        t_picture.Image = default_img
        t_gspname_eng.Text = ""
        chk2.Checked = True
    End Sub
    ''' <summary>
    ''' A RowIndex of -1 is the header row, which is ignored. t_gspid receives the row's id, and the
    ''' edit button treats an empty t_gspid as no selection.
    ''' </summary>
    Private Sub dgvprinter_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvprinter.CellClick

        If e.RowIndex <> -1 Then
            t_gspid.Text = dgvprinter.Rows(e.RowIndex).Cells("specgrpid").Value.ToString
            t_gspname.Text = dgvprinter.Rows(e.RowIndex).Cells("specgrp").Value.ToString
            t_memo1.Text = dgvprinter.Rows(e.RowIndex).Cells("memo1").Value.ToString
            t_memo2.Text = dgvprinter.Rows(e.RowIndex).Cells("memo2").Value.ToString

            ' The stored background path is relative, so it is prefixed with SavePath. For
            ' example, "sp_food_group_pic\7090507.PNG" becomes SavePath &
            ' "sp_food_group_pic\7090507.PNG". An empty path leaves the location empty, and the
            ' next lines restore the default image.
            t_picture.ImageLocation = IIf(dgvprinter.Rows(e.RowIndex).Cells("spec_background").Value.ToString <> "", ShareValue.SavePath & dgvprinter.Rows(e.RowIndex).Cells("spec_background").Value.ToString, "")
            If dgvprinter.Rows(e.RowIndex).Cells("spec_background").Value.ToString = "" Then
                t_picture.Image = default_img
            End If
            t_gspname_eng.Text = dgvprinter.Rows(e.RowIndex).Cells("specgrp_eng").Value.ToString


            ' Only the exact value "Y" checks chk1. Any other value, including an empty string,
            ' checks chk2.
            If dgvprinter.Rows(e.RowIndex).Cells("flag_hide").Value.ToString = "Y" Then
                chk1.Checked = True
                chk2.Checked = False
            Else
                chk1.Checked = False
                chk2.Checked = True
            End If

        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        init_value()
    End Sub
    ''' <summary>
    ''' Saves changes to the selected group only; this handler never inserts a new group.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim str, str1 As String

        If t_gspid.Text = "" Then
            MessageBox.Show("กรุณาคลิกเลือก Record ที่ต้องการแก้ไขก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If t_gspname.Text = "" Then
            MessageBox.Show("กรุณาระบุชื่อรายการพิเศษ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            t_gspname.Focus()
            Exit Sub
        End If

        ' With the second language off, the English name is not asked for. It is copied from the
        ' main name, so both names are always written.
        If ShareValue.Enable_2_language = "Y" Then
            If t_gspname_eng.Text = "" Then
                MessageBox.Show("กรุณาระบุชื่อรายการพิเศษภาษาอังกฤษ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                t_gspname_eng.Focus()
                Exit Sub
            End If
        Else
            t_gspname_eng.Text = t_gspname.Text
        End If


        Dim gsp_negative As String = ""

        ' chk2 is tested last, so if both boxes are checked, "N" is written. If neither is
        ' checked, an empty string is written.
        If chk1.Checked = True Then
            gsp_negative = "Y"
        End If
        If chk2.Checked = True Then
            gsp_negative = "N"
        End If

        If MessageBox.Show("การแก้ไขข้อมูล จะทำให้ทุกๆรายการอาหารที่มีคุณสมบัติพิเศษอยู่ในกลุ่มนี้นี้ถูกแก้ไขตามไปด้วย" & vbNewLine & "คุณยอมรับใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                flag = "EDIT"
                ' ImageLocation is non-empty here either because CellClick loaded a stored
                ' relative path or because pic_select_btn chose a new absolute file. If the copy
                ' fails, the picture is cleared for this save.
                If t_picture.ImageLocation <> "" Then
                    If CopyPicture() = False Then

                        t_picture.ImageLocation = ""
                    End If

                End If
                ' CheckBox1 removes the picture on save, even after CopyPicture has already copied
                ' a file.
                If CheckBox1.Checked = True Then
                    t_picture.ImageLocation = ""
                End If
                str = "Update specgrp_tbl Set specgrp = '" & Replace(t_gspname.Text, "'", "''") & _
                "',memo1 = '" & Replace(t_memo1.Text, "'", "''") & "' , memo2 = '" & Replace(t_memo2.Text, "'", "''") & "' ,spec_background = '" & Replace(t_picture.ImageLocation, "'", "''") & "', specgrp_eng = '" & Replace(t_gspname_eng.Text, "'", "''") & "',flag_hide = '" & gsp_negative & "' where specgrpid = " & t_gspid.Text
                ' special_spec_order is updated only if the group update succeeds. It receives
                ' only the two names, keyed by the same specgrpid.
                If objSQL.ExecNonquery(str) Then
                    str1 = "Update special_spec_order Set specgrp = '" & Replace(t_gspname.Text, "'", "''") & "',specgrp_eng = '" & Replace(t_gspname_eng.Text, "'", "''") & "' where specgrpid = " & t_gspid.Text
                    If objSQL.ExecNonquery(str1) Then
                        MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        init_value()
                        showdata() 'แสดงข้อมูลใน Datagridview
                    End If
                End If

            Catch ex As Exception
                ' An error message containing this text is reported as "no record selected"
                ' instead of showing the raw error.
                If ex.Message.IndexOf("Syntax error in UPDATE statement") >= 0 Then
                    MessageBox.Show("กรุณาคลิกเลือก Record ที่ต้องการแก้ไขก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Copies the picture in t_picture.ImageLocation into SavePath\sp_food_group_pic under a new
    ''' name. On success it rewrites ImageLocation as a path relative to SavePath and returns True.
    ''' A missing source file or a rejected path clears the picture or returns False; Exit Function
    ''' returns the Boolean default, False.
    ''' </summary>
    Function CopyPicture() As Boolean
        Dim newFname As String
        Dim str1 As String
        Dim last_pic As String
        Dim extension As String = System.IO.Path.GetExtension(t_picture.ImageLocation)
        extension = extension.ToUpper
        ' The upper-cased extension is kept in Tag and appended to every target name built below.
        t_picture.Tag = extension

        ' In "ADD" mode the name prefix is the next id, the current max specgrpid plus one (a max
        ' of 12 gives 13). Otherwise the prefix is the group's own id.
        If flag = "ADD" Then
            str1 = "select max(specgrpid) from specgrp_tbl "
            last_pic = objSQL.ExecScalar(str1)
            IIf(last_pic Is Nothing, 1, last_pic)
            last_pic = last_pic + 1

        Else
            last_pic = t_gspid.Text

        End If
        newFname = ""
        ' The prefix is followed by the time of day. For id 7 at 09:05:07 this gives "7090507", so
        ' later saves of one group get different file names.
        newFname = last_pic & Format(Now, "hhmmss")

        If Not IO.Directory.Exists(ShareValue.SavePath & sp_foldername) Then
            IO.Directory.CreateDirectory(ShareValue.SavePath & sp_foldername)
        End If
        Dim My_file As New IO.FileInfo(t_picture.ImageLocation)
        If Not My_file.Exists And t_picture.ImageLocation <> "" Then

            MsgBox("ไม่สามารถหารูปภาพอาหาร ตาม path ที่ระบบในฐานข้อมูล " & t_picture.ImageLocation & "โปรดตรวจสอบ")
            t_picture.ImageLocation = ""

            Exit Function
        End If
        ' This rejects a source that is the file named prefix plus extension in the picture folder
        ' (for id 7 with ".PNG", "7.PNG"). Otherwise any file of that name is deleted and the
        ' source is copied under the timestamped name, overwriting a file already there.
        If t_picture.ImageLocation <> ShareValue.SavePath & sp_foldername & "\" & last_pic & t_picture.Tag Then
            Dim My_file2 As New IO.FileInfo(ShareValue.SavePath & sp_foldername & "\" & last_pic & t_picture.Tag)
            If My_file2.Exists Then
                My_file2.Delete()
            End If
            IO.File.Copy(t_picture.ImageLocation, ShareValue.SavePath & sp_foldername & "\" & newFname & t_picture.Tag, True)
        Else
            MessageBox.Show("ไม่สามาร save รูปภาพได้!!! กรุณาใช้รูปภาพที่ไม่ได้อยู่ใน Folder" & ShareValue.SavePath, "ผลการตรวจสอบ", MessageBoxButtons.OK)
            Return False
        End If

        t_picture.ImageLocation = sp_foldername & "\" & newFname & t_picture.Tag
        Return True
    End Function

    ''' <summary>
    ''' Only names containing .JPG, .GIF or .PNG in any case are accepted. An empty name, as left by
    ''' cancelling the dialog, exits with no change.
    ''' </summary>
    Private Sub pic_select_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_select_btn.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Images Files (*.png, *.gif, *.jpg)|*.png;*.gif;*.jpg"
        OpenFileDialog1.ShowDialog()
        Dim MyPic As Image

        If OpenFileDialog1.FileName.ToUpper().IndexOf(".JPG") >= 0 Or OpenFileDialog1.FileName.ToUpper().IndexOf(".GIF") >= 0 _
        Or OpenFileDialog1.FileName.ToUpper().IndexOf(".PNG") >= 0 Then

            MyPic = Image.FromFile(OpenFileDialog1.FileName)
            ' Pictures are limited to 90 pixels wide and 65 tall. The probe image is disposed in
            ' both branches, since Image.FromFile keeps the file open until it is disposed.
            If MyPic.Height > 65 Or MyPic.Width > 90 Then
                MyPic.Dispose()
                MessageBox.Show("ไฟล์รูปภาพที่ใช้ต้องมีขนาดความกว้างไม่เกิน 90 pixel และความยาวไม่เกิน 65 pixel!!", "ข้อผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                MyPic.Dispose()
                t_picture.ImageLocation = OpenFileDialog1.FileName
            End If
        ElseIf OpenFileDialog1.FileName = "" Then
            Exit Sub
        Else
            MsgBox("คุณเลือก Format รูปภาพไม่ถูกต้อง")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Copies the main group name into the English name field.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        t_gspname_eng.Text = t_gspname.Text
    End Sub
End Class
