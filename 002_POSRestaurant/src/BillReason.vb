''' <summary>
''' Maintains the reasonmast table of reasons, where each row has a reasongrp group, a Thai
''' description, an English description and a numeric reasonid. showdata fills dgvSpec from the
''' table, and clicking a grid row copies its four values into the edit fields. The toolbar buttons
''' then add, update or delete a row using those fields, clear the fields and reload the grid.
''' reason_id holds the id of the clicked row and is the only link between a grid click and the
''' update or delete that follows; ClearAlldata blanks it, so update and delete need a fresh row
''' click after every save. When ShareValue.Enable_2_language is not "Y", the English field is
''' disabled and receives a copy of the Thai text before each add or update.
''' </summary>
Public Class BillReason
    Dim EngClass As New EngClass
    Dim flag_eng As Boolean ' EngClass adds its list items with AddRange, so once per instance
    ''' <summary>
    ''' Every query and command on this form goes through this one helper, and GetDataTable,
    ''' ExecScalar and ExecNonquery are the only calls made on it.
    ''' </summary>
    Private objSQL As New Manage.ManageCon
    Public dt_reason1 As New DataTable
    ''' <summary>
    ''' Replaced on each showdata call by the full reasonmast result, so it holds the grid's rows in
    ''' the same order.
    ''' </summary>
    Public dt_reason2 As New DataTable


    ''' <summary>
    ''' Closing this form also closes shadow_frm and shows MainMenu again.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
        shadow_frm.Close()
        MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Blanks the edit fields, including the hidden reason_id, so a following update or delete is
    ''' refused until a row is clicked again.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ClearAlldata()
    End Sub


    Private Sub BillReason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' flag_eng limits CheckLang_BillReason to one run per form instance, even if Load fires
        ' again on the same instance.
        If ShareValue.POS_language = "English" AndAlso flag_eng = False Then
            EngClass.CheckLang_BillReason()
            flag_eng = True
        End If

        ' In single-language mode the English box, its copy button and its label are disabled, and
        ' Label2 gets a Thai-only caption and is moved to a fixed position.
        If ShareValue.Enable_2_language <> "Y" Then
            reason_name_eng_tbx.Enabled = False
            Me.Button4.Enabled = False
            Me.Label6.Enabled = False
            Me.Label2.Text = "เหตุผล :"
            Me.Label2.Location = New System.Drawing.Point(271, 68)
        End If
        ' The grid is filled only after the language setup above has run.
        showdata()
    End Sub
    ''' <summary>
    ''' Rebuilds dgvSpec from scratch. Rows are cleared first so that repeated calls after an add,
    ''' edit or delete don't duplicate entries.
    ''' </summary>
    Private Sub showdata()
        dgvSpec.Rows.Clear()
        Dim StrSQL As String = ""
        ' Ordering by reasongrp keeps all reasons of one group together, so their shared
        ' background colour forms one block in the grid.
        StrSQL = "SELECT reasongrp, reasondesc, reasonid" & _
                        ",reasondesc_eng" & _
                        " FROM reasonmast " & _
                        " order by reasongrp"

        dt_reason2 = objSQL.GetDataTable(StrSQL, "tb1")
        ' If the query returns Nothing or no rows, the grid stays empty and no message is shown.
        If Not dt_reason2 Is Nothing Then

            If dt_reason2.Rows.Count > 0 Then

                For i As Integer = 0 To dt_reason2.Rows.Count - 1
                    dgvSpec.Rows.Add()
                    ' Each new row is addressed as the last row. Cells are filled by column name
                    ' here, but dgvSpec_CellClick reads them back by index 0 to 3, so the column
                    ' order specgrp, msp_name, reasonid, reasondesc_eng must be kept.
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = dt_reason2.Rows(i)("reasongrp")
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Value = dt_reason2.Rows(i)("reasondesc")
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Value = dt_reason2.Rows(i)("reasonid")
                    dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Value = dt_reason2.Rows(i)("reasondesc_eng")


                    ' Rows whose group matches one of six literal group names get one background
                    ' colour across all four cells, and rows of any other group keep the default
                    ' colour. For example, a row whose reasongrp equals the literal tested in the
                    ' next ElseIf turns Lavender.
                    If dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "แก้ไขอาหาร" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Style.BackColor = Color.LemonChiffon
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Style.BackColor = Color.LemonChiffon
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "พิมพ์ซ้ำ" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Style.BackColor = Color.Lavender
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Style.BackColor = Color.Lavender
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ลดจำนวน" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Style.BackColor = Color.AliceBlue
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Style.BackColor = Color.AliceBlue
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "เพิ่มจำนวน" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Style.BackColor = Color.MistyRose
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Style.BackColor = Color.MistyRose
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ยกเลิกบิล" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.Honeydew
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.Honeydew
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Style.BackColor = Color.Honeydew
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Style.BackColor = Color.Honeydew
                    ElseIf dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Value = "ยกเลิกอาหาร" Then
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("specgrp").Style.BackColor = Color.PeachPuff
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("msp_name").Style.BackColor = Color.PeachPuff
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasonid").Style.BackColor = Color.PeachPuff
                        dgvSpec.Rows(dgvSpec.Rows.Count - 1).Cells("reasondesc_eng").Style.BackColor = Color.PeachPuff
                    End If
                Next
            End If
        End If
    End Sub


    Private Sub dgvSpec_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpec.CellClick
        ' RowIndex -1 is the header row, which has no data cells to copy.
        If e.RowIndex <> -1 Then

            Me.reason_grp_cmb.Text = dgvSpec.Rows(e.RowIndex).Cells(0).Value.ToString()
            Me.reason_name_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells(1).Value.ToString()
            ' Filling reason_id here is what makes the next Update or Delete act on this row.
            Me.reason_id.Text = dgvSpec.Rows(e.RowIndex).Cells(2).Value.ToString()
            Me.reason_name_eng_tbx.Text = dgvSpec.Rows(e.RowIndex).Cells(3).Value.ToString()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' reason_id is filled only by a grid click and is blanked by ClearAlldata, so an empty
        ' value means no stored row is selected.
        If Me.reason_id.Text = "" Then
            MessageBox.Show("เหตุผลดังกล่าวไม่มีอยู่แล้วในฐานข้อมูล ไม่สามารถลบได้ " & _
                           vbCrLf & "กรุณา Click เลือก record ที่ต้องการลบข้อมูลก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                           MessageBoxIcon.Warning)
            reason_grp_cmb.Focus()
            Exit Sub
        End If

        If MessageBox.Show("คุณต้องการลบรายการใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, _
       MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' The id text is placed into the statement as a bare number, without quotes.
                Dim strsql As String = "delete  from reasonmast where reasonid = " & Me.reason_id.Text

                objSQL.ExecNonquery(strsql)
                MessageBox.Show("ลบข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                ' The fields are cleared before the reload so that reason_id no longer points at
                ' the deleted row.
                ClearAlldata()
            
                showdata()

            Catch ex As Exception
                ' Any failure of the delete, whatever its cause, shows the same select-a-record
                ' warning instead of the exception text.
                MessageBox.Show("กรุณาคลิกเลือก record ที่ต้องการลบข้อมูลก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                  MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Blanks the four edit fields. Clearing reason_id is what detaches the form from the row that
    ''' was clicked before.
    ''' </summary>
    Private Sub ClearAlldata()
        reason_grp_cmb.Text = ""
        reason_name_tbx.Text = ""
        reason_id.Text = ""
        reason_name_eng_tbx.Text = ""
    End Sub

    ''' <summary>
    ''' Adds a new reason. The checks run in this order: group, Thai text, then either the English
    ''' text (two-language mode) or a copy of the Thai text (single-language mode), then a duplicate
    ''' check, then the insert.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Me.reason_grp_cmb.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกชื่อปุ่มก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                 MessageBoxIcon.Warning)
            reason_grp_cmb.Focus()
            Exit Sub
        End If

        If Me.reason_name_tbx.Text.Trim = "" Then
            MessageBox.Show("กรุณาระบุเหตุผลภาษาไทยก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                  MessageBoxIcon.Warning)
            reason_name_tbx.Focus()
            Exit Sub
        Else
            If ShareValue.Enable_2_language = "Y" Then
                If Me.reason_name_eng_tbx.Text.Trim = "" Then
                    MessageBox.Show("กรุณาระบุเหตุผลภาษาอังกฤษก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                         MessageBoxIcon.Warning)
                    reason_name_eng_tbx.Focus()
                    Exit Sub
                End If
            Else
                ' In single-language mode the English field takes the Thai text, which has already
                ' been checked as non-blank, so this path never stores an empty reasondesc_eng.
                reason_name_eng_tbx.Text = reason_name_tbx.Text
            End If

            Dim StrSQL As String = ""
            If Me.reason_name_eng_tbx.Text <> "" Then
                ' Counts rows in the same group whose Thai or English text matches. Doubling
                ' single quotes keeps text that contains an apostrophe inside the SQL literal. For
                ' example, group G with Thai A and English B is refused if G already has a row
                ' with Thai A or with English B, but a row with English B in another group does
                ' not count.
                StrSQL = "select count(reasondesc) from reasonmast where reasongrp = '" & _
                                      reason_grp_cmb.Text.Replace("'", "''") & "' and (reasondesc =  '" & _
                                       reason_name_tbx.Text.Trim.Replace("'", "''") & "' or reasondesc_eng =  '" & _
                                       reason_name_eng_tbx.Text.Trim.Replace("'", "''") & "') "
            Else
                StrSQL = "select count(reasondesc) from reasonmast where reasongrp = '" & _
                                       reason_grp_cmb.Text.Replace("'", "''") & "' and (reasondesc =  '" & _
                                        reason_name_tbx.Text.Trim.Replace("'", "''") & "') "
            End If

            ' A count above zero means at least one clash, and the add stops before the insert.
            Dim Ret As Integer = CInt(objSQL.ExecScalar(StrSQL))

            If Ret > 0 Then
                MessageBox.Show("เหตุผลดังกล่าวมีอยู่แล้วในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                     MessageBoxIcon.Warning)
                reason_grp_cmb.Focus()
                Exit Sub
            End If

            Try
                ' reasonid is left out of the column list, so this statement does not set the new
                ' row's id. All three values are trimmed before they are stored.
                StrSQL = "Insert into reasonmast (reasongrp, reasondesc,reasondesc_eng) values  ('" & _
                   reason_grp_cmb.Text.Trim.Replace("'", "''") & "','" & reason_name_tbx.Text.Trim.Replace("'", "''") & "','" & _
                    reason_name_eng_tbx.Text.Trim.Replace("'", "''") & "')"

                objSQL.ExecNonquery(StrSQL)
                ' Clearing the fields before the reload leaves the form ready for another new
                ' entry.
                ClearAlldata()
                showdata()
                MessageBox.Show("เพิ่มข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, _
                                       MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Warning)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Updates the selected reason with the same checks as the add, plus a check that a stored row
    ''' has been picked.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Me.reason_grp_cmb.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกชื่อปุ่มก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                 MessageBoxIcon.Warning)
            reason_grp_cmb.Focus()
            Exit Sub
        End If

        If Me.reason_name_tbx.Text.Trim = "" Then
            MessageBox.Show("กรุณาระบุเหตุผลภาษาไทยก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                   MessageBoxIcon.Warning)
            reason_name_tbx.Focus()
            Exit Sub
        Else
            If ShareValue.Enable_2_language = "Y" Then
                If Me.reason_name_eng_tbx.Text.Trim = "" Then
                    MessageBox.Show("กรุณาระบุเหตุผลภาษาอังกฤษก่อน!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                         MessageBoxIcon.Warning)
                    reason_name_eng_tbx.Focus()
                    Exit Sub
                End If
            Else
                reason_name_eng_tbx.Text = reason_name_tbx.Text
            End If

            ' An empty id or an id of 0 means no stored row is selected, so the user is pointed to
            ' the add button and nothing is written.
            If Me.reason_id.Text = "" Or reason_id.Text = "0" Then
                MessageBox.Show("กรุณาเลือกปุ่มบันทึกเป็นรายการใหม่แทน เพราะข้อมูลที่ท่านระบุยังไม่มีในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning)
                reason_grp_cmb.Focus()

            Else
                Dim StrSQL As String
                If Me.reason_name_eng_tbx.Text <> "" Then
                    ' Uses the same duplicate test as the add, but excludes the edited row by its
                    ' reasonid, so saving a row with its text unchanged passes. For example,
                    ' editing id 7 without changes matches only row 7, which the filter removes,
                    ' giving a count of 0.
                    StrSQL = "select count(reasondesc) from reasonmast where reasongrp = '" & _
                                       reason_grp_cmb.Text.Replace("'", "''") & "' and (reasondesc =  '" & _
                                       reason_name_tbx.Text.Trim.Replace("'", "''") & "' or reasondesc_eng =  '" & _
                                       reason_name_eng_tbx.Text.Trim.Replace("'", "''") & "') " & " and reasonid <> " & reason_id.Text & ""
                Else
                    StrSQL = "select count(reasondesc) from reasonmast where reasongrp = '" & _
                                       reason_grp_cmb.Text.Replace("'", "''") & "' and reasondesc =  '" & _
                                        reason_name_tbx.Text.Trim.Replace("'", "''") & "' " & " and reasonid <> " & reason_id.Text & ""
                End If

                Dim Ret As Integer = CInt(objSQL.ExecScalar(StrSQL))
                If Ret > 0 Then
                    MessageBox.Show("รายการที่ท่านระบุมีอยู่แล้วในฐานข้อมูล!!", "ผลการตรวจสอบ", MessageBoxButtons.OK, _
                                         MessageBoxIcon.Warning)
                    reason_grp_cmb.Focus()
                    Exit Sub
                End If


                Try
                    ' Values are written as typed, without the trimming the add applies; only
                    ' single quotes are doubled. The where clause targets the selected reason_id.
                    StrSQL = "Update reasonmast Set reasongrp = '" & _
                            reason_grp_cmb.Text.Replace("'", "''") & "',reasondesc = '" & reason_name_tbx.Text.Replace("'", "''") & _
                            "',reasondesc_eng = '" & reason_name_eng_tbx.Text.Replace("'", "''") & "' " & _
                            "  where reasonid = " & Me.reason_id.Text

                    objSQL.ExecNonquery(StrSQL)
                    ClearAlldata()
                    showdata()
                    MessageBox.Show("แก้ไขข้อมูลเรียบร้อยแล้ว!!", "ผลการทำงาน", MessageBoxButtons.OK, _
                                           MessageBoxIcon.Information)

                Catch ex As Exception
                    MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)
                End Try
            End If

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Copies the Thai text into the English field as a starting value. The button is disabled
        ' in single-language mode, where the save buttons make the same copy themselves.
        reason_name_eng_tbx.Text = reason_name_tbx.Text
    End Sub
End Class
