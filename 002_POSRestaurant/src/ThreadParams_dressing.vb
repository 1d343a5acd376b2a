''' <summary>
''' Groups a table name, lot, quantity, copy count and language into one read-only object. Every
''' value is fixed at construction.
''' </summary>
Public Class ThreadParams_dressing
    Dim m_tb_name As String
    Dim m_qty As Integer
    Dim m_numof_copy As Integer
    Dim m_lot As Integer
    Dim m_kit_lang As String

    ''' <summary>
    ''' The signature order is tb_name, lot, qty, numof_copy, kit_lang. Here lot comes before qty,
    ''' unlike the field order, so positional arguments must follow the signature.
    ''' </summary>
    Public Sub New(ByVal tb_name As String, ByVal lot As Integer, ByVal qty As Integer, ByVal numof_copy As Integer, ByVal kit_lang As String)
        m_tb_name = tb_name
        m_lot = lot
        m_qty = qty
        m_numof_copy = numof_copy
        m_kit_lang = kit_lang
    End Sub

    Public ReadOnly Property tb_name() As String
        Get
            Return m_tb_name
        End Get
    End Property

    Public ReadOnly Property qty() As Integer
        Get
            Return m_qty
        End Get
    End Property

    Public ReadOnly Property numof_copy() As Integer
        Get
            Return m_numof_copy
        End Get
    End Property

    Public ReadOnly Property lot() As Integer
        Get
            Return m_lot
        End Get
    End Property

    Public ReadOnly Property kit_lang() As String
        Get
            Return m_kit_lang
        End Get
    End Property
End Class
