' Defines read-only parameter bundles for receipt, invoice and report jobs, plus a generic base
' class that runs one such job on a background thread. Each ThreadParms class copies its
' constructor arguments into private fields and exposes them only through getters, so a job sees
' the values as they were when it was built. ThreadWorker(Of T) holds a work item of type T; Start
' creates a named background thread that calls Run, and Run calls the subclass's Work_Process. Run
' then raises OnFinish, OnAbort or OnError with an args object carrying the worker name and work
' item. Finally it sets the optional ManualResetEvent so a caller waiting on it is released.
Imports System.Threading

''' <summary>
''' Values for one receipt job, fixed at construction because the class has no setters.
''' </summary>
Public Class ThreadParms_EasyReceipt
    Private m_tb_name As String
    Private m_BillId As Integer
    Private m_lot As Integer
    Private m_t_bilbeforetotal As Integer
    Private m_t_disp As Integer
    Private m_t_dispm As Integer
    Private m_t_disc As Integer
    Private m_t_total As Integer
    Private m_t_rcash As Integer
    Private m_t_rcreditcash As Integer
    Private m_t_rgif As Integer
    Private m_t_rnet As Integer
    Private m_sv_percent As Integer
    Private m_vat_percent As Integer
    Private m_Receipt_lang As String
    Private m_Vat_Type As String
    Private m_SV_cal As String
    Private m_Vat_cal As String
    Private m_SV_Charge As String
    Private m_T_memid As String
    Private m_Print_logo As String
    Private m_numof_copy As Integer

    ''' <summary>
    ''' Arguments are positional and their order differs from the field order: T_memid sits between
    ''' t_rgif and t_rnet, Vat_cal comes before SV_cal, and numof_copy before Print_logo, so callers
    ''' must follow this signature rather than the field list.
    ''' </summary>
    Public Sub New(ByVal tb_name As String, ByVal Billid As Integer, ByVal lot As Integer, ByVal t_bilbeforetotal As Integer, ByVal t_disp As Integer, ByVal t_dispm As Integer, ByVal t_disc As Integer, ByVal t_total As Integer, ByVal t_rcash As Integer, ByVal t_rcreditcash As Integer, ByVal t_rgif As Integer, ByVal T_memid As String, ByVal t_rnet As Integer, ByVal sv_percent As Integer, ByVal vat_percent As Integer, ByVal Receipt_lang As String, ByVal Vat_Type As String, ByVal Vat_cal As String, ByVal SV_cal As String, ByVal SV_Charge As String, ByVal numof_copy As Integer, ByVal Print_logo As String)
        m_tb_name = tb_name
        m_BillId = Billid
        m_lot = lot
        m_t_bilbeforetotal = t_bilbeforetotal
        m_t_disp = t_disp
        m_t_dispm = t_dispm
        m_t_disc = t_disc
        m_t_total = t_total
        m_t_rcash = t_rcash
        m_t_rcreditcash = t_rcreditcash
        m_t_rgif = t_rgif
        m_t_rnet = t_rnet
        m_T_memid = T_memid
        m_sv_percent = sv_percent
        m_vat_percent = vat_percent
        m_Receipt_lang = Receipt_lang
        m_Vat_Type = Vat_Type
        m_SV_cal = SV_cal
        m_Vat_cal = Vat_cal
        m_SV_Charge = SV_Charge
        m_numof_copy = numof_copy
        m_Print_logo = Print_logo
    End Sub

    Public ReadOnly Property tb_name() As String
        Get
            tb_name = m_tb_name
        End Get
    End Property

    Public ReadOnly Property Billid() As Integer
        Get
            Billid = m_BillId
        End Get
    End Property
    Public ReadOnly Property lot() As Integer
        Get
            lot = m_lot
        End Get
    End Property
    Public ReadOnly Property t_bilbeforetotal() As Integer
        Get
            t_bilbeforetotal = m_t_bilbeforetotal
        End Get
    End Property
    Public ReadOnly Property t_disp() As Integer
        Get
            t_disp = m_t_disp
        End Get
    End Property
    Public ReadOnly Property t_dispm() As Integer
        Get
            t_dispm = m_t_dispm
        End Get
    End Property
    Public ReadOnly Property t_disc() As Integer
        Get
            t_disc = m_t_disc
        End Get
    End Property
    Public ReadOnly Property t_total() As Integer
        Get
            t_total = m_t_total
        End Get
    End Property
    Public ReadOnly Property t_rcash() As Integer
        Get
            t_rcash = m_t_rcash
        End Get
    End Property
    Public ReadOnly Property t_rcreditcash() As Integer
        Get
            t_rcreditcash = m_t_rcreditcash
        End Get
    End Property
    Public ReadOnly Property t_rgif() As Integer
        Get
            t_rgif = m_t_rgif
        End Get
    End Property
    Public ReadOnly Property t_rnet() As Integer
        Get
            t_rnet = m_t_rnet
        End Get
    End Property
    Public ReadOnly Property T_memid() As String
        Get
            T_memid = m_T_memid
        End Get
    End Property
    Public ReadOnly Property sv_percent() As Integer
        Get
            sv_percent = m_sv_percent
        End Get
    End Property
    Public ReadOnly Property vat_percent() As Integer
        Get
            vat_percent = m_vat_percent
        End Get
    End Property
    Public ReadOnly Property Receipt_lang() As String
        Get
            Receipt_lang = m_Receipt_lang
        End Get
    End Property
    Public ReadOnly Property Vat_Type() As String
        Get
            Vat_Type = m_Vat_Type
        End Get
    End Property
    Public ReadOnly Property Vat_cal() As String
        Get
            Vat_cal = m_Vat_cal
        End Get
    End Property
    Public ReadOnly Property SV_cal() As String
        Get
            SV_cal = m_SV_cal
        End Get
    End Property
    Public ReadOnly Property SV_Charge() As String
        Get
            SV_Charge = m_SV_Charge
        End Get
    End Property
    ''' <summary>
    ''' The field is an Integer but the property is declared As String, so callers receive the copy
    ''' count in string form; the Receipt and Invoice classes below do the same.
    ''' </summary>
    Public ReadOnly Property numof_copy() As String
        Get
            numof_copy = m_numof_copy
        End Get
    End Property
    Public ReadOnly Property Print_logo() As String
        Get
            Print_logo = m_Print_logo
        End Get
    End Property
