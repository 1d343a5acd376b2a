''' <summary>
''' Holds a DataTable together with a copy count, language, reason text, old order id and quantity.
''' All of these are set once by the constructor and read back through read-only properties.
''' </summary>
Public Class DataToWriteToDB
    Private m_datatab As New DataTable
    Private m_numof_copy As Integer
    Private m_old_oid As Integer
    Private m_qty As Integer
    Private m_lang As String
    Private m_reason_var As String
    Private m_checkdate As String
    Private m_order_date As String
    Public Sub New(ByVal datatab As DataTable, ByVal numof_copy As Integer, ByVal lang As String, ByVal reason_var As String, ByVal old_oid As Integer, ByVal qty As Integer)
        ' The caller's DataTable reference is kept, not copied, so later changes by the caller
        ' show through datatab.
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
    ''' The value is stored as Integer but returned as String, so VB converts it on each read; for
    ''' example, 2 becomes "2".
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
