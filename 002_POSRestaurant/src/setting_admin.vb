' Backs an admin settings form with three jobs: regenerating small transparent PNG labels for each
' food price and each table's seat count, then pointing the database rows at them, and wiping
' transaction tables after a confirmation. Each image job runs in a fixed order: clear the
' folder's old PNGs, draw one file per row named after the row id, then run an UPDATE that writes
' the matching relative path into every row. The image jobs use objSQL and the shared dt8 table.
' The wipe uses objacc, through either the main connection or the print-server connection
' depending on the table.
Imports POS_Restaurant.General
Imports System.IO
Imports POS_Restaurant.Manage

Public Class setting_admin
    Dim EngClass As New EngClass

    Private Sub setting_admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Relabels the form's controls only when the shared language setting is English; otherwise
        ' the designer's text stays.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_setting_admin()
        End If
    End Sub

    Dim objSQL As New ManageCon
    ''' <summary>
    ''' Holds the last query result; both image builders overwrite it, so it reflects only the most
    ''' recent run.
    ''' </summary>
    Dim dt8 As DataTable
    Dim MaxCat As Integer = 0
    Dim ObjGen As New General
    ''' <summary>
    ''' A second connection helper, used only by the wipe methods below and separate from objSQL,
    ''' which the image jobs use.
    ''' </summary>
    Private objacc As New ManageCon
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        'สร้างไฟล์ภาพ ก่อน แล้ว update
        Call delete_file()
        ' Runs after delete_file, so only images for current food rows remain in the folder.
        Call create_image_foodprice()
        ' Sets every row's path from its id, e.g. fodid 12 gives foodprice\12.PNG, the same name
        ' create_image writes, whether or not that file was actually written.
        Dim sql As String = "UPDATE fodmast SET fodprice_iamge = 'foodprice\' + cast(fodid as varchar) +  '.PNG'"
        objSQL.ExecNonquery(sql)
        Me.Cursor = Cursors.Default
        MessageBox.Show("ดำเนินการเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Sub delete_file()
        ' The folder must exist, because GetFiles runs outside the Try and a missing folder raises
        ' out to the click handler.
        Dim di As New IO.DirectoryInfo(ShareValue.SavePath & "\foodprice\")
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        For Each fi In aryFi
            fi.Attributes = FileAttributes.Normal
            'OK this file is no longer read only and can be deleted.
        Next
        Try
            ' Kill with a wildcard raises when no PNG matches, e.g. on a first run; the empty
            ' Catch lets the job go on to create the images.
            Kill(ShareValue.SavePath & "\foodprice\*.png")
        Catch ex As Exception
        End Try
    End Sub
    Sub delete_file_seat()
        ' Same steps as delete_file, applied to the table_seat folder.
        Dim di As New IO.DirectoryInfo(ShareValue.SavePath & "\table_seat\")
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        For Each fi In aryFi
            fi.Attributes = FileAttributes.Normal
            'OK this file is no longer read only and can be deleted.
        Next
        Try
            Kill(ShareValue.SavePath & "\table_seat\*.png")
        Catch ex As Exception
        End Try
    End Sub
    Sub create_image_foodprice()
        Dim i As Integer
        Dim strSQL_disc As String = "SELECT * FROM fodmast "
        ' Reads every food row; a Nothing result skips drawing entirely, though the caller still
        ' runs its UPDATE.
        dt8 = objSQL.GetDataTable(strSQL_disc, "tb1")
        If Not dt8 Is Nothing Then
            For i = 0 To dt8.Rows.Count - 1
                ' A null price becomes an empty string through CheckNull, giving a blank
                ' 30-pixel-wide image; fodid must be non-null, since CStr cannot convert DBNull.
                Call create_image(ObjGen.CheckNull(dt8.Rows(i)("fodprice"), ""), CStr(dt8.Rows(i)("fodid")))
            Next i
        End If
    End Sub
    Sub create_image_seat()
        Dim i As Integer
        Dim strSQL_disc As String = "SELECT * FROM tblmast "
        ' Same pattern as create_image_foodprice, over tblmast, reusing dt8.
        dt8 = objSQL.GetDataTable(strSQL_disc, "tb1")
        If Not dt8 Is Nothing Then
            For i = 0 To dt8.Rows.Count - 1
                ' A table without a seat count gets an empty image.
                Call create_image_seat(ObjGen.CheckNull(dt8.Rows(i)("tblseat"), ""), CStr(dt8.Rows(i)("tblid")))
            Next i
        End If
    End Sub
    Private Sub create_image(ByVal str As String, ByVal fod_id As String)
        Try
            Dim string_input As String = str
            Dim the_forecolor As Color = Color.Black
            Dim the_bucolor As Color = Color.Transparent
            Dim font_n As String = "Tahoma"
            Dim font_size As Integer = 10
            Dim min_w As Integer = 20
            Dim min_h As Integer = 30
            ' Width follows the text length: up to 2 characters gives 30, 3 gives 35, 4 gives 42,
            ' and each further character 7 more, as FoodDetail draws it.
            If str.Length = 3 Then
                min_h = 35
            ElseIf str.Length >= 4 Then
                min_h = 7 * str.Length + 14
            ElseIf str.Length <= 2 Then
                min_h = 30
            End If
            Dim fod_idFile As String = fod_id
            Dim aFont As Font = New Font(font_n, font_size, FontStyle.Regular)
            ' Bitmap takes width then height, so min_h is the width and min_w the fixed 20-pixel
            ' height.
            Dim aBitmap As New Bitmap(min_h, min_w)
            Dim aGrGraphics As Graphics = Graphics.FromImage(aBitmap)
            ' Clearing to transparent keeps every pixel not covered by text transparent in the
            ' saved PNG.
            aGrGraphics.Clear(Color.Transparent)
            aGrGraphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            aGrGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            aGrGraphics.DrawString(string_input, aFont, New SolidBrush(Color.FromArgb(0, 0, 0)), 0.5, 0.5)
            ' File.Create overwrites an existing file of the same name; if that file is locked,
            ' the Catch shows a message and skips this row, while the caller's loop continues with
            ' the next row, so several locked files give several messages.
            Using s As IO.Stream = IO.File.Create(ShareValue.SavePath & "foodprice\" & fod_idFile & ".PNG") : aBitmap.Save(s, System.Drawing.Imaging.ImageFormat.Png) : End Using
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถอัพเดทไฟล์ภาพได้ เนื่องจากภาพเก่าที่เคยสร้างไว้ถูก Lock เนื่องจากก่อนใช้งานฟังก์ชั่นนี้คุณได้เปิดหน้าแผนผังโต๊ะก่อนแล้ว")
            Exit Sub
        End Try
    End Sub
    Private Sub create_image_seat(ByVal str As String, ByVal fod_id As String)
        Try
            Dim string_input As String = str
            Dim the_forecolor As Color = Color.Black
            Dim the_bucolor As Color = Color.Transparent
            Dim font_n As String = "Tahoma"
            Dim font_size As Integer = 9
            Dim min_w As Integer = 20
            ' Seat labels are a fixed 20 by 20 pixels with 9-point text whatever the text length,
            ' unlike the price labels.
            Dim min_h As Integer = 20
            Dim fod_idFile As String = fod_id
            Dim aFont As Font = New Font(font_n, font_size, FontStyle.Regular)
            Dim aBitmap As New Bitmap(min_h, min_w)
            Dim aGrGraphics As Graphics = Graphics.FromImage(aBitmap)
            aGrGraphics.Clear(Color.Transparent)
            aGrGraphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            aGrGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            aGrGraphics.DrawString(string_input, aFont, New SolidBrush(Color.FromArgb(0, 0, 0)), 0.5, 0.5)
            ' The file is named by tblid, matching the path that Button2's UPDATE stores.
            Using s As IO.Stream = IO.File.Create(ShareValue.SavePath & "table_seat\" & fod_idFile & ".PNG") : aBitmap.Save(s, System.Drawing.Imaging.ImageFormat.Png) : End Using
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถอัพเดทไฟล์ภาพได้ เนื่องจากภาพเก่าที่เคยสร้างไว้ถูก Lock เนื่องจากก่อนใช้งานฟังก์ชั่นนี้คุณได้เปิดหน้าแผนผังโต๊ะก่อนแล้ว")
            Exit Sub
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        'สร้างไฟล์ภาพ ก่อน แล้ว update
        Call delete_file_seat()
        Call create_image_seat()
        ' Example: tblid 5 gets table_seat\5.PNG.
        Dim sql As String = "UPDATE tblmast SET tblmast.tbl_seat_image = 'table_seat\' + cast(tblid as varchar) + '.PNG'"
        objSQL.ExecNonquery(sql)
        Me.Cursor = Cursors.Default
        MessageBox.Show("ดำเนินการเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' Shows the main menu before closing this form, so the application keeps a visible window.
        MainMenu.Show()
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only a Yes answer runs the wipe; No leaves every table untouched.
        If MessageBox.Show("ข้อมูลที่คุณล้างจะไม่สามารถกู้กลับได้ โปรดตรวจสอบให้แน่ใจว่าคุณได้ทำการสำเนาข้อมูลไว้แล้ว" & vbCrLf & "ยืนยันการล้างข้อมูลใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' ordtrans and billctrl are emptied with TRUNCATE, the rest of this group with DELETE.
            Call truncate_table("ordtrans")
            Call delete_table("ordtrans_sp")
            Call delete_table("Devmast")
            Call delete_table("kitstat")
            Call truncate_table("billctrl")
            Call delete_table("tblsplit")
            Call delete_table("tbCustNum")
            Call delete_table("money_of_day")
            Call delete_table("IncludeBill")
            Call delete_table("opncashdrawer")
            Call delete_table("IncomeByMember")
            Call delete_table("Accounting")
            Call delete_table("Tran_movetable")

            ' These four tables go through the print-server connection, not the main one.
            Call delete_table_PrintServer("PrintList")
            Call delete_table_PrintServer("PrintList_lot")
            Call delete_table_PrintServer("PrintList_BK")
            Call delete_table_PrintServer("PrintList_lot_BK")

            Call delete_table("Accounting")
            Call delete_table("trn_open_table")
        End If
    End Sub
    Sub truncate_table(ByVal table_n As String)
        'คำสั่งคิวรี่
        Dim sqlstmt As String = ""
        ' The table name is concatenated directly, so callers pass a literal table name.
        sqlstmt = "TRUNCATE TABLE " & table_n & " "
        objacc.ExecNonquery(sqlstmt)
    End Sub
    Sub delete_table(ByVal table_n As String, Optional ByVal wherecase As String = "")
        'คำสั่งคิวรี่
        Dim sqlstmt As String = ""
        ' An empty wherecase removes all rows; a non-empty one is appended as given, so it must
        ' begin with WHERE.
        sqlstmt = "delete  from " & table_n & " " & wherecase
        objacc.ExecNonquery(sqlstmt)
    End Sub
    Sub delete_table_PrintServer(ByVal table_n As String)
        'คำสั่งคิวรี่
        Dim sqlstmt As String = ""
        sqlstmt = "TRUNCATE TABLE " & table_n & " "
        ' The same TRUNCATE as truncate_table, but sent through ExecNonquery_PrintServer.
        objacc.ExecNonquery_PrintServer(sqlstmt)
    End Sub
End Class
