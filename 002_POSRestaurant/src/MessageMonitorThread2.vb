Imports System.Threading

''' <summary>
''' Singleton that hands queued ThreadParms_Bill items, one at a time, to PrintBill_ThreadWorker on
''' its own listener thread.
''' </summary>
Public Class MessageMonitorThread2
#Region "DECLARATION"
    Private Shared m_Self As MessageMonitorThread2
    Private m_Queue As Queue(Of ThreadParms_Bill)
    Private m_Count As Integer
    Private m_ResetEvent As ManualResetEvent
    Private m_QueueListener As Thread
    Private m_ThreadAlive As Boolean = False
#End Region

#Region "CONTRUCTOR"
    Private Sub New()
        m_Queue = New Queue(Of ThreadParms_Bill)
        ' Created signaled. WaitOne in the listener blocks only while the event is reset, and
        ' nothing in this class resets it.
        m_ResetEvent = New ManualResetEvent(True)
        ' Starts at 1 and rises by one per Enqueue, so after three items it is 4.
        m_Count = 1
    End Sub
#End Region

#Region "METHOD GetInstance"
    Public Shared Function GetInstance() As MessageMonitorThread2
        If (m_Self Is Nothing) Then
            m_Self = New MessageMonitorThread2
        End If

        Return (m_Self)
    End Function
#End Region

#Region "Status Flag"
    Public Property IsRunning() As Boolean
        Get
            Return m_ThreadAlive
        End Get
        Private Set(ByVal Value As Boolean)

            m_ThreadAlive = Value

            'Ensure visibility of change to all processors 
            System.Threading.Thread.MemoryBarrier()
        End Set
    End Property
#End Region

#Region "MAIN PROCESS"
    Public Sub Start()

        ' The listener is created only once. After Abort the field stays assigned, so Start does
        ' not run it again.
        If (m_QueueListener Is Nothing) Then

            m_QueueListener = New System.Threading.Thread( _
               AddressOf Me.Queue_Listener)

            m_QueueListener.Name = "Queue Listener Thread"
            ' As a foreground thread it keeps the process running until Abort ends the loop.
            m_QueueListener.IsBackground = False

            Me.IsRunning = True
            m_QueueListener.Start()
        End If

    End Sub
#End Region

#Region "ABOTRACT"
    Public Function Abort() As ThreadParms_Bill()
        Try
            Me.IsRunning = False
            ' Join waits for the current pass, including any worker wait and the 500 ms sleep.
            m_QueueListener.Join()

            ' Items still queued are returned so the caller can keep them. If Start was never
            ' called, Join throws, the exception is swallowed and Abort returns Nothing.
            Abort = m_Queue.ToArray
        Catch ex As System.Exception

        End Try
    End Function
#End Region

#Region "ENQUEUE"
    Public Sub Enqueue(ByVal p_PrintJob As ThreadParms_Bill)

        SyncLock m_Queue
            m_Queue.Enqueue(p_PrintJob)
            m_Count += 1
        End SyncLock
    End Sub
#End Region

#Region "QUEUE LISTENER"
    Private Sub Queue_Listener()
        Dim workerThread As PrintBill_ThreadWorker
        Dim parms As ThreadParms_Bill

        Do While (Me.IsRunning)

            parms = Nothing
            System.Threading.Monitor.Enter(m_Queue)

            If (m_Queue.Count > 0) Then

                parms = CType(m_Queue.Dequeue, ThreadParms_Bill)
            End If

            ' Released as soon as the job is taken, so Enqueue never waits for a print; jobs still
            ' run one at a time, as this one thread waits for each worker.
            System.Threading.Monitor.Exit(m_Queue)

            If parms IsNot Nothing Then
                workerThread = New PrintBill_ThreadWorker(parms, _
                     m_ResetEvent)


                AddHandler workerThread.OnAbort, _
                     AddressOf Worker_OnAbort
                AddHandler workerThread.OnError, _
                     AddressOf Worker_OnError
                AddHandler workerThread.OnFinish, _
                     AddressOf Worker_OnFinish

                workerThread.Start()
                'Wait for this thread to trip the event. 
                'By awaiting, we serialize our round-robin queue processing 
                ' so only one worker executes at a time. (You could do this 
                ' smarter, but I'm keeping it simple here.) 
                m_ResetEvent.WaitOne()
            End If

            ' An empty queue is polled every 500 ms.
            System.Threading.Thread.Sleep(500)

        Loop

    End Sub
#End Region

    Private Sub Worker_OnAbort( _
         ByVal Sender As Object, _
         ByVal EventArgs As _
         ThreadWorkerAbortEventArgs(Of ThreadParms_Bill))
        'Ignore for now. In an actual application, raise an event to allow the outer
        'application to do something with this information... such as raise another 
        'event to the UI 
    End Sub

    Private Sub Worker_OnError( _
         ByVal Sender As Object, _
         ByVal EventArgs As _
         ThreadWorkerErrorEventArgs(Of ThreadParms_Bill))
        'Ignore for now. In an actual application, raise an event to allow the outer
        'application to do something with this information... such as raise another 
        'event to the UI 
    End Sub

    Private Sub Worker_OnFinish( _
         ByVal Sender As Object, _
         ByVal EventArgs As ThreadWorkerFinishEventArgs(Of ThreadParms_Bill))
        'Ignore for now. In an actual application, raise an event to allow the outer
        'application to do something with this information... such as raise another 
        'event to the UI 
    End Sub

End Class
