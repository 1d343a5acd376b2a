Imports POS_Restaurant

''' <summary>
''' Checks the kitchen print path from queue to printer: the test clears the print queue tables and
''' table 8's orders, inserts one kitchen order, and queues a cancellation ticket for it through the
''' POS code. It then starts the print server under mono and waits until the queue is empty and the
''' kitchen printer has new text. QueueCount counts PrintList_lot rows and is used in both waits and
''' the final checks.
''' </summary>
Public Class PrintServerTests
    ''' <summary>
    ''' A cancellation ticket queued as the POS queues it (Prepare_datatoprint.gendata and its
    ''' ChaThreadWorker) is printed by the print server (ManagePrint.exe, started as the README
    ''' starts it) on the kitchen printer its food names, and its lot leaves the queue.
    ''' </summary>
    <Fact>
    Public Sub QueuedCancellation_IsPrintedOnKitchenPrinter_AndLeavesTheQueue()
        Ui.Reset()
        Ui.Run(Sub() Pos.LogInAs(Pos.ManagerPin))
        ' Both queue tables are emptied so the count of exactly 1 below can only come from this
        ' ticket.
        Pos.Query("PrintServer", "delete from PrintList")
        Pos.Query("PrintServer", "delete from PrintList_lot")
        Pos.Query("pos_admin", "delete from ordtrans where ordtableno = '8'")
        Pos.Query("pos_admin", "insert into ordtrans(ordtableno, ordfood, ordfname, ordfnamesp, ordstat, ordprice, ordqty, ordtype, orddate, ordtime, ordcdate, ordlot, ordbillto, ordbillto_lotid, ordrcvnam, Holdorder, ordprn_time) " &
                  "values ('8', 1, @p0, '', @p1, 120, 2, '', getdate(), getdate(), getdate(), 0, '8', 0, 52001, 'N', 1)", "ข้าวผัดกุ้ง", "ครัว")
        ' Table 8 was just cleared, so max(ordid) is the row inserted above.
        Dim ordid As Integer = CInt(Pos.Scalar("select max(ordid) from ordtrans where ordtableno = '8'"))
        ' Kept so the ticket text can be cut out later as everything printed after this length.
        Dim before As String = Pos.Printed("KitchenPrinter1")

        Call New Prepare_data.Prepare_datatoprint().gendata(ordid, "ยกเลิก ", "ครัว", 1, "", "", 1, "T", 0)
        ' The lot may appear only after gendata returns, so the test polls up to 20 seconds.
        Dim queued As Date = Now.AddSeconds(20)
        While QueueCount() = 0 AndAlso Now < queued
            Threading.Thread.Sleep(200)
        End While
        Assert.Equal(1, QueueCount())

        Dim exe As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../001_WindowsApplication1/src/bin/Debug/net48/ManagePrint.exe"))
        Assert.True(IO.File.Exists(exe), exe)
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .WorkingDirectory = IO.Path.GetDirectoryName(exe)})
        Try
            Dim done As Date = Now.AddSeconds(60)
            ' Leaves once the queue is empty and new output exists, or after 60 seconds; on
            ' timeout the asserts below fail.
            While (QueueCount() > 0 OrElse Pos.Printed("KitchenPrinter1") = before) AndAlso Now < done
                Threading.Thread.Sleep(500)
            End While
        Finally
            ' Killing the server in Finally stops it from outliving the test even if the wait
            ' throws.
            server.Kill()
            server.WaitForExit()
        End Try
        Dim ticket As String = Pos.Printed("KitchenPrinter1").Substring(before.Length)
        Assert.Contains("ข้าวผัดกุ้ง", ticket)
        Assert.Contains("[ยกเลิก", ticket)
        Assert.Contains("8", ticket)
        Assert.Equal(0, QueueCount())
        Assert.Equal(0, CInt(Pos.Query("PrintServer", "select count(*) from PrintList").Rows(0)(0)))
    End Sub

    Private Shared Function QueueCount() As Integer
        Return CInt(Pos.Query("PrintServer", "select count(*) from PrintList_lot").Rows(0)(0))
    End Function
End Class
