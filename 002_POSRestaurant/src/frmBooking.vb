Imports POS_Restaurant.Manage
Public Class frmBooking
    ''' <summary>
    ''' ObjAcc runs the INSERT and UPDATE statements built by SaveBook and UpdateBook, and its
    ''' Boolean result decides whether the form reports success and closes.
    ''' </summary>
    Private ObjAcc As New ManageCon
    ''' <summary>
    ''' The save button sets Type to "ADD" and the update button sets it to "Edit". Nothing in this
    ''' form reads it, but it is public, so other code can.
    ''' </summary>
    Public Type As String
    Dim dt As New DataTable
    Dim ObjGen As New General
    ''' <summary>
    ''' Status is set to "A" before each insert or update and is written into ResStatus.
    ''' </summary>
    Dim Status As String = ""
    Dim Blockdate As Date
    ''' <summary>
    ''' These values hold dates as text in the "dd/MM/yyyy hh:mm:ss tt" layout and are parsed back
    ''' with CDate for comparisons. MyDate is scratch space shared by the Set...Date helpers.
    ''' </summary>
    Dim MyDate, ReleaseDate, PreBookDate, BookDate As String
    Dim EngClass As New EngClass
    Private Sub frmBooking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmBooking()
        End If
        txtTbName.Focus()
    End Sub

    ''' <summary>
    ''' A selected index of -1 leaves each time combo blank, which validate_field then rejects until
    ''' a new time is chosen.
    ''' </summary>
    Public Sub ClearAlldata()
        With Me
            .txtName.Text = ""
            .txtTbName.Text = ""
            .H.SelectedIndex = -1
            .M.SelectedIndex = -1
            .Ship.SelectedIndex = -1
            .txtNum.Value = 0
            .txtRemark.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Checks the hour, minute and AM/PM combos first, then the name and table. The first empty one
    ''' gets a message and the focus, and False stops the caller before any date or SQL work.
    ''' </summary>
    Public Function validate_field() As Boolean
        If H.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลเวลาที่ต้องการจอง!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            H.Focus()
            Return False
        ElseIf M.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลเวลาที่ต้องการจอง!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            M.Focus()
            Return False
        ElseIf Ship.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลเวลาที่ต้องการจอง!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Ship.Focus()
            Return False
        ElseIf txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtName.Focus()
            Return False
        ElseIf txtTbName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtTbName.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The block time is the booking time moved earlier by Pre_Time minutes. It calls SetBookDate
    ''' itself, so it always uses the current combo values.
    ''' </summary>
    Private Sub SetBlockDate()
        SetBookDate()
        MyDate = BookDate
        ' For example, a booking at 07:30 PM with a Pre_Time of 30 gives 07:00 PM on the same day.
        Blockdate = Format(DateAdd(DateInterval.Minute, Pre_Time * -1, CDate(MyDate)), "dd/MM/yyyy hh:mm:ss tt")
        ' A result of exactly 12:00 PM becomes 11:59 PM, the same substitution the other helpers
        ' make.
        Blockdate = Blockdate.ToString.Replace("12:00 PM", "11:59 PM")
    End Sub
    ''' <summary>
    ''' The release time is the booking time moved later by Define_Time minutes, so 07:30 PM plus 90
    ''' gives 09:00 PM.
    ''' </summary>
    Private Sub SetReleaseDate()
        SetBookDate()
        MyDate = BookDate
        ReleaseDate = Format(DateAdd(DateInterval.Minute, Define_Time, CDate(MyDate)), "dd/MM/yyyy hh:mm:ss tt")
        ReleaseDate = ReleaseDate.Replace("12:00 PM", "11:59 PM")
    End Sub
    ''' <summary>
    ''' Sets the earliest time a booking may have, which is now plus Pre_Book_Time minutes. The save
    ''' and update handlers reject any booking before it.
    ''' </summary>
    Private Sub SetPreBookDate()
        MyDate = Now
        PreBookDate = Format(DateAdd(DateInterval.Minute, Pre_Book_Time, CDate(MyDate)), "dd/MM/yyyy hh:mm:ss tt")
        PreBookDate = PreBookDate.Replace("12:00 PM", "11:59 PM")
    End Sub
    Private Sub SetBookDate()
        ' Joins the picker text with the hour, minute and AM/PM, so "7", "30" and "PM" give
        ' "<date> 7:30 PM". CDate must be able to parse this result in the current culture for the
        ' later comparisons to work.
        BookDate = dtpBDate.Text & " " & H.Text & ":" & M.Text & " " & Ship.Text
        BookDate = BookDate.Replace("12:00 PM", "11:59 PM")
    End Sub
    ''' <summary>
    ''' Reads BookDate, Blockdate and ReleaseDate, so SetBookDate, SetBlockDate and SetReleaseDate
    ''' must run first, as they do in tbSave_Click.
    ''' </summary>
    Public Function SaveBook() As Boolean
        Status = "A"
        Dim sql As String = "Insert Into Tbl_reserv(ResName,ResTableno,ResDate,ResNum,Remark,ResStatus,CreateDate,CreateUser,Res_Blockdate,Res_ReleaseDate)" & _
                            "values('<ResName>','<ResTableno>','<ResDate>',<ResNum>,'<Remark>','<ResStatus>','" & ObjGen.ChgDate(Now, 0) & "','<CreateUser>','<Res_Blockdate>','<Res_ReleaseDate>')"
        ' Single quotes are doubled so the typed text stays inside its SQL literal, so O'Neil
        ' becomes O''Neil.
        sql = sql.Replace("<ResName>", txtName.Text.Replace("'", "''"))
        sql = sql.Replace("<ResTableno>", txtTbName.Text.Replace("'", "''"))
        sql = sql.Replace("<ResDate>", ObjGen.ChgDate(BookDate, 0))
        ' Invariant culture keeps the guest count in a plain numeric form regardless of regional
        ' settings.
        sql = sql.Replace("<ResNum>", txtNum.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
        ' This statement always writes Remark as empty.
        sql = sql.Replace("<Remark>", "")
        sql = sql.Replace("<ResStatus>", Status)
        sql = sql.Replace("<CreateUser>", UserDetail(2))
        sql = sql.Replace("<Res_Blockdate>", ObjGen.ChgDate(Blockdate, 0))
        sql = sql.Replace("<Res_ReleaseDate>", ObjGen.ChgDate(ReleaseDate, 0))
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Uses the same columns as SaveBook but updates the row whose ResID is in txtID. CreateDate
    ''' and CreateUser are overwritten with the current time and user.
    ''' </summary>
    Public Function UpdateBook() As Boolean
        Status = "A"
        Dim sql As String = "Update Tbl_reserv set ResName = '<ResName>',ResTableno = '<ResTableno>',ResDate = '<ResDate>',ResNum = <ResNum>,Remark = '<Remark>',ResStatus = '<ResStatus>'," & _
                            "CreateDate = '" & ObjGen.ChgDate(Now, 0) & "', CreateUser = '<CreateUser>',Res_Blockdate = '<Res_Blockdate>',Res_ReleaseDate = '<Res_ReleaseDate>'where ResID = " & txtID.Text
        sql = sql.Replace("<ResName>", txtName.Text.Replace("'", "''"))
        sql = sql.Replace("<ResTableno>", txtTbName.Text.Replace("'", "''"))
        sql = sql.Replace("<ResDate>", ObjGen.ChgDate(BookDate, 0))
        sql = sql.Replace("<ResNum>", txtNum.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
        sql = sql.Replace("<Remark>", "")
        sql = sql.Replace("<ResStatus>", Status)
        sql = sql.Replace("<CreateUser>", UserDetail(2))
        sql = sql.Replace("<Res_Blockdate>", ObjGen.ChgDate(Blockdate, 0))
        sql = sql.Replace("<Res_ReleaseDate>", ObjGen.ChgDate(ReleaseDate, 0))
        Return ObjAcc.ExecNonquery(sql)
    End Function

    ''' <summary>
    ''' Validates the input, computes all four times, and inserts only if the booking is not earlier
    ''' than PreBookDate. On success it refreshes the search list and closes the form.
    ''' </summary>
    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
        Type = "ADD"
        If validate_field() = True Then
            SetBookDate()
            SetPreBookDate()  'Pre_Book
            SetBlockDate()  'Blockdate
            SetReleaseDate()  'Release_Date

            ' Both texts are parsed back into dates, and a booking equal to PreBookDate is
            ' accepted.
            If CDate(BookDate) >= CDate(PreBookDate) Then
                If SaveBook() = True Then
                    MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    frmSearchBook.ShowData()
                    Me.Close()
                End If
            Else
                ' The message shows PreBookDate so the user sees the earliest time they may
                ' choose.
                MessageBox.Show("ไม่สามารถจองโต๊ะย้อนหลังได้ และโปรดจองโต๊ะล่วงหน้า 2 ชม!!" & vbCrLf & _
                                "กรุณาเลือกเวลาจองหลัง " & PreBookDate, "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                H.Focus()
            End If
        End If
    End Sub


    Private Sub TbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbClose.Click
        frmSearchBook.ShowData()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The table list dialog opens only after a full booking time is chosen.
    ''' </summary>
    Private Sub btnTb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTb.Click
        If H.Text <> "" And M.Text <> "" And Ship.Text <> "" Then
            frmTableList.ShowDialog()
        Else
            MessageBox.Show("กรุณาระบุเวลาจองก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            H.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Follows tbSave_Click but updates the existing row. The Set... calls run in a different
    ''' order, but each one computes its value on its own, so the results match.
    ''' </summary>
    Private Sub TbUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbUpdate.Click
        Type = "Edit"
        If validate_field() = True Then
            SetBookDate()
            SetBlockDate()
            SetReleaseDate()
            SetPreBookDate()
            If CDate(BookDate) >= CDate(PreBookDate) Then
                If UpdateBook() = True Then
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAlldata()
                    frmSearchBook.ShowData()
                    Me.Close()
                End If
            Else
                MessageBox.Show("ไม่สามารถจองโต๊ะย้อนหลังได้ และโปรดจองโต๊ะล่วงหน้า 2 ชม!!" & vbCrLf & _
                                "กรุณาเลือกเวลาจองหลัง " & PreBookDate, "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Changing the hour clears the chosen table, so validate_field forces a table to be picked
    ''' again for the new time.
    ''' </summary>
    Private Sub H_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles H.SelectionChangeCommitted
        txtTbName.Text = ""
    End Sub
End Class
