''' <summary>
''' Bundles a DataTable with copy count, language, reason, old order id and quantity into one
''' read-only object. Each value is set once in the constructor and read back only through getters.
''' </summary>
Public Class ThreadParams
    ''' <summary>
    ''' The empty table created here is replaced by the constructor's argument. The stored table is
    ''' the caller's own object, so changes made by either side are visible to the other.
    ''' </summary>
    Dim m_datatab As New DataTable
    Dim m_numof_copy As Integer
    Dim m_old_oid As Integer
    Dim m_qty As Integer
    Dim m_lang As String
    Dim m_reason_var As String
    Dim m_checkdate As String
    Dim m_order_date As String
    ''' <summary>
    ''' Arguments come in the order table, copies, lang, reason_var, old_oid, qty, which differs
    ''' from the field order. Positional callers must follow this signature.
    ''' </summary>
    Public Sub New(ByVal datatab As DataTable, ByVal numof_copy As Integer, ByVal lang As String, ByVal reason_var As String, ByVal old_oid As Integer, ByVal qty As Integer)
        m_datatab = datatab
        m_numof_copy = numof_copy
        m_lang = lang
        m_qty = qty
        m_old_oid = old_oid
        m_reason_var = reason_var
    End Sub
    Public ReadOnly Property datatab() As DataTable
        Get
            Return m_datatab
        End Get
    End Property
    ''' <summary>
    ''' Stored as Integer but returned as String through implicit conversion, so 2 comes back as
    ''' "2".
    ''' </summary>
    Public ReadOnly Property numof_copy() As String
        Get
            Return m_numof_copy
        End Get
    End Property
    Public ReadOnly Property reason_var() As String
        Get
            Return m_reason_var
        End Get
    End Property

    Public ReadOnly Property lang() As String
        Get
            Return m_lang
        End Get
    End Property

    Public ReadOnly Property old_oid() As Integer
        Get
            Return m_old_oid
        End Get
    End Property

    Public ReadOnly Property qty() As Integer
        Get
            Return m_qty
        End Get
    End Property

End Class
