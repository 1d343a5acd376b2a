''' <summary>
''' Holds application-wide shared state: the login user's details and roles, the connection string,
''' screen size, and settings read from a GetGlobal instance. Shared field initializers run once,
''' when the type is first used, so each setting keeps that value unless code assigns it later.
''' SetParameter can replace the connection string, and the two role checks search role lists by
''' equality.
''' </summary>
Public NotInheritable Class ShareValue
    Public Shared UserDetail As New ArrayList
    Public Shared UserRole As New ArrayList
    Private Shared glo As New GetGlobal
    ''' <summary>
    ''' Starts as GetGlobal's Sqlconn; SetParameter with "DatabasePath" replaces it.
    ''' </summary>
    Public Shared strConn As String = glo.Sqlconn
    Public Shared Loginpass As Boolean = False
    Public Shared SystemName As String = "POS Restaurant"

    Public Shared time_interval_printer As String = glo.time_interval_printer
    Public Shared time_interval_printer_Impact As String = glo.time_interval_printer
    Public Shared PasswordLogin As String
    Public Shared comport_data As Integer
    Public Shared open_cashdrawer As String = ""
    Public Shared IsAppStillRunning As Boolean

    ''' <summary>
    ''' The primary screen's bounds are taken once, at type initialization, so later resolution
    ''' changes are not seen.
    ''' </summary>
    Public Shared screenHeight As Integer = My.Computer.Screen.Bounds.Height
    Public Shared screenWidth As Integer = My.Computer.Screen.Bounds.Width
    Public Shared money_of_day As String = "Y"
    Public Shared loop_count As Integer = glo.loop_count
    Public Shared LogfilePath As String = glo.LogfilePath
    Public Shared Enable_2_language As String = glo.Enable_2_language
    Public Shared Database_BackupPath As String = glo.Database_BackupPath
    Public Shared Waiting_time As String = glo.Waiting_time
    Public Shared POS_Version As String = glo.POS_Version
    Public Shared Show_empid As String = glo.Show_empid
    Public Shared Demo As String = glo.Demo
    ''' <summary>
    ''' Only "DatabasePath" has an effect. Any other name is ignored and still returns True.
    ''' </summary>
    Public Shared Function SetParameter(ByVal ParaName As String, ByVal Value As String) As Boolean
        Try
            Select Case ParaName
                Case "DatabasePath"
                    strConn = Value
            End Select
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True at the first UserRole entry equal to Role, and an empty list returns False.
    ''' When msg is True, a failed check shows a Thai message naming the role, titled with
    ''' SystemName.
    ''' </summary>
    Public Shared Function CheckRole(ByVal Role As String, ByVal msg As Boolean) As Boolean
        For i As Integer = 0 To UserRole.Count - 1 Step 1
            If UserRole.Item(i) = Role Then
                Return True
            End If
        Next
        If msg = True Then
            MsgBox("User นี้ไม่มีสิทธิ์์ใช้คำสั่งนี้ กรุณาตรวจสอบผู้ดูแลระบบเพื่อขอเพิ่ม Role : " & Role & vbCrLf & "กรณีมีการเพิ่มสิทธิ์์แล้วกรุณาทดลองออกจากโปรแกรมแล้วเข้าใหม่อีกครั้ง", , SystemName)
        End If
        Return False
    End Function
    ''' <summary>
    ''' Performs the same search against the given RoleList instead of UserRole, so roles not stored
    ''' in UserRole can be checked.
    ''' </summary>
    Public Shared Function CheckRoleNewLogin(ByVal Role As String, ByVal msg As Boolean, ByVal RoleList As ArrayList) As Boolean
        For i As Integer = 0 To RoleList.Count - 1 Step 1
            If RoleList.Item(i) = Role Then
                Return True
            End If
        Next
        If msg = True Then
            MsgBox("User นี้ไม่มีสิทธิ์์ใช้คำสั่งนี้ กรุณาตรวจสอบผู้ดูแลระบบเพื่อขอเพิ่ม Role : " & Role & vbCrLf & "กรณีมีการเพิ่มสิทธิ์์แล้วกรุณาทดลองออกจากโปรแกรมแล้วเข้าใหม่อีกครั้ง", , SystemName)
        End If
        Return False
    End Function

End Class

''' <summary>
''' Wraps one DataTable behind a read-only property. The constructor stores the caller's reference
''' in place of the initial empty table.
''' </summary>
Public Class ThreadParams
    Private m_datatab As New DataTable

    Public Sub New(ByVal datatab As DataTable)
        m_datatab = datatab
    End Sub

    Public ReadOnly Property datatab() As DataTable
        Get
            Return m_datatab
        End Get
    End Property
End Class