End Class

''' <summary>
''' Values for one invoice job, including the number held in MaxInVoice, captured once and read-only
''' afterwards.
''' </summary>
Public Class ThreadParms_Invoice
    Private m_MaxInVoice As Integer
    Private m_Billid As Integer
    Private m_Memid As String
    Private m_sv_percent As Integer
    Private m_vat_percent As Integer
    Private m_Receipt_lang As String
    Private m_Vat_Type As String
    Private m_SV_cal As String
    Private m_Vat_cal As String
    Private m_SV_Charge As String
    Private m_numof_copy As Integer

    ''' <summary>
    ''' Argument order again puts Vat_cal before SV_cal, the reverse of the field declarations;
    ''' swapping those two string arguments compiles silently because both are String.
    ''' </summary>
    Public Sub New(ByVal MaxInVoice As Integer, ByVal Billid As Integer, ByVal Memid As String, ByVal sv_percent As Integer, ByVal vat_percent As Integer, ByVal Receipt_lang As String, ByVal Vat_Type As String, ByVal Vat_cal As String, ByVal SV_cal As String, ByVal SV_Charge As String, ByVal numof_copy As Integer)
        m_MaxInVoice = MaxInVoice
        m_Billid = Billid
        m_Memid = Memid
        m_sv_percent = sv_percent
        m_vat_percent = vat_percent
        m_Receipt_lang = Receipt_lang
        m_Vat_Type = Vat_Type
        m_SV_cal = SV_cal
        m_Vat_cal = Vat_cal
        m_SV_Charge = SV_Charge
        m_numof_copy = numof_copy
    End Sub
    Public ReadOnly Property MaxInVoice() As Integer
        Get
            MaxInVoice = m_MaxInVoice
        End Get

    End Property
    Public ReadOnly Property Billid() As Integer
        Get
            Billid = m_Billid
        End Get
    End Property
    Public ReadOnly Property Memid() As String
        Get
            Memid = m_Memid
        End Get
    End Property
    Public ReadOnly Property sv_percent() As Integer
        Get
            sv_percent = m_sv_percent
        End Get
    End Property
    Public ReadOnly Property vat_percent() As Integer
        Get
            vat_percent = m_vat_percent
        End Get
    End Property
    Public ReadOnly Property Receipt_lang() As String
        Get
            Receipt_lang = m_Receipt_lang
        End Get
    End Property
    Public ReadOnly Property Vat_Type() As String
        Get
            Vat_Type = m_Vat_Type
        End Get
    End Property
    Public ReadOnly Property Vat_cal() As String
        Get
            Vat_cal = m_Vat_cal
        End Get
    End Property
    Public ReadOnly Property SV_cal() As String
        Get
            SV_cal = m_SV_cal
        End Get
    End Property
    Public ReadOnly Property SV_Charge() As String
        Get
            SV_Charge = m_SV_Charge
        End Get
    End Property
    Public ReadOnly Property numof_copy() As String
        Get
            numof_copy = m_numof_copy
        End Get
    End Property
