' Runs a background thread that about once a minute looks for kitchen print items in
' PrintServer.dbo.printlist that are not held and are older than ShareValue.Time_NotPrintKit
' minutes. It writes them to a timestamped text file under ShareValue.LogfilePath, deletes them
' from the print-server tables and opens the file. GetInstance gives the shared instance, Start
' launches the loop, and Dispose or IsRunning = False stops it at its next check.
Imports POS_Restaurant.Manage

Public Class MessageMonitorThread
    Implements IDisposable

#Region "DECLARATION"
    Private Shared m_Self As MessageMonitorThread
    Dim objacc As New ManageCon
    Dim m_Thread As System.Threading.Thread
    ''' <summary>
    ''' The loop tests this once per pass, so clearing it takes effect only after the current sleep,
    ''' up to a minute later.
    ''' </summary>
    Private m_ThreadAlive As Boolean = False
    Dim objReader As System.IO.StreamWriter

#End Region

#Region "CONTRUCTOR"
    Private Sub New()
    End Sub
#End Region

#Region "METHOD GetInstance"

    'Note that each MUST be shared  
    Public Shared Function GetInstance()

        'Create my instance if necessary 
        If m_Self Is Nothing Then
            m_Self = New MessageMonitorThread
        End If

        'Return you to my self 
        Return m_Self
    End Function
#End Region

#Region "Status Flag"
    Public Property IsRunning() As Boolean
        Get
            Return m_ThreadAlive
        End Get
        Set(ByVal Value As Boolean)

            m_ThreadAlive = Value

            'Ensure visibility of change to all processors 
            System.Threading.Thread.MemoryBarrier()
        End Set
    End Property
#End Region

#Region "MAIN PROCESS"
    Public Sub Start()

        If (m_ThreadAlive = False) Then
            m_ThreadAlive = True
            ' Start processing 
            m_Thread = New System.Threading.Thread(AddressOf Me.Thread_Method)

            m_Thread.Name = "Run it until you close application."
            ' As a background thread it does not keep the process alive when the application
            ' closes.
            m_Thread.IsBackground = True
            ' End process when program has closed 
            m_Thread.Start()
        End If

    End Sub
#End Region

#Region "Thread_Method"
    Private Sub Thread_Method()
        Try
            Dim dtAll As DataTable
            Dim sql, del_lot, del As String
            Dim i As Integer
            Do While (m_ThreadAlive)
                ' Perform long-running tasks 
                sql = " select ordid,ordbillto,ordbillto_lotid,ordfnamesp,ordqty,ordcdate,printername,lot_set,pos_name,date_check ,reason_var " + _
                       " from PrintServer.dbo.printlist b " + _
                       " where Holdorder <> 'Y' and Datediff(minute ,ordcdate,getdate()) >= " & ShareValue.Time_NotPrintKit & " "
                dtAll = New Data.DataTable
                dtAll = objacc.GetDataTable(sql, "")
                If dtAll.Rows.Count > 0 Then
                    Dim logFileDir As String = ""
                    ' The second-level timestamp in the name gives each pass that finds rows its
                    ' own file.
                    logFileDir = ShareValue.LogfilePath & "NotPrintKit_" & Format(Now, "ddMMyy HH_mm_ss") & ".txt"
                    objReader = New System.IO.StreamWriter(logFileDir)

                    Try
                    For i = 0 To dtAll.Rows.Count - 1
                        If i = 0 Then
                            objReader.Write("รายการต่อไปนี้ยังไม่ถูกพิมพ์ครัวหลังจากสั่งไปแล้วเกิน " & ShareValue.Time_NotPrintKit & " นาที โปรดจดชื่อรายการไว้ และสั่งพิมพ์ซ้ำทันที" + vbNewLine)
                            objReader.Write("-------------------------------------------------------------------------" + vbNewLine)
                        End If
                        ' The lot id is appended only when non-zero, so table 5 with lot 2 prints
                        ' as 5_2, and with lot 0 as 5.
                        objReader.Write("โต๊ะ :" & dtAll.Rows(i)("ordbillto") & IIf(dtAll.Rows(i)("ordbillto_lotid") <> 0, "_" & dtAll.Rows(i)("ordbillto_lotid"), "") & vbTab & dtAll.Rows(i)("ordfnamesp") & vbTab & dtAll.Rows(i)("reason_var") & vbTab & "จำนวน " & dtAll.Rows(i)("ordqty") & vbTab & " สั่งไปเมื่อเวลา : " & dtAll.Rows(i)("ordcdate") & vbNewLine)
                        ' Deletes by date_check and lot_set, printlist_lot before printlist. All
                        ' rows sharing that pair go at once, so later rows with the same pair find
                        ' nothing left to delete.
                        del_lot = "delete from printlist_lot where date_check = '" & dtAll.Rows(i)("date_check") & "' and lot_set = " & dtAll.Rows(i)("lot_set")
                        del = "delete from printlist where date_check = '" & dtAll.Rows(i)("date_check") & "' and lot_set = " & dtAll.Rows(i)("lot_set")
                        objacc.ExecNonquery_PrintServer(del_lot)
                        objacc.ExecNonquery_PrintServer(del)
                    Next
                    Finally
                    ' Closes the writer even when a write or delete throws, before the error
                    ' reaches the outer handler.
                    objReader.Close()
                    End Try

                    Try
                        Dim prc As New System.Diagnostics.Process
                        ' Starting the file path lets the shell open the log with its associated
                        ' program.
                        prc.StartInfo.FileName = logFileDir
                        prc.Start()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                End If
                ' Waits 60,000 ms, one minute, between passes whether or not rows were found.
                System.Threading.Thread.Sleep(60000)
            Loop
        Catch ThreadAbort As System.Threading.ThreadAbortException
            MessageBox.Show("ThreadAbortException: " & ThreadAbort.Message, "ThreadTutorial")
        Catch ex As Exception
            ' Any other exception ends the thread after this message. The flag is cleared, so
            ' Start can begin a new thread.
            IsRunning = False
            MessageBox.Show("Exception: " & ex.Message, "ThreadTutorial")
        End Try
    End Sub
#End Region

#Region "DISPOSE"
    ''' <summary>
    ''' Only clears the flag. It does not wait for the thread to end.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        'tell our worker thread to stop processing its logic
        m_ThreadAlive = False
        'Ensure visibility of change to all processors 
        System.Threading.Thread.MemoryBarrier()
    End Sub
#End Region

End Class
