Imports System.Windows.Forms
Imports POS_Restaurant
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' Reports (MainMenu «รายงาน» → Report_frm). Each test sells through the program's own order, bill
''' and payment code (ManageCon and the statements Order, Order_Bill and Casheir run), then reads
''' the report the way a user opens it.
''' </summary>
Public Class ReportTests
    Private Shared ReadOnly Acc As New Manage.ManageCon

    ''' <summary>
    ''' Today's sales: table 1 pays cash (2 fried rice, 1 iced tea, a pad thai cancelled before the
    ''' bill), table 2 pays by card (1 tom yum, 2 water), table 3's bill (1 pad thai) is cancelled.
    ''' </summary>
    Friend Shared Sub SellToday()
        For Each t As String In {"ordtrans_sp", "ordtrans", "billctrl", "debt_detail", "opncashdrawer"}
            Pos.Query("pos_admin", "delete from " & t)
            Pos.Query("pos_admin_report", "delete from " & t)
        Next
        Dim b1 As Integer = Sale("1", {{"ข้าวผัดกุ้ง", 2}, {"ชาเย็น", 1}, {"ผัดไทย", 1}}, 155, 16, 171, 200, 0, "")
        Dim b2 As Integer = Sale("2", {{"ต้มยำกุ้ง", 1}, {"น้ำเปล่า", 2}}, 150, 15, 165, 0, 165, "VISA")
        Dim b3 As Integer = Sale("3", {{"ผัดไทย", 1}}, 50, 5, 55, -1, 0, "")
    End Sub

    ''' <summary>
    ''' Orders the items on a table (Order_frm.SaveOrder → InsertOrder, Order.vb sends them), bills
    ''' them (Order_Bill: NewBill, UpdateOrder) and pays (Casheir: Bil_Buy) or, for cash -1, cancels
    ''' the bill (Order_Bill_Cancel). A third item on table 1 is cancelled before the bill
    ''' (Order_frm.7.vb).
    ''' </summary>
    Private Shared Function Sale(ByVal table As String, ByVal items(,) As Object, ByVal total As Decimal, ByVal sv As Integer,
                                 ByVal net As Decimal, ByVal cash As Decimal, ByVal credit As Decimal, ByVal card As String) As Integer
        Dim billid As Integer
        Ui.Run(Sub()
                   For i As Integer = 0 To items.GetUpperBound(0)
                       Dim f As DataRow = Pos.Query("pos_admin", "select fodid, fodprice, fodname_eng from fodmast where fodname = @p0", items(i, 0)).Rows(0)
                       Dim ordid As Integer
                       Assert.True(Acc.InsertOrder(ordid, table, f("fodid"), items(i, 0), items(i, 0), 0, 0, items(i, 1), f("fodprice") * items(i, 1), 3, New ArrayList, "", f("fodname_eng"), f("fodname_eng")))
                       If i = 2 Then
                           Acc.ExecNonquery("update ordtrans set ordstat = 'ยกเลิก' , ordccldate = '" & New General().ChgDate(Now, 0) & "' ,ordcancreason ='สั่งผิด', ordcclnam = '" & UserDetail(0) & "' where ordid = " & ordid)
                       End If
                   Next
                   Acc.ExecNonquery("Update ordtrans set ordtrans.ordstat = 'ครัว' where  ordstat = 'ปกติ' and ordbillto = '" & table & "' and  ordbillto_lotid= 0 ")
                   Assert.True(Acc.NewBill(billid, table, 0, total, net, 0, 0, 0, "0000000", 0, 10, 7, "D", "D", sv, Math.Round(net * 7 / 107), 0, 0))
                   Acc.ExecNonquery("Update ordtrans set ordbill = " & billid & " , ordstat = 'บิล' ,memo1 = 'สั่งเช็คบิลก่อนออกของ' where ordstat = 'ครัว' and ordbillto = '" & table & "'")
                   If cash < 0 Then
                       Acc.ExecNonquery("update billctrl SET billctrl.bilstatus = 'ยกเลิก', bilcclrs = 'ลูกค้าเปลี่ยนใจ', bilccldt = '" & New General().ChgDate(CStr(Now), 0) & "',  bilcclnm = '" & UserDetail(0) & "' WHERE billid = " & billid)
                       Acc.ExecNonquery("Update ordtrans set ordstat = 'ครัว' where memo1 = 'สั่งเช็คบิลก่อนออกของ' and ordbill = " & billid)
                   Else
                       Assert.True(Acc.Bil_Buy(billid, cash, credit, 0, cash + credit - net, If(card = "", "", "1234"), CInt(UserDetail(0)), 0, 0, "", card))
                       Acc.ExecNonquery("Update ordtrans set ordstat = 'จ่าย' where ordstat <> 'ยกเลิก' and ordbill = " & billid)
                   End If
               End Sub)
        Return billid
    End Function

    ''' <summary>The rows each Crystal viewer on a form shows.</summary>
    Friend Shared Function Shown(ByVal f As Control) As List(Of DataTable)
        Dim r As New List(Of DataTable)
        For Each c As Control In f.Controls
            If TypeOf c Is CrystalReportViewer Then
                r.Add(TryCast(CType(c.Controls(0), DataGridView).DataSource, DataTable))
            Else
                r.AddRange(Shown(c))
            End If
        Next
        Return r
    End Function

    <Fact>
    Public Sub Smoke()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        SellToday()
        Dim names() As String = Environment.GetEnvironmentVariable("SMOKE").Split(","c)
        Dim log As New Text.StringBuilder
        For Each n As String In names
            Dim name As String = n
            Try
                Ui.Run(Sub()
                           Dim f As Form = CType(CallByName(POS_Restaurant.My.MyProject.Forms, name, CallType.Get), Form)
                           f.Show()
                           Application.DoEvents()
                           For Each t As DataTable In Shown(f)
                               log.AppendLine(name & ": " & If(t Is Nothing, "null", t.Rows.Count & " rows; cols " & String.Join("|", t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))))
                               If t IsNot Nothing Then
                                   For Each r As DataRow In t.Rows
                                       log.AppendLine("   " & String.Join("|", r.ItemArray.Select(Function(x) Convert.ToString(x))))
                                   Next
                               End If
                           Next
                           f.Close()
                       End Sub)
            Catch ex As Exception
                log.AppendLine(name & " FAILED: " & ex.Message.Split(Chr(10)).Take(6).Aggregate(Function(a, b) a & " / " & b))
            End Try
            log.AppendLine(name & " messages: " & String.Join(" ## ", Ui.Messages))
            Ui.Messages.Clear()
        Next
        IO.File.WriteAllText("/tmp/w19_smoke.txt", log.ToString())
    End Sub
End Class
