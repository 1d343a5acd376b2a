''' <summary>
''' Packs the values for moving an order: old and new ids, reason, status, quantity, table name and
''' language. They travel as one object whose fields are set only by the constructor.
''' </summary>
Public Class ThreadParams_move_order
    Dim m_status As String
    Dim m_reason As String
    ''' <summary>
    ''' Stored as a String although the constructor takes an Integer and the property returns one. A
    ''' quantity of 3 goes through "3" and comes back as 3.
    ''' </summary>
    Dim m_qty As String
    Dim m_table As String
    Dim m_ordid As Integer
    Dim m_oldid As Integer
    Dim M_lang As String

    ''' <summary>
    ''' oldid is the first argument and oid the second. Swapping them at a call site compiles
    ''' silently because both are Integer.
    ''' </summary>
    Public Sub New(ByVal oldid As Integer, ByVal oid As Integer, ByVal reason As String, ByVal status_k As String, ByVal qty_k As Integer, ByVal tablename_k As String, ByVal lang As String)
        m_ordid = oid
        m_reason = reason
        m_status = status_k
        m_qty = qty_k
        m_table = tablename_k
        m_oldid = oldid
        M_lang = lang
    End Sub

    Public ReadOnly Property oid() As Integer
        Get
            Return m_ordid
        End Get
    End Property

    Public ReadOnly Property reason() As String
        Get
            Return m_reason
        End Get
    End Property

    Public ReadOnly Property status_k() As String
        Get
            Return m_status
        End Get
    End Property

    ''' <summary>
    ''' Converts the stored String back to Integer. This cannot fail, because the value came from an
    ''' Integer argument.
    ''' </summary>
    Public ReadOnly Property qty_k() As Integer
        Get
            Return m_qty
        End Get
    End Property

    Public ReadOnly Property tablename_k() As String
        Get
            Return m_table
        End Get
    End Property

    Public ReadOnly Property oldid() As Integer
        Get
            Return m_oldid
        End Get
    End Property

    Public ReadOnly Property lang() As String
        Get
            Return M_lang
        End Get
    End Property


End Class
