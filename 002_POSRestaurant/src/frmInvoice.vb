' Attaches a customer to a paid bill, records an invoice row for it and starts full-receipt
' printing on a worker thread. On load the form fills the title list, generates a new customer ID,
' lists the paid bill IDs and loads the current shop details. Choosing a bill fills the order
' grid. A member can be loaded by typing an ID or by picking from the member list dialog, and that
' member's ID replaces the generated one. The save button runs validation, member insert, invoice
' insert and printing in that order, and the invoice number found during the insert is kept in a
' field for the print job.
Imports POS_Restaurant.Prepare_data
Public Class frmInvoice
    Dim EngClass As New EngClass
    Private ObjAcc As New Manage.ManageCon
    Private ObjGen As New General
    ''' <summary>
    ''' Set by FindMaxInVoice inside InsertInvoice and then read by print_invoice, so it only holds
    ''' the current number after InsertInvoice has run.
    ''' </summary>
    Dim MaxInVoice As Integer = 0
    Private Prapare_data As New Prepare_datatoprint

    Private Sub frmInvoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            frmMemberList2.ShowDialog()
            ' The dialog's memID is compared with "0", so "0" is treated as no member picked and
            ' the form is left unchanged.
            If frmMemberList2.memID <> "0" Then
                Memid.Text = frmMemberList2.memID
                bindmember_detail()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters: init binds the title list before clear_data blanks the fields and sets a
    ''' fresh customer ID. bindbilid selects the placeholder, which the change handler ignores.
    ''' retreivedata fills the shop labels that Validate_field checks.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_frmInvoice()
        End If
        If ShareValue.screenWidth >= 1280 Then
            ObjAcc.check_environment_invoice()
        End If
        init()
        clear_data()
        bindbilid()
        retreivedata()
    End Sub

    Private Sub init()
        Dim dtTemp As New DataTable
        Dim strSQL As String = "select distinct InitialName ,InitialID from Initial order by InitialID"
        Try
            dtTemp = ObjAcc.GetDataTable(strSQL, "tb1")
            If dtTemp.Rows.Count > 0 Then
                txtTitle.DataSource = dtTemp
                txtTitle.DisplayMember = "InitialName"
                txtTitle.ValueMember = "InitialID"
                ' The first title is selected here, but clear_data runs next on load and sets the
                ' box's Text to empty.
                txtTitle.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbNewLine + ex.StackTrace, "Error")
        End Try
    End Sub
    Private Sub clear_data()
        ' "0" is the same no-member value that bindmember_detail writes back when a lookup finds
        ' nothing.
        Memid.Text = "0"
        ' txtID gets a newly generated ID, which a member lookup may replace.
        find_memid()
        DataGrid_list.Rows.Clear()
        txtTitle.Text = ""
        txtName.Text = ""
        txtAdd.Text = ""
        txtProvice.Text = ""
        txtPostcode.Text = ""
        txtTel.Text = ""
        txtName.BackColor = Color.White
        txtAdd.BackColor = Color.White
        txtProvice.BackColor = Color.White
        txtPostcode.BackColor = Color.White
        txtTel.BackColor = Color.White
        ' txtTitle is not among the boxes reset here, so a title highlighted by Validate_field
        ' keeps its colour.
        bilid_tbx.BackColor = Color.White
    End Sub

    Sub BindOrder()
        ' The grid is cleared before the placeholder check, so choosing the placeholder leaves the
        ' grid empty rather than showing the previous bill.
        DataGrid_list.Rows.Clear()
        Dim strSQL As String
        Dim dtTemp As DataTable
        If bilid_tbx.Text <> "โปรดเลือก Bill id" Then
            ' Only order lines whose ordstat is 'จ่าย' for the chosen bill are listed; the bill
            ' number is placed into the SQL unquoted.
            strSQL = "select ordid,ordfnamesp,ordprice,ordqty from ordtrans where ordbill = " & bilid_tbx.Text & " and ordstat = 'จ่าย'"
            dtTemp = ObjAcc.GetDataTable(strSQL, "")
            If dtTemp.Rows.Count > 0 Then
                For i = 0 To dtTemp.Rows.Count - 1
                    DataGrid_list.Rows.Add()
                    ' Rows.Count is read after Add, so the index column numbers rows from 1. For
                    ' example, the third order line gets 3.
                    DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("index").Value = DataGrid_list.Rows.Count
                    DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordid").Value = dtTemp.Rows(i)("ordid")
                    DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordfnamesp").Value = dtTemp.Rows(i)("ordfnamesp")
                    DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordprice").Value = dtTemp.Rows(i)("ordprice")
                    DataGrid_list.Rows(DataGrid_list.Rows.Count - 1).Cells("ordqty").Value = dtTemp.Rows(i)("ordqty")
                Next
            End If
        End If

    End Sub

    Sub bindbilid()
        Dim strSQL As String
        Dim dtTemp As DataTable
        bilid_tbx.Items.Clear()
        ' The placeholder always sits at index 0, ahead of the bill IDs, and Validate_field and
        ' BindOrder both test for this exact text.
        bilid_tbx.Items.Add("โปรดเลือก Bill id")
        ' Only bills whose bilstatus is 'จ่าย' are offered, and distinct removes repeated IDs.
        strSQL = "select distinct billid from billctrl where bilstatus = 'จ่าย'"
        dtTemp = ObjAcc.GetDataTable(strSQL, "tb1")
        If dtTemp.Rows.Count > 0 Then
            For i = 0 To dtTemp.Rows.Count - 1
                bilid_tbx.Items.Add(dtTemp.Rows(i)("billid"))
            Next
        End If
        ' Selecting index 0 raises SelectedIndexChanged, and the handler ignores it because the
        ' text is the placeholder.
        bilid_tbx.SelectedIndex = 0

    End Sub
    Private Sub DataGrid_list_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid_list.CellClick

    End Sub

    Private Sub bilid_tbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bilid_tbx.SelectedIndexChanged
        ' The change handler skips both an empty text and the placeholder, so BindOrder only runs
        ' for a real bill ID.
        If bilid_tbx.SelectedIndex > -1 And ObjGen.CheckNull(bilid_tbx.Text, "") <> "" And ObjGen.CheckNull(bilid_tbx.Text, "") <> "โปรดเลือก Bill id" Then
            BindOrder()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bindmember_detail()
    End Sub
    Private Sub bindmember_detail()
        Dim strSQL As String = "SELECT Member.*, Initial.InitialName, PrivilegeMember.MemberTypeName, PrivilegeMember.AdmitMemberfee, " _
                                & "PrivilegeMember.MemberRenew, PrivilegeMember.MemberDuration, PrivilegeMember.BuyRateDiscount,MemberUpgrade,YearRenew  " _
                                & "FROM (Member left JOIN Initial ON Member.InitialID = Initial.InitialID) left JOIN PrivilegeMember ON Member.MemberType = PrivilegeMember.MemberType  where Member.MemberID = '" & Memid.Text.Replace("'", "''") & "'"
        Dim dtMember As New DataTable
        dtMember = ObjAcc.GetDataTable(strSQL, "tb")
        If Not dtMember Is Nothing Then
            If dtMember.Rows.Count > 0 Then
                ' The loaded member's ID overwrites the generated one in txtID. SaveMember then
                ' finds this ID already present and skips the insert.
                txtID.Text = ObjGen.CheckNull(dtMember.Rows(0)("MemberID"), "")
                txtTitle.SelectedValue = dtMember.Rows(0)("InitialID")
                txtTitle.Text = ObjGen.CheckNull(dtMember.Rows(0)("InitialName"), "")
                txtName.Text = ObjGen.CheckNull(dtMember.Rows(0)("FullName"), "")
                txtAdd.Text = ObjGen.CheckNull(dtMember.Rows(0)("Address"), "")
                txtProvice.Text = ObjGen.CheckNull(dtMember.Rows(0)("Province"), "")
                txtPostcode.Text = ObjGen.CheckNull(dtMember.Rows(0)("PostCode"), "")
                txtTel.Text = ObjGen.CheckNull(dtMember.Rows(0)("Telephone"), "")
            Else
                MessageBox.Show("หมายเลขสมาชิกที่ท่านระบุไม่มีในระบบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Memid.Text = "0"
                Memid.Focus()
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        addMember()
    End Sub
    Private Sub find_memid()

        ' SUBSTRING from position 2 drops the first character of each ID and casts the rest to
        ' int. Only IDs containing C whose number part is at least 53001 are counted, and 53001 is
        ' returned when none exist. For example, if the highest is C53007, the query gives 53008
        ' and the ID becomes C53008.
        Dim maxid As Integer = ObjAcc.ExecScalar("select case when max(cast(SUBSTRING(MemberID,2,len(MemberID)) as int))+1 is null then 53001 else  max(cast(SUBSTRING(MemberID,2,len(MemberID)) as int))+1  end from Member  where cast(SUBSTRING(MemberID,2,len(MemberID)) as int) >= 53001 and MemberID like '%C%'")

        ' When ExecScalar yields 0, the ID is built as C, then the last two digits of the current
        ' year, then 001.
        If maxid = 0 Then
            txtID.Text = "C" & Year(Now()).ToString.Substring(2)
            txtID.Text = txtID.Text & "001"
        Else
            txtID.Text = "C" & maxid
        End If

    End Sub
    Private Sub addMember()
        ' Each step runs only if the one before it returned True.
        If Validate_field() Then
            If SaveMember() Then
                If InsertInvoice() Then
                    If print_invoice() Then
                        MessageBox.Show("สั่งพิมเรียบร้อย")
                        MainMenu.Show()
                        Me.Close()
                    Else
                        MessageBox.Show("คุณไม่ได้กำหนดใน Backend ให้มีการพิมพ์ใบกำกับภาษี")

                    End If
                End If
                ' clear_data runs whenever SaveMember succeeds, including when InsertInvoice
                ' fails, when printing is off, and after Me.Close.
                clear_data()
            End If
        End If
    End Sub
    Function print_invoice() As Boolean
        ' Printing happens only when the Full_Receipt_Print setting is "Y". A False result makes
        ' addMember show the message that printing is not configured.
        If ShareValue.Full_Receipt_Print = "Y" Then

            ' The parameters carry MaxInVoice, the chosen bill, the customer ID and the VAT and
            ' service-charge settings. The service-charge percent is passed as 0 unless SV_Charge
            ' is "Y".
            Dim _ThreadParms As New ThreadParms_Invoice(MaxInVoice, bilid_tbx.Text, txtID.Text, IIf(ShareValue.SV_Charge = "Y", ShareValue.SV_Percent, 0), ShareValue.Vat_Percent, ShareValue.Full_Receipt_language, ShareValue.Vat_Type, ShareValue.Vat_cal, ShareValue.SV_cal, ShareValue.SV_Charge, ShareValue.Full_Receipt_copy)
            Dim _ThreadWorker As New FullReceipt_ThreadWorker(_ThreadParms)

            AddHandler _ThreadWorker.OnAbort, AddressOf Worker_OnAbort
            AddHandler _ThreadWorker.OnError, AddressOf Worker_OnError
            AddHandler _ThreadWorker.OnFinish, AddressOf Worker_OnFinish


            _ThreadWorker.Start()

            ' True is returned as soon as the worker starts, not when printing ends. The abort,
            ' error and finish handlers below take no action, so the form is not told how the job
            ' turned out.
            Return True
        Else
            Return False
        End If

    End Function


    Private Sub Worker_OnAbort(ByVal Sender As Object, ByVal EventArgs As ThreadWorkerAbortEventArgs(Of ThreadParms_Invoice))

    End Sub

    Private Sub Worker_OnError(ByVal Sender As Object, ByVal EventArgs As ThreadWorkerErrorEventArgs(Of ThreadParms_Invoice))

    End Sub

    Private Sub Worker_OnFinish(ByVal Sender As Object, ByVal EventArgs As ThreadWorkerFinishEventArgs(Of ThreadParms_Invoice))

    End Sub
    Function InsertInvoice() As Boolean
        FindMaxInVoice()
        ' The date is written into the SQL through ObjGen.ChgDate with format argument 0, while
        ' the other values are filled in by replacing the placeholder tokens below.
        Dim strSQL As String = "Insert Into Invoice(InvoiceNo,Memid,Billid,CreateDate,Createuser) " _
                                & "values(<InvoiceNo>,'<Memid>',<Billid>,'" & ObjGen.ChgDate(Now(), 0) & "','<Createuser>')"
        ' FindMaxInVoice, called first, has set MaxInVoice, so the row gets the next invoice
        ' number and print_invoice later reuses the same number.
        strSQL = strSQL.Replace("<InvoiceNo>", MaxInVoice)
        strSQL = strSQL.Replace("<Memid>", txtID.Text.Replace("'", "''"))
        strSQL = strSQL.Replace("<Billid>", bilid_tbx.Text)
        ' Createuser is stored as an empty string.
        strSQL = strSQL.Replace("<Createuser>", "")

        Return ObjAcc.ExecNonquery(strSQL)

    End Function


    Private Sub FindMaxInVoice()
        MaxInVoice = 0
        Dim strSql As String = "select Max(InvoiceNo) as maxid from Invoice "
        Dim dtmax As New DataTable
        dtmax = ObjAcc.GetDataTable(strSql, "")
        If dtmax.Rows.Count > 0 Then
            ' A NULL maximum on an empty table becomes 0, giving 1; otherwise the number is the
            ' maximum plus 1. For example, a maximum of 41 gives 42.
            MaxInVoice = IIf(ObjGen.CheckNull(dtmax.Rows(0)("maxid"), "") = "", 0, dtmax.Rows(0)("maxid")) + 1
            Return
        Else
            MaxInVoice = 1
            Return

        End If
    End Sub

    Public Function Validate_field() As Boolean

        ' retreivedata writes "<-ไม่มี->" when no row is marked as the current shop, so saving is
        ' refused until shop data exists.
        If tbx_shopid.Text = "<-ไม่มี->" Then
            MessageBox.Show("คุณยังไม่ได้จัดการข้อมูลร้านค้า กรุณาออกไปที่เมนูหลัก และเลือกจัดการข้อมูลร้านค้าก่อน!!")
            Return False
        End If


        ' The checks run top to bottom and stop at the first empty field. That field gets the
        ' focus and a LightSkyBlue background, which clear_data later resets to white.
        If bilid_tbx.Text = "โปรดเลือก Bill id" Or bilid_tbx.Text = "" Then
            MessageBox.Show("กรุณาระบุหมายเลขบิล")
            bilid_tbx.Focus()
            bilid_tbx.BackColor = Color.LightSkyBlue
            Return False
        End If

        If txtTitle.Text = "" Then
            MessageBox.Show("กรุณาระบุคำนำหน้าชื่อ")
            txtTitle.Focus()
            txtTitle.BackColor = Color.LightSkyBlue
            Return False
        End If

        If txtName.Text = "" Then
            MessageBox.Show("กรุณาระบุชื่อ-นามสกุลลูกค้า")
            txtName.Focus()
            txtName.BackColor = Color.LightSkyBlue
            Return False
        End If

        If txtAdd.Text = "" Then
            MessageBox.Show("กรุณาระบุที่อยู่")
            txtAdd.Focus()
            txtAdd.BackColor = Color.LightSkyBlue
            Return False
        End If

        If txtProvice.Text = "" Then
            MessageBox.Show("กรุณาระบุจังหวัด")
            txtProvice.Focus()
            txtProvice.BackColor = Color.LightSkyBlue
            Return False
        End If

        If txtPostcode.Text = "" Then
            MessageBox.Show("กรุณาระบุรหัสไปรษณีย์")
            txtPostcode.Focus()
            txtPostcode.BackColor = Color.LightSkyBlue
            Return False
        End If

        If txtTel.Text = "" Then
            MessageBox.Show("กรุณาระบุหมายเลขโทรศัพท์")
            txtTel.Focus()
            txtTel.BackColor = Color.LightSkyBlue
            Return False
        End If
        Return True
    End Function
    Private Sub retreivedata()
        Dim strSQL As String
        ' Only the first row with current_shop = 'Y' is used, even if more than one row matches.
        strSQL = "select * from Shop_detail where current_shop = 'Y'"
        Dim dtTemp As New DataTable
        dtTemp = ObjAcc.GetDataTable(strSQL, "")
        If dtTemp.Rows.Count > 0 Then
            tbx_shopid.Text = dtTemp.Rows(0)("ShopID")
            tbx_shopName.Text = dtTemp.Rows(0)("ShopName")
            tbx_shpname_eng.Text = dtTemp.Rows(0)("ShopName_eng")
            tbx_taxid.Text = dtTemp.Rows(0)("ShopTaxID")
            tbx_add_eng.Text = dtTemp.Rows(0)("Shop_Add_eng")
            tbx_add.Text = dtTemp.Rows(0)("Shop_Add")
            tbx_pro_eng.Text = dtTemp.Rows(0)("Province_eng")
            tbx_pro.Text = dtTemp.Rows(0)("Province")
            tbx_post.Text = dtTemp.Rows(0)("Postcode")
            tbx_tel.Text = dtTemp.Rows(0)("Shop_tel")
        Else
            ' The same marker fills every shop label, and Validate_field checks only the shop ID
            ' label for it.
            tbx_shopid.Text = "<-ไม่มี->"
            tbx_shopName.Text = "<-ไม่มี->"
            tbx_shpname_eng.Text = "<-ไม่มี->"
            tbx_taxid.Text = "<-ไม่มี->"
            tbx_add_eng.Text = "<-ไม่มี->"
            tbx_add.Text = "<-ไม่มี->"
            tbx_pro_eng.Text = "<-ไม่มี->"
            tbx_pro.Text = "<-ไม่มี->"
            tbx_post.Text = "<-ไม่มี->"
            tbx_tel.Text = "<-ไม่มี->"

        End If
    End Sub
    Public Function SaveMember() As Boolean
        Dim chkEx As Integer
        Dim strSQL As String = "select count(*) from Member where MemberID = '" & txtID.Text.Replace("'", "''") & "'"
        chkEx = 0
        ' An ID that already exists counts as success without updating the stored member. This is
        ' the path for members loaded by ID or from the list.
        chkEx = ObjAcc.ExecScalar(strSQL)
        If chkEx = 0 Then
            strSQL = "Insert Into Member(MemberID,InitialID,FullName,Address,Province,PostCode,Telephone) " _
                            & "values('<MemberID>','<InitialID>','<FullName>','<Address>','<Province>','<PostCode>','<Telephone>')"
            strSQL = strSQL.Replace("<MemberID>", txtID.Text.Replace("'", "''"))
            ' InitialID comes from the title list's SelectedValue and not from its displayed text.
            strSQL = strSQL.Replace("<InitialID>", txtTitle.SelectedValue)
            strSQL = strSQL.Replace("<FullName>", txtName.Text.Replace("'", "''"))
            strSQL = strSQL.Replace("<IDCard>", 0)
            strSQL = strSQL.Replace("<Address>", txtAdd.Text.Replace("'", "''"))
            strSQL = strSQL.Replace("<Province>", txtProvice.Text.Replace("'", "''"))
            strSQL = strSQL.Replace("<PostCode>", txtPostcode.Text.Replace("'", "''"))
            strSQL = strSQL.Replace("<Telephone>", txtTel.Text.Replace("'", "''"))
            Return ObjAcc.ExecNonquery(strSQL)

        Else
            Return True

        End If
    End Function
    Private Sub txtTel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTel.KeyPress
        ' Enter is let through before the numeric-only filter, so only other keys are checked by
        ' chkNumericKeyPress.
        If Not Asc(e.KeyChar) = Keys.Enter Then
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub txtPostcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostcode.KeyPress
        If Not Asc(e.KeyChar) = Keys.Enter Then
            ObjGen.chkNumericKeyPress(e)
        End If
    End Sub

    Private Sub Memid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Memid.KeyPress
        ' Pressing Enter in the member ID box loads that member, the same as Button1.
        If Asc(e.KeyChar) = Keys.Enter Then
            bindmember_detail()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Works the same as F2 in the form's KeyDown handler: a picked member replaces the form's
        ' member fields.
        frmMemberList2.ShowDialog()
        If frmMemberList2.memID <> "0" Then
            Memid.Text = frmMemberList2.memID
            bindmember_detail()
        End If
    End Sub
End Class