End Class

''' <summary>
''' Values for one receipt job that adds a Doctype string and two amount fields to the EasyReceipt
''' set, without the Print_logo value.
''' </summary>
Public Class ThreadParms_Receipt
    Private m_tb_name As String
    Private m_BillId As Integer
    Private m_lot As Integer
    Private m_t_bilbeforetotal As Integer
    Private m_t_disp As Integer
    Private m_t_dispm As Integer
    Private m_t_disc As Integer
    Private m_t_total As Integer
    Private m_t_rcash As Integer
    Private m_t_rcreditcash As Integer
    Private m_t_rgif As Integer
    Private m_t_rnet As Integer
    Private m_disp_amount As Integer
    Private m_dispm_amount As Integer
    Private m_sv_percent As Integer
    Private m_vat_percent As Integer
    Private m_Receipt_lang As String
    Private m_Vat_Type As String
    Private m_SV_cal As String
    Private m_Vat_cal As String
    Private m_SV_Charge As String
    Private m_T_memid As String
    Private m_Doctype As String
    Private m_numof_copy As Integer

    ''' <summary>
    ''' Doctype is the first argument and disp_amount, dispm_amount are the last two, unlike
    ''' EasyReceipt; many neighbouring arguments share a type, so a shifted argument is not caught
    ''' by the compiler.
    ''' </summary>
    Public Sub New(ByVal Doctype As String, ByVal tb_name As String, ByVal Billid As Integer, ByVal lot As Integer, ByVal t_bilbeforetotal As Integer, ByVal t_disp As Integer, ByVal t_dispm As Integer, ByVal t_disc As Integer, ByVal t_total As Integer, ByVal t_rcash As Integer, ByVal t_rcreditcash As Integer, ByVal t_rgif As Integer, ByVal T_memid As String, ByVal t_rnet As Integer, ByVal sv_percent As Integer, ByVal vat_percent As Integer, ByVal Receipt_lang As String, ByVal Vat_Type As String, ByVal Vat_cal As String, ByVal SV_cal As String, ByVal SV_Charge As String, ByVal numof_copy As Integer, ByVal disp_amount As Integer, ByVal dispm_amount As Integer)
        m_tb_name = tb_name
        m_BillId = Billid
        m_lot = lot
        m_t_bilbeforetotal = t_bilbeforetotal
        m_t_disp = t_disp
        m_t_dispm = t_dispm
        m_t_disc = t_disc
        m_t_total = t_total
        m_t_rcash = t_rcash
        m_t_rcreditcash = t_rcreditcash
        m_t_rgif = t_rgif
        m_t_rnet = t_rnet
        m_T_memid = T_memid
        m_sv_percent = sv_percent
        m_vat_percent = vat_percent
        m_Receipt_lang = Receipt_lang
        m_Vat_Type = Vat_Type
        m_SV_cal = SV_cal
        m_Vat_cal = Vat_cal
        m_SV_Charge = SV_Charge
        m_numof_copy = numof_copy
        m_disp_amount = disp_amount
        m_dispm_amount = dispm_amount
        m_Doctype = Doctype
    End Sub
    Public ReadOnly Property Doctype() As String
        Get
            Doctype = m_Doctype
        End Get
    End Property
    Public ReadOnly Property tb_name() As String
        Get
            tb_name = m_tb_name
        End Get
    End Property

    Public ReadOnly Property Billid() As Integer
        Get
            Billid = m_BillId
        End Get
    End Property
    Public ReadOnly Property lot() As Integer
        Get
            lot = m_lot
        End Get
    End Property
    Public ReadOnly Property t_bilbeforetotal() As Integer
        Get
            t_bilbeforetotal = m_t_bilbeforetotal
        End Get
    End Property
    Public ReadOnly Property t_disp() As Integer
        Get
            t_disp = m_t_disp
        End Get
    End Property
    Public ReadOnly Property t_dispm() As Integer
        Get
            t_dispm = m_t_dispm
        End Get
    End Property
    Public ReadOnly Property t_disc() As Integer
        Get
            t_disc = m_t_disc
        End Get
    End Property
    Public ReadOnly Property t_total() As Integer
        Get
            t_total = m_t_total
        End Get
    End Property
    Public ReadOnly Property t_rcash() As Integer
        Get
            t_rcash = m_t_rcash
        End Get
    End Property
    Public ReadOnly Property t_rcreditcash() As Integer
        Get
            t_rcreditcash = m_t_rcreditcash
        End Get
    End Property
    Public ReadOnly Property t_rgif() As Integer
        Get
            t_rgif = m_t_rgif
        End Get
    End Property
    Public ReadOnly Property t_rnet() As Integer
        Get
            t_rnet = m_t_rnet
        End Get
    End Property
    Public ReadOnly Property T_memid() As String
        Get
            T_memid = m_T_memid
        End Get
    End Property
    Public ReadOnly Property sv_percent() As Integer
        Get
            sv_percent = m_sv_percent
        End Get
    End Property
    Public ReadOnly Property vat_percent() As Integer
        Get
            vat_percent = m_vat_percent
        End Get
    End Property
    Public ReadOnly Property Receipt_lang() As String
        Get
            Receipt_lang = m_Receipt_lang
        End Get
    End Property
    Public ReadOnly Property Vat_Type() As String
        Get
            Vat_Type = m_Vat_Type
        End Get
    End Property
    Public ReadOnly Property Vat_cal() As String
        Get
            Vat_cal = m_Vat_cal
        End Get
    End Property
    Public ReadOnly Property SV_cal() As String
        Get
            SV_cal = m_SV_cal
        End Get
    End Property
    Public ReadOnly Property SV_Charge() As String
        Get
            SV_Charge = m_SV_Charge
        End Get
    End Property
    Public ReadOnly Property numof_copy() As String
        Get
            numof_copy = m_numof_copy
        End Get
    End Property
    Public ReadOnly Property disp_amount() As Integer
        Get
            disp_amount = m_disp_amount
        End Get
    End Property
    Public ReadOnly Property dispm_amount() As Integer
        Get
            dispm_amount = m_dispm_amount
        End Get
    End Property
End Class

''' <summary>
''' Date range for a report job, stored as strings exactly as passed, with no parsing or ordering
''' check.
''' </summary>
Public Class ThreadParms_Report
    Private m_tdate As String
    Private m_fdate As String

    ''' <summary>
    ''' fdate is taken first and tdate second, although the fields are declared in the opposite
    ''' order.
    ''' </summary>
    Public Sub New(ByVal fdate As String, ByVal tdate As String)
        m_tdate = tdate
        m_fdate = fdate
    End Sub

    Public ReadOnly Property tdate() As String
        Get
            tdate = m_tdate
        End Get
    End Property

    Public ReadOnly Property fdate() As String
        Get
            fdate = m_fdate
        End Get
    End Property
End Class


''' <summary>
''' Subclasses supply Work_Process; this base owns thread creation, outcome events and signalling of
''' the optional reset event. Handlers attached to the events are invoked on the worker thread, not
''' on the thread that called Start.
''' </summary>
Public MustInherit Class ThreadWorker(Of T)
    ''' <summary>
    ''' One delegate per outcome, each receiving the worker as Sender and a typed args object built
    ''' fresh at raise time.
    ''' </summary>
    Public Delegate Sub ThreadWorkerAbortEventHandler(ByVal Sender As Object, ByVal EventArgs As ThreadWorkerAbortEventArgs(Of T))
    Public Delegate Sub ThreadWorkerErrorEventHandler(ByVal Sender As Object, ByVal EventArgs As ThreadWorkerErrorEventArgs(Of T))
    Public Delegate Sub ThreadWorkerFinishEventHandler(ByVal Sender As Object, ByVal EventArgs As ThreadWorkerFinishEventArgs(Of T))

    Public Event OnAbort As ThreadWorkerAbortEventHandler
    Public Event OnError As ThreadWorkerErrorEventHandler
    Public Event OnFinish As ThreadWorkerFinishEventHandler

    ''' <summary>
    ''' m_Thread is replaced on every Start, so it refers only to the most recently started thread;
    ''' m_ResetEvent may be Nothing, and every use below checks for that.
    ''' </summary>
    Protected m_Name As String
    Protected m_WorkItem As T
    Protected m_Thread As Thread
    Protected m_ResetEvent As ManualResetEvent


    ''' <summary>
    ''' Gives each worker a unique default name from a new GUID string; that name becomes the thread
    ''' name and appears in every event args object.
    ''' </summary>
    Public Sub New(ByVal WorkItem As T, Optional ByRef ResetEvent As ManualResetEvent = Nothing)
        Me.New(System.Guid.NewGuid.ToString(), WorkItem, ResetEvent)

    End Sub

    ''' <summary>
    ''' ResetEvent is ByRef, but only the reference it holds at construction is stored, so
    ''' reassigning the caller's variable later does not change which event this worker signals.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal WorkItem As T, Optional ByRef ResetEvent As ManualResetEvent = Nothing)

        m_Name = Name
        m_WorkItem = WorkItem
        m_ResetEvent = ResetEvent

    End Sub

    ''' <summary>
    ''' Run reads m_Name when it raises an event, so renaming during a run changes the name handlers
    ''' see, but not the name already given to a started thread.
    ''' </summary>
    Public Property Name() As String
        Get
            Name = m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property

    ''' <summary>
    ''' As with Name, the value is read when the event is raised, so assigning a new work item while
    ''' the thread runs changes what the outcome handlers receive.
    ''' </summary>
    Public Property WorkItem() As T
        Get
            WorkItem = m_WorkItem
        End Get
        Set(ByVal Value As T)
            m_WorkItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Can be called again after a run; each call builds a new thread. Background threads do not
    ''' keep the process alive, so a job still running when the application exits is stopped without
    ''' raising any event.
    ''' </summary>
    Public Sub Start()
        m_Thread = New Thread(AddressOf Run)
        m_Thread.Name = m_Name
        m_Thread.IsBackground = True

        ' The event is reset before the thread starts, so a caller that waits on it after Start
        ' blocks until this run's Finally sets it, instead of passing on a signal left over from
        ' an earlier run.
        If Not m_ResetEvent Is Nothing Then
            m_ResetEvent.Reset()
        End If

        m_Thread.Start()
    End Sub

    ''' <summary>
    ''' Does nothing if Start was never called; otherwise it aborts only the latest thread, which
    ''' Run turns into OnAbort.
    ''' </summary>
    Public Sub Abort()
        If Not m_Thread Is Nothing Then
            m_Thread.Abort()
        End If
    End Sub



    ''' <summary>
    ''' Entry point of the worker thread; exactly one of the three catch paths or the success path
    ''' raises an event, and the Finally block runs in every case.
    ''' </summary>
    Protected Sub Run()
        Try
            Work_Process()

            ' Raised only after Work_Process returns normally; it is inside the Try, so an
            ' exception thrown by an OnFinish handler is caught below and OnError is raised after
            ' OnFinish.
            RaiseEvent OnFinish(Me, New ThreadWorkerFinishEventArgs(Of T)(m_Name, m_WorkItem))

        Catch ex As ThreadAbortException

            ' The runtime rethrows a ThreadAbortException at the end of this catch block unless it
            ' is reset, but the Finally block still runs first, so the reset event is still set on
            ' abort.
            RaiseEvent OnAbort(Me, New ThreadWorkerAbortEventArgs(Of T)(m_Name, m_WorkItem))

        Catch ex As Exception
            ' Any other exception from Work_Process or from an OnFinish handler ends here and is
            ' passed to handlers, which do not run on the caller's thread.
            RaiseEvent OnError(Me, New ThreadWorkerErrorEventArgs(Of T)(m_Name, m_WorkItem, ex))

        Finally
            ' Setting the event here releases waiters on success, error and abort alike; because
            ' it is a ManualResetEvent it stays signalled and releases every waiter until the next
            ' Start resets it.
            If Not m_ResetEvent Is Nothing Then
                m_ResetEvent.Set()
            End If

            ' A full garbage collection is forced at the end of every run, on the worker thread.
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Subclasses do the job here using m_WorkItem; returning means success, and throwing an
    ''' exception selects the OnError path.
    ''' </summary>
    Protected MustOverride Sub Work_Process()


