' Records liquor bottles that customers leave on deposit, storing brand, remaining quantity,
' depositor name, deposit date, expiry date and a received flag in the Alcohol table. New starts a
' blank entry with the next ID and an expiry date derived from the deposit date, while F2 or the
' list button loads an existing entry through the frmAllist dialog and sets Type to "Update". The
' save button inserts or updates depending on Type, and BtnRe marks a loaded, unexpired,
' unreceived bottle as collected. ClearAllData runs after every successful action and resets Type,
' so each save, delete or receive needs a fresh New or selection.
Imports POS_Restaurant.Manage
Public Class frmAlcohol_Deposits
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Empty means the save button inserts, and "Update" means it updates; only the list selection
    ''' sets "Update", and ClearAllData clears it.
    ''' </summary>
    Public Type As String
    Private ObjAcc As New ManageCon
    Private dt As New DataTable
    Private ObjGen As New General
    Private Timede As Integer
    Private ExDate As DateTime
    Private ExDate2 As DateTime
    ''' <summary>
    ''' Holds the Re_Status letter "Y" or "N" between ReadReceivedStatus or CheckStatus and the SQL
    ''' that writes it.
    ''' </summary>
    Private result As String
    ''' <summary>
    ''' Does the same as ToolStripButton6_Click so F2 opens the list without the toolbar.
    ''' </summary>
    Private Sub frmAlcohol_Deposits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            Type = "Update"
            frmAllist.ShowDialog()
            ' A nonzero AlID means an entry was picked, and a zero AlID leaves the form unchanged.
            If frmAllist.AlID <> 0 Then
                GroupBox1.Enabled = True
                ShowExpiryStatus()
                ToolStripButton2.Text = "บันทึกการปรับปรุง"
                ' Receiving is blocked for a bottle that has already expired or already been
                ' collected.
                If Me.lblAl.Text = "หมดอายุแล้ว" Or Me.lblRe.Text = "รับแล้ว" Then
                    BtnRe.Enabled = False
                Else
                    BtnRe.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub frmAlcohol_Deposits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmAlcohol_Deposits()
        End If
        Dim frmFader As New FormFader
        frmFader.SetscreenCenter(Me)
        txtBrand.Focus()
        Call ClearAllData()
    End Sub

    Private Sub ClearAllData()

        With Me
            .txtID.Text = ""
            .txtBrand.Text = ""
            .txtName.Text = ""
            .txtQuantity.Text = ""
            ' Today in dd/MM/yyyy is the deposit date for a new entry and the base that SetExpiryDate adds
            ' the storage period to.
            .dtpDe.Text = Format(Now(), "dd/MM/yyyy")
            .txtEx.Text = ""
            .txtRe.Text = ""
            .lblAl.Text = ""
            .lblRe.Text = ""
            .Type = ""
            .ToolStripButton2.Text = "บันทึก"
            ' The receive button and input group stay locked until New or a list selection opens
            ' them.
            .BtnRe.Enabled = False
            .GroupBox1.Enabled = False
        End With

    End Sub

    Private Sub AddUser()
        Call ClearAllData()
        GroupBox1.Enabled = True
        txtBrand.Focus()
        ' Continues numbering above 530000, so a current maximum of 530007 yields 530008. When no
        ' such row exists, the query returns 0.
        Dim Alc As Integer = ObjAcc.ExecScalar("select CASE WHEN Max(AlcoholID) is null THEN 0 ELSE Max(AlcoholID)+1 END  from Alcohol where AlcoholID >= 530001")
        If Alc = 0 Then
            ' The first ID is the two-digit year followed by 0001.
            txtID.Text = Year(Now()).ToString.Substring(2) & "0001"
        Else
            txtID.Text = Alc
        End If
        ' SetExpiryDate runs after ClearAllData because it reads dtpDe, which ClearAllData has just set to
        ' today.
        Call SetExpiryDate()
    End Sub

    Public Function validate_field() As Boolean

        Dim quantityValue As Decimal
        ' The TryParse check uses the current culture, the same culture QuantitySql parses with,
        ' so any quantity that passes here can be parsed there.
        If txtBrand.Text = "" Or txtQuantity.Text = "" Or txtName.Text = "" Or Not Decimal.TryParse(txtQuantity.Text, quantityValue) Then
            MessageBox.Show("กรุณาระบุข้อมูลยี่ห้อเหล้า" & vbNewLine & "ปริมาณเหล้าคงเหลือ" & vbNewLine & "และชื่อผู้ฝาก ให้ครบถ้วน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else
            Return True
        End If

    End Function

    Private Function QuantitySql() As String
        ' Re-formats the quantity in invariant culture so the SQL literal uses a dot, for example
        ' "1,5" typed under a comma-decimal culture becomes 1.5. It throws if validate_field has
        ' not passed first.
        Return Decimal.Parse(Me.txtQuantity.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub SetExpiryDate()
        ' The storage period is a number of days taken from the shared setting, so a setting of 30
        ' with a deposit date of the 1st gives an expiry date of the 31st.
        Timede = ShareValue.Time_deposits
        ' Converts the dd/MM/yyyy text back to a DateTime through VB's implicit conversion.
        ExDate = Me.dtpDe.Text
        ExDate2 = DateAdd(DateInterval.Day, Timede, ExDate)
        txtEx.Text = ExDate2
    End Sub

    Private Sub ShowExpiryStatus()
        If frmAllist.AlID <> 0 Then
            ' A bottle counts as expired from the moment the current time reaches the expiry value
            ' returned by the list, not after it.
            If Now() >= frmAllist.Exp Then
                lblAl.Text = "หมดอายุแล้ว"
            Else
                lblAl.Text = "ยังไม่หมดอายุ"
            End If
        End If

    End Sub

    Private Sub ReadReceivedStatus()
        If lblRe.Text = "รับแล้ว" Then
            result = "Y"
        ElseIf lblRe.Text = "ยังไม่ได้รับ" Then
            result = "N"
        End If

    End Sub

    Public Function NewAl() As Boolean

        Dim StrSql As String = "Insert Into Alcohol(AlcoholID,AlcoholBrand,Quantity,DepositsName,DepositsDate,ExpirationDate,Re_Status)" & _
                                " values(<AlcoholID>,'<AlcoholBrand>',<Quantity>,'<DepositsName>','<DepositsDate>','<ExpirationDate>','<Re_Status>')"

        StrSql = StrSql.Replace("<AlcoholID>", Me.txtID.Text)
        ' Single quotes are doubled in free-text fields so names containing an apostrophe stay
        ' inside the SQL string literal.
        StrSql = StrSql.Replace("<AlcoholBrand>", Me.txtBrand.Text.Replace("'", "''"))
        StrSql = StrSql.Replace("<Quantity>", QuantitySql())
        StrSql = StrSql.Replace("<DepositsName>", Me.txtName.Text.Replace("'", "''"))
        StrSql = StrSql.Replace("<DepositsDate>", ObjGen.ChgDate(Me.dtpDe.Text, 0))
        StrSql = StrSql.Replace("<ExpirationDate>", ObjGen.ChgDate(Me.txtEx.Text, 0))
        ' A new deposit is always stored as not yet received.
        StrSql = StrSql.Replace("<Re_Status>", "N")

        Return ObjAcc.ExecNonquery(StrSql)

    End Function

    Public Function UpdateAl() As Boolean

        Dim StrSql As String = "Update Alcohol set " & _
                                "  AlcoholID = <AlcoholID>," & _
                                "AlcoholBrand = '<AlcoholBrand>'," & _
                                "Quantity = <Quantity>," & _
                                "DepositsName = '<DepositsName>'," & _
                                "DepositsDate = '<DepositsDate>'," & _
                                "ExpirationDate = '<ExpirationDate>'," & _
                                "Re_Status = '<Re_Status>' where AlcoholID = " & txtID.Text

        StrSql = StrSql.Replace("<AlcoholID>", Me.txtID.Text)
        StrSql = StrSql.Replace("<AlcoholBrand>", Me.txtBrand.Text.Replace("'", "''"))
        StrSql = StrSql.Replace("<Quantity>", QuantitySql())
        StrSql = StrSql.Replace("<DepositsName>", Me.txtName.Text.Replace("'", "''"))
        StrSql = StrSql.Replace("<DepositsDate>", ObjGen.ChgDate(Me.dtpDe.Text, 0))
        StrSql = StrSql.Replace("<ExpirationDate>", ObjGen.ChgDate(Me.txtEx.Text, 0))
        ' Writes whatever ReadReceivedStatus left in result.
        StrSql = StrSql.Replace("<Re_Status>", result)

        Return ObjAcc.ExecNonquery(StrSql)

    End Function

    Public Function DeleteAl() As Boolean

        Dim StrSql As String = "select * from Alcohol where AlcoholID = " & txtID.Text
        Dim dt As DataTable = ObjAcc.GetDataTable(StrSql, "")

        ' Removes the row by the ID in txtID and returns the execution result.
        Return ObjAcc.ExecNonquery("delete from Alcohol where AlcoholID = " & txtID.Text)

    End Function

    Public Function CheckStatus() As Boolean
        ' Collecting a bottle sets the received flag and stamps ReceiveDate with the current time
        ' in a single UPDATE.
        result = "Y"
        Dim StrSql As String = "Update Alcohol set ReceiveDate = '" & ObjGen.ChgDate(Now(), 0) & "' " & _
                                ",Re_Status = '<Re_Status>'" & _
                               "  where AlcoholID = " & txtID.Text
        StrSql = StrSql.Replace("<Re_Status>", result)
        Return ObjAcc.ExecNonquery(StrSql)
    End Function

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call ClearAllData()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call AddUser()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Type = "Update"
        frmAllist.ShowDialog()
        If frmAllist.AlID <> 0 Then
            GroupBox1.Enabled = True
            ShowExpiryStatus()
            ToolStripButton2.Text = "บันทึกการปรับปรุง"
            If Me.lblAl.Text = "หมดอายุแล้ว" Or Me.lblRe.Text = "รับแล้ว" Then
                BtnRe.Enabled = False
            Else
                BtnRe.Enabled = True
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim flag As Boolean
        ' Both branches need a non-empty ID, so pressing save before New or a selection does
        ' nothing.
        If Type <> "Update" And txtID.Text <> "" Then
            flag = validate_field()
            If flag Then
                If NewAl() Then
                    MessageBox.Show("เพิ่มข้อมูลใหม่เรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call ClearAllData()
                Else

                End If
            End If
        ElseIf Type = "Update" And txtID.Text <> "" Then
            flag = validate_field()
            If flag Then
                ' ReadReceivedStatus must run before UpdateAl, which writes result into Re_Status. If lblRe
                ' matches neither text, result keeps its last value.
                ReadReceivedStatus()
                If UpdateAl() Then
                    MessageBox.Show("ปรับปรุงข้อมูลเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call ClearAllData()
                Else

                End If
            End If
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim chk As Integer = 0
        Dim StrSql As String = "select count(*) from Alcohol where AlcoholID = " & txtID.Text
        ' chk stays 0 when the ID box is empty, so an empty form shows the not-found message
        ' instead of running the count query.
        If txtID.Text <> "" Then chk = ObjAcc.ExecScalar(StrSql)

        If chk > 0 And txtID.Text <> "" Then
            If DeleteAl() Then
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call ClearAllData()
            End If
        Else
            MessageBox.Show("ไม่มีข้อมูลที่คุณต้องการลบในระบบ!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
        ' Closing also closes shadow_frm and returns to MainMenu.
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub BtnRe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRe.Click
        ' BtnRe can only be clicked after a selection has enabled it, so txtID holds a loaded
        ' entry here.
        If CheckStatus() Then
            MessageBox.Show("รับเหล้าเรียบร้อยแล้ว", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call ClearAllData()
        End If
    End Sub
    Private Sub txtQuantity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Enter passes through unfiltered, and every other key is handed to chkNumericKeyPress.
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        ObjGen.chkNumericKeyPress(e)
    End Sub
End Class
