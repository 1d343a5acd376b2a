Imports System.Data.SqlClient
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Security.Cryptography

Namespace Manage
Partial Public Class ManageCon
    ''' <summary>
    ''' Copies every row of tb_old into a table through ExecNonqueryHis, one INSERT per row. str1
    ''' and str2 are ByRef and only appended to, so whatever the caller puts in them becomes the
    ''' start of the column list and the value list, and the caller sees the changed strings
    ''' afterwards. The delete uses TableBackup, while the insert target comes only from the
    ''' caller's str1. For the fifteen table names tested below the table is emptied first; any
    ''' other name skips the delete, so the rows are added to what is already there.
    ''' </summary>
    Sub SetValue(ByVal tb_old As DataTable, ByRef str1 As String, ByRef str2 As String, ByVal TableBackup As String)
        Try
            Dim a, b As Integer
            Dim sql_del, tmp1, tmp2 As String
            sql_del = ""
            If TableBackup = "fodmast" Then
                sql_del = "delete  from fodmast"
                ' A failed delete ends the method before any insert, so a table that could not be
                ' emptied gets no rows from this copy.
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "Shop_detail" Then
                sql_del = "delete  from Shop_detail"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "empmast" Then
                sql_del = "delete  from empmast"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "printmast" Then
                sql_del = "delete  from printmast"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "food_formula" Then
                sql_del = "delete  from food_formula"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "StockZone" Then
                sql_del = "delete  from StockZone"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "item_detail" Then
                sql_del = "delete  from item_detail"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "fodsetmast" Then
                sql_del = "delete  from fodsetmast"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "foodgrp" Then
                sql_del = "delete  from foodgrp"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "AccItemCategory" Then
                sql_del = "delete  from AccItemCategory"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "Unit" Then
                sql_del = "delete  from Unit"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "Member" Then
                sql_del = "delete  from Member"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "tbl_dep" Then
                sql_del = "delete  from tbl_dep"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "Alcohol" Then
                sql_del = "delete  from Alcohol"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If
            ElseIf TableBackup = "debt_detail" Then
                sql_del = "delete  from debt_detail"
                If ExecNonqueryHis(sql_del) = False Then
                    Exit Sub
                End If

            End If
            ' First pass builds the templates from the columns alone: str1 gets each column name
            ' followed by a comma, and str2 gets a <name> placeholder per column. Placeholders are
            ' wrapped in quotes for String and DateTime columns and for the listed date and time
            ' column names whatever their type; all other placeholders stay bare.
            For a = 0 To tb_old.Columns.Count - 1
                str1 = str1 + tb_old.Columns(a).ColumnName & ","
                If tb_old.Columns(a).DataType.Name = "String" Or tb_old.Columns(a).DataType.Name = "DateTime" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "bilcdate" Or tb_old.Columns(a).ColumnName = "u_date" Or tb_old.Columns(a).ColumnName = "orddate" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "ordtime" Or tb_old.Columns(a).ColumnName = "ordccldate" Or tb_old.Columns(a).ColumnName = "ordcdate" Or tb_old.Columns(a).ColumnName = "CreateDate" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "fodcdate" Or tb_old.Columns(a).ColumnName = "fromtime1" Or tb_old.Columns(a).ColumnName = "totime1" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "fromtime2" Or tb_old.Columns(a).ColumnName = "totime2" Or tb_old.Columns(a).ColumnName = "fromtime3" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "totime3" Or tb_old.Columns(a).ColumnName = "ModifyDate" Or tb_old.Columns(a).ColumnName = "Emp_Birthday" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "Emp_JoinDate" Or tb_old.Columns(a).ColumnName = "Emp_TerDate" Or tb_old.Columns(a).ColumnName = "createdate" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "RecieveDate" Or tb_old.Columns(a).ColumnName = "DepositsDate" Or tb_old.Columns(a).ColumnName = "ExpirationDate" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "ResDate" Or tb_old.Columns(a).ColumnName = "Res_Blockdate" Or tb_old.Columns(a).ColumnName = "Res_ReleaseDate" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "BirthDay" Or tb_old.Columns(a).ColumnName = "AdmitDate" Or tb_old.Columns(a).ColumnName = "Expiredate" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "LastRenewDate" Or tb_old.Columns(a).ColumnName = "payment_date" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "pos_date" Or tb_old.Columns(a).ColumnName = "debt_date" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                ElseIf tb_old.Columns(a).ColumnName = "move_date" Or tb_old.Columns(a).ColumnName = "bilccldt" Then
                    str2 = str2 + "'<" & tb_old.Columns(a).ColumnName & ">',"
                Else
                    str2 = str2 + "<" & tb_old.Columns(a).ColumnName & ">,"
                End If

            Next
            ' The last character of each template is its trailing comma, which is swapped for ")".
            ' Example: columns id (Int32) and name (String) turn str1 "X" into "Xid,name)" and
            ' str2 "Y" into "Y<id>,'<name>')". With no columns there is no comma, so the last
            ' character of the caller's prefix is the one replaced, and an empty prefix makes
            ' Substring throw into the Catch.
            str1 = str1.Substring(0, str1.Length - 1) + ")"
            str2 = str2.Substring(0, str2.Length - 1) + ")"
            ' Second pass: each row starts from a fresh copy of str2, and every placeholder is
            ' replaced with that row's value. The angle brackets keep <id> from matching inside a
            ' longer name such as <idx>.
            For b = 0 To tb_old.Rows.Count - 1
                tmp2 = str2
                ' A DateTime-typed column whose name is not in the lists below was quoted by the
                ' first pass but is filled through CheckType here, not ChgDate.
                For a = 0 To tb_old.Columns.Count - 1
                    If tb_old.Columns(a).ColumnName = "bilcdate" Or tb_old.Columns(a).ColumnName = "u_date" Then
                        ' Date and time columns go through ChgDate(value, 0); when that gives
                        ' "0000-00-00 00:00:00", the current time, also passed through ChgDate, is
                        ' written in its place. IIf evaluates all its arguments, so for each such
                        ' column of each row ChgDate runs twice on the value and once on Now.
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "orddate" Or tb_old.Columns(a).ColumnName = "ordtime" Or tb_old.Columns(a).ColumnName = "ordccldate" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "ordcdate" Or tb_old.Columns(a).ColumnName = "CreateDate" Or tb_old.Columns(a).ColumnName = "fodcdate" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "fromtime1" Or tb_old.Columns(a).ColumnName = "totime1" Or tb_old.Columns(a).ColumnName = "fromtime2" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "totime2" Or tb_old.Columns(a).ColumnName = "fromtime3" Or tb_old.Columns(a).ColumnName = "totime3" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "ModifyDate" Or tb_old.Columns(a).ColumnName = "Emp_Birthday" Or tb_old.Columns(a).ColumnName = "Emp_JoinDate" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "Emp_TerDate" Or tb_old.Columns(a).ColumnName = "createdate" Or tb_old.Columns(a).ColumnName = "RecieveDate" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "DepositsDate" Or tb_old.Columns(a).ColumnName = "ExpirationDate" Or tb_old.Columns(a).ColumnName = "ResDate" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "Res_Blockdate" Or tb_old.Columns(a).ColumnName = "Res_ReleaseDate" Or tb_old.Columns(a).ColumnName = "BirthDay" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "AdmitDate" Or tb_old.Columns(a).ColumnName = "Expiredate" Or tb_old.Columns(a).ColumnName = "LastRenewDate" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "debt_date" Or tb_old.Columns(a).ColumnName = "payment_date" Or tb_old.Columns(a).ColumnName = "move_date" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    ElseIf tb_old.Columns(a).ColumnName = "pos_date" Or tb_old.Columns(a).ColumnName = "bilccldt" Then
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", IIf(ChgDate(tb_old.Rows(b).Item(a).ToString, 0) = "0000-00-00 00:00:00", ChgDate(Now, 0), ChgDate(tb_old.Rows(b).Item(a).ToString, 0)))
                    Else
                        ' A quote in a text value is doubled, so a name like O'Neil does not break its row's insert.
                        tmp2 = tmp2.Replace("<" & tb_old.Columns(a).ColumnName & ">", CheckType(tb_old.Rows(b).Item(a)).Replace("'", "''"))
                    End If
                Next
                ' Turns a quoted 'Null' into bare Null, so a quoted column whose value came out as
                ' the text Null is sent as SQL NULL rather than as a four-letter string.
                tmp2 = tmp2.Replace("'Null'", "Null")
                ' str2 already ends with ")", so dropping tmp2's last character and adding ")"
                ' leaves it unchanged; the caller's prefix in str1 and tmp2 together form the
                ' statement. With the example above and a row 5, O'Neil (if CheckType yields 5 and
                ' O'Neil), tmp1 is "Xid,name)Y5,'O''Neil')".
                tmp1 = str1 + tmp2.Substring(0, tmp2.Length - 1) + ")"
                ' The result of each row's insert is not checked, so the loop goes on to the next
                ' row whether or not this one was written; only an exception ends the copy.
                ExecNonqueryHis(tmp1)
            Next
        Catch ex As Exception
            ' Any exception, whether from a delete, a row insert or the string handling, is shown
            ' in a message box and ends the method, leaving rows already inserted in place.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