End Class

''' <summary>
''' Args for OnAbort; Name and WorkItem hold the values read from the worker at raise time.
''' </summary>
Public Class ThreadWorkerAbortEventArgs(Of T)
    Inherits EventArgs

    Private m_Name As String
    Private m_WorkItem As T

    Public Sub New(ByVal Name As String, ByVal WorkItem As T)
        m_Name = Name
        m_WorkItem = WorkItem
    End Sub

    ''' <summary>
    ''' Setting Name or WorkItem here changes only this args object, not the worker's own fields,
    ''' though a reference-type work item is the same object the worker holds.
    ''' </summary>
    Public Property Name() As String
        Get
            Name = m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property

    Public Property WorkItem() As T
        Get
            WorkItem = m_WorkItem
        End Get
        Set(ByVal Value As T)
            m_WorkItem = Value
        End Set
    End Property

End Class

''' <summary>
''' Args for OnError, carrying the caught exception together with the worker name and work item.
''' </summary>
Public Class ThreadWorkerErrorEventArgs(Of T)
    Inherits EventArgs

    Private m_Name As String
    Private m_WorkItem As T
    Private m_Exception As Exception

    Public Sub New(ByVal Name As String, ByVal WorkItem As T, ByVal Exception As Exception)
        m_Name = Name
        m_WorkItem = WorkItem
        m_Exception = Exception
    End Sub

    Public Property Name() As String
        Get
            Name = m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property

    Public Property WorkItem() As T
        Get
            WorkItem = m_WorkItem
        End Get
        Set(ByVal Value As T)
            m_WorkItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the exception caught in Run, either from Work_Process or from an OnFinish handler.
    ''' </summary>
    Public Property Exception() As Exception
        Get
            Exception = m_Exception
        End Get
        Set(ByVal Value As Exception)
            m_Exception = Value
        End Set
    End Property

End Class

''' <summary>
''' Args for OnFinish, created after Work_Process has returned without an exception.
''' </summary>
Public Class ThreadWorkerFinishEventArgs(Of T)
    Inherits EventArgs

    Private m_Name As String
    Private m_WorkItem As T

    Public Sub New(ByVal Name As String, ByVal WorkItem As T)
        m_Name = Name
        m_WorkItem = WorkItem
    End Sub

    Public Property Name() As String
        Get
            Name = m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property

    Public Property WorkItem() As T
        Get
            WorkItem = m_WorkItem
        End Get
        Set(ByVal Value As T)
            m_WorkItem = Value
        End Set
    End Property

End Class
