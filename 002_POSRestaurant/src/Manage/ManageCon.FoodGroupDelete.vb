Namespace Manage
Partial Public Class ManageCon

#Region "Group"
    ''' <summary>
    ''' Refuses deletion while any fodmast or special_spec_order row still references the group by
    ''' its description, showing a message box and returning False; otherwise it deletes by grpid,
    ''' so grpdesc must belong to that same group.
    ''' </summary>
    Public Function DeleteGroupFood(ByVal grpid As Integer, ByVal grpdesc As String) As Boolean
        Dim sqltext As String
        Dim dtresult As DataTable
        ' Single quotes are doubled so a name such as Chef's stays inside the SQL literal.
        sqltext = "select * from fodmast where fodgrp = '" & Replace(grpdesc, "'", "''") & "' "
        dtresult = GetDataTable(sqltext, "")
        If dtresult.Rows.Count > 0 Then
            MsgBox("ไม่สามารถลบกลุ่มอาหารนี้ได้เนื่องจากมีข้อมูลอาหารบางรายการถูกกำหนดให้อยู่ในกลุ่มนี้" & vbCrLf & "โปรดตรวจสอบและย้ายรายการอาหารที่อยู่ในกลุ่มนี้ไปไว้กลุ่มอื่นก่อน")
            Return False
        End If
        sqltext = "select * from special_spec_order where spfodgrp = '" & Replace(grpdesc, "'", "''") & "' "
        dtresult = GetDataTable(sqltext, "")
        If dtresult.Rows.Count > 0 Then
            MsgBox("ไม่สามารถลบกลุ่มอาหารนี้ได้เนื่องจากมีข้อมูลใน special_spec_order")
            Return False
        End If
        Return ExecNonquery("delete from foodgrp where grpid = " & grpid)
    End Function

    ''' <summary>
    ''' Returns True when another group already uses the Thai or English name. A grpid of 0 means a
    ''' new group, so every row counts; a nonzero grpid excludes that group's own row, letting an
    ''' edit keep its names.
    ''' </summary>
    Public Function CheckGroupName(ByVal grpdesc As String, ByVal grpdesc_eng As String, Optional ByVal grpid As Integer = 0) As Boolean
        Dim sqltext As String
        Dim dtresult As DataTable
        If grpid = 0 Then
            ' An empty English name is left out of the match, so several groups may share a blank
            ' grpdesc_eng.
            If grpdesc_eng <> "" Then
                sqltext = "select * from foodgrp where grpdesc = '" & Replace(grpdesc, "'", "''") & "' or grpdesc_eng = '" & Replace(grpdesc_eng, "'", "''") & "'"
            Else
                sqltext = "select * from foodgrp where grpdesc = '" & Replace(grpdesc, "'", "''") & "'"
            End If
        Else
            If grpdesc_eng <> "" Then
                sqltext = "select * from foodgrp where (grpdesc = '" & Replace(grpdesc, "'", "''") & "' or grpdesc_eng = '" & Replace(grpdesc_eng, "'", "''") & "') and grpid <> " & grpid
            Else
                sqltext = "select * from foodgrp where grpdesc = '" & Replace(grpdesc, "'", "''") & "' and grpid <> " & grpid
            End If
        End If
        dtresult = GetDataTable(sqltext, "")
        If dtresult.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
End Namespace
