''' <summary>
''' Carries an order id, lot, quantity, language and DataTable as one read-only object, set once in
''' the constructor.
''' </summary>
Public Class ThreadParams_cancelorder
    Dim m_ordid As String
    Dim m_lot As Integer
    Dim m_datatab As New DataTable
    Dim m_qty As Integer
    Dim m_lang As String

    ''' <summary>
    ''' ordid arrives as an Integer but is stored and returned as a String, so 105 comes back as
    ''' "105". The DataTable is kept by reference, not copied.
    ''' </summary>
    Public Sub New(ByVal datatab As DataTable, ByVal ordid As Integer, ByVal lot As Integer, ByVal qty As Integer, ByVal lang As String)
        m_ordid = ordid
        m_lot = lot
        m_datatab = datatab
        m_qty = qty
        m_lang = lang
    End Sub

    Public ReadOnly Property ordid() As String
        Get
            Return m_ordid
        End Get
    End Property

    Public ReadOnly Property lot() As Integer
        Get
            Return m_lot
        End Get
    End Property

    Public ReadOnly Property datatab() As DataTable
        Get
            Return m_datatab
        End Get
    End Property

    Public ReadOnly Property qty() As Integer
        Get
            Return m_qty
        End Get
    End Property

    Public ReadOnly Property lang() As String
        Get
            Return m_lang
        End Get
    End Property

End Class
