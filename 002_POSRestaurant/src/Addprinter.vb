Imports POS_Restaurant.Manage
''' <summary>
''' Printer management: one printmast row per printer. printdesc is the purpose the printing code
''' looks up (Bill, Report, Kit, Dressing, Outofmenu); food items point at Kit printers by
''' printerid.
''' </summary>
Public Class Addprinter
    Dim EngClass As New EngClass
    Dim objacc As New ManageCon
    Dim objgen As New General

    ''' <summary>
    ''' Loading translates the captions when English is set, centres the form, lists this machine's
    ''' installed printers, then resets the fields and fills the grid.
    ''' </summary>
    Private Sub Addprinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Addprinter()
        End If
        Dim frm As New FormFader
        frm.SetscreenCenter(Me)
        cbxName.Items.Clear()
        ' If listing the printers throws, the error is dropped. cbxName keeps any names already
        ' added and the form still loads.
        Try
            For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cbxName.Items.Add(strPrinter)
            Next
        Catch ex As Exception
        End Try
        ClearAlldata()
        showdata()
    End Sub

    Private Sub showdata()
        ' CellClick reads these columns by name, so renaming or removing one here breaks row
        ' selection.
        dgvPrinter.DataSource = objacc.GetDataTable("select printerid,printername,printerType,printdesc,pcname,print_version,order_style,memo1,sendtoprint from printmast order by printerid", "")
    End Sub

    Private Sub ClearAlldata()
        ' An empty txtID means no row is chosen. Update and delete both use this to decide whether
        ' to act.
        txtID.Text = ""
        cbxName.Text = ""
        ' These fixed indexes need the designer lists to hold enough items. cbxDesc needs at least
        ' three, otherwise setting SelectedIndex throws.
        cbxType.SelectedIndex = 0
        cbxVersion.Text = ""
        cbxDesc.SelectedIndex = 2
        ' A new printer defaults to the host name of the machine this form runs on.
        txtPC.Text = Net.Dns.GetHostName()
        cbxStyle.SelectedIndex = 0
        RadioButton1.Checked = True
        txtMemo.Text = ""
    End Sub

    Private Sub dgvPrinter_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPrinter.CellClick
        ' RowIndex is -1 when the header row is clicked, which fills nothing.
        If e.RowIndex <> -1 Then
            Dim r As DataGridViewRow = dgvPrinter.Rows(e.RowIndex)
            txtID.Text = objgen.CheckNull(r.Cells("printerid").Value, "")
            cbxName.Text = objgen.CheckNull(r.Cells("printername").Value, "")
            cbxType.Text = objgen.CheckNull(r.Cells("printerType").Value, "")
            cbxVersion.Text = objgen.CheckNull(r.Cells("print_version").Value, "")
            cbxDesc.Text = objgen.CheckNull(r.Cells("printdesc").Value, "")
            txtPC.Text = objgen.CheckNull(r.Cells("pcname").Value, "")
            cbxStyle.Text = objgen.CheckNull(r.Cells("order_style").Value, "")
            ' Only "Y" selects RadioButton1. A null, empty or any other value selects RadioButton2
            ' on the next line.
            RadioButton1.Checked = (objgen.CheckNull(r.Cells("sendtoprint").Value, "") = "Y")
            RadioButton2.Checked = Not RadioButton1.Checked
            txtMemo.Text = objgen.CheckNull(r.Cells("memo1").Value, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs an insert or update whose parameters are the form's fields and, for an update (id not
    ''' 0), the printerid; then reloads.
    ''' </summary>
    Private Sub SavePrinter(ByVal sql As String, ByVal id As Integer)
        ' The printer name is the only field checked before saving.
        If cbxName.Text = "" Then
            MessageBox.Show("กรุณาระบุข้อมูลให้ครบ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The list order matches the positional parameters @p0 to @p7 in both statements. For an
        ' update the printerid is appended as the ninth value, @p8. For example, editing printer 3
        ' passes eight field values and then 3.
        Dim values As New List(Of Object) From {cbxName.Text, cbxType.Text, cbxDesc.Text, txtPC.Text, cbxVersion.Text, cbxStyle.Text, txtMemo.Text, IIf(RadioButton1.Checked, "Y", "N")}
        If id <> 0 Then values.Add(id)
        ' If the statement does not succeed, the fields keep what was typed and the grid is not
        ' reloaded.
        If objacc.ExecNonquery(sql, values.ToArray()) = True Then
            MessageBox.Show("บันทึกข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ClearAlldata()
            showdata()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If txtID.Text <> "" Then
            ' txtID is only filled from the grid's printerid column, so CInt gets that stored id.
            SavePrinter("update printmast set printername = @p0, printerType = @p1, printdesc = @p2, pcname = @p3, print_version = @p4, order_style = @p5, memo1 = @p6, sendtoprint = @p7 where printerid = @p8", CInt(txtID.Text))
        Else
            MessageBox.Show("ข้อมูลนี้เป็นข้อมูลใหม่ ยังไม่มีในระบบ กรุณาใช้ปุ่ม 'บันทึกเป็นรายการใหม่' แทน", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' printerid is left out of the column list and no id is appended, so eight values fill @p0
        ' to @p7.
        SavePrinter("insert into printmast (printername,printerType,printdesc,pcname,print_version,order_style,memo1,sendtoprint) values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7)", 0)
    End Sub

    ''' <summary>
    ''' A printer that food items still print to (fodmast.fodprinter) is kept.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' With no row chosen the button does nothing.
        If txtID.Text = "" Then Exit Sub
        If objacc.Checkuseprinter(CInt(txtID.Text)) = True Then
            MessageBox.Show("ไม่สามารถลบเครื่องพิมพ์นี้ได้ เนื่องจากมีรายการอาหารใช้งานอยู่!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf MessageBox.Show("ยืนยันการลบข้อมูล", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Fields and grid are reset only when the delete succeeds.
            If objacc.ExecNonquery("delete from printmast where printerid = @p0", CInt(txtID.Text)) = True Then
                ClearAlldata()
                showdata()
            End If
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Clear also reloads the grid, which shows changes made elsewhere.
        ClearAlldata()
        showdata()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' This form and shadow_frm are closed, then Printer_menu is shown.
        Me.Close()
        shadow_frm.Close()
        Printer_menu.Show()
    End Sub
End Class
