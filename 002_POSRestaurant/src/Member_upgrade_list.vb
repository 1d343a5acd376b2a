''' <summary>
''' Lists every membership privilege type except the member's current one, read from the
''' PrivilegeMember table when the form loads. The current type comes from frmMember.txtMem and is
''' parsed as a number, and the grid is filled only when parsing succeeds. Clicking Button2 or any
''' grid cell closes the form.
''' </summary>
Public Class Member_upgrade_list
    Dim EngClass As New EngClass

    Public [Type] As String
    Dim ObjAcc As New Manage.ManageCon
    Dim dt As New DataTable
    Dim Check_relate As New Check_relationship
    ''' <summary>
    ''' These are the labels shown in the MemberDuration column: type1 when the stored duration is
    ''' 0, and type2 for any other value.
    ''' </summary>
    Dim type1 As String = "ตลอดชีพ"
    Dim type2 As String = "1 ปี"

    Private Sub Member_upgrade_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption language is switched before showdata runs.
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Member_upgrade_list()
        End If
        showdata()

    End Sub

    Private Sub showdata()
        ' The grid is cleared first, so an unparsable member type leaves it empty rather than
        ' stale.
        dgvpm.Rows.Clear()
        Dim currentType As Decimal
        ' The text is parsed with the invariant culture. For example, "2" gives 2, while "abc"
        ' exits with no rows.
        If Not Decimal.TryParse(frmMember.txtMem.Text, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, currentType) Then
            Exit Sub
        End If
        ' The query excludes the current type and sorts ascending. Its text is built from the
        ' parsed Decimal, not the raw textbox.
        Dim sql As String = "SELECT * FROM PrivilegeMember where MemberType <> " + currentType.ToString(System.Globalization.CultureInfo.InvariantCulture) + " order by MemberType "
        dt = ObjAcc.GetDataTable(sql, "")
        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' The newly added row is always the last one, so Rows.Count - 1 addresses it.
                    dgvpm.Rows.Add()
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberType").Value = dt.Rows(i)("MemberType")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberTypeName").Value = dt.Rows(i)("MemberTypeName")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("AdmitMemberfee").Value = dt.Rows(i)("AdmitMemberfee")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberRenew").Value = dt.Rows(i)("MemberRenew")
                    ' A stored duration of 0 gives type1, and 12 gives type2.
                    If dt.Rows(i)("MemberDuration") = 0 Then
                        dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberDuration").Value = type1
                    Else
                        dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberDuration").Value = type2
                    End If
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("BuyRateDiscount").Value = dt.Rows(i)("BuyRateDiscount")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("QtyRate").Value = dt.Rows(i)("QtyRate")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("MemberUpgrade").Value = dt.Rows(i)("MemberUpgrade")
                    dgvpm.Rows(dgvpm.Rows.Count - 1).Cells("YearRenew").Value = dt.Rows(i)("YearRenew")
                Next
            End If
        End If
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub dgvpm_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvpm.CellClick
        Me.Close()
    End Sub
End Class
