''' <summary>
''' Read-only snapshot of one bill or receipt for background printing. Values are held as passed at
''' construction, so a later change to the shared tax or service settings does not alter a job
''' already built.
''' </summary>
Public Class ThreadParms_Bill
    ''' <summary>
    ''' Each field that a property reads is assigned once in New and never written again inside the
    ''' class, because every property here has a Get and no Set.
    ''' </summary>
    Dim m_bill_typ As String
    ''' <summary>
    ''' Amounts and percentages are all Integer. A fractional value converted on the way in rounds
    ''' half to even, so 12.5 becomes 12 and 13.5 becomes 14.
    ''' </summary>
    Dim m_nBill As Integer
    Dim m_t_disper As Integer
    Dim m_t_discash As Integer
    ''' <summary>
    ''' Unlike the other amounts, m_t_net is Decimal, so a net of 12.5 keeps its fraction and t_net
    ''' returns 12.5 rather than a rounded Integer.
    ''' </summary>
    Dim m_t_net As Decimal
    ''' <summary>
    ''' m_table, m_lot and m_memid drop the t_ prefix that their constructor parameters and
    ''' properties carry. The t_table, t_lot and t_memid properties read these fields.
    ''' </summary>
    Dim m_table As String
    Dim m_lot As Integer
    Dim m_t_dispm As Integer
    Dim m_sv_percent As Integer
    Dim m_vat_percent As Integer
    Dim m_numof_copy As Integer
    Dim m_Bill_lang As String
    Dim m_vat_type As String
    Dim m_memid As String
    Dim m_tb_name As String
    Dim m_BillId As Integer
    Dim m_t_bilbeforetotal As Integer
    Dim m_t_disp As Integer
    Dim m_t_disc As Integer
    Dim m_t_total As Integer
    Dim m_t_rcash As Integer
    Dim m_t_rcreditcash As Integer
    Dim m_t_rgif As Integer
    Dim m_t_rnet As Integer
    Dim m_disp_amount As Integer
    Dim m_dispm_amount As Integer
    Dim m_debt As Integer
    Dim m_deposit As Integer
    Dim m_Receipt_lang As String
    Dim m_SV_cal As String
    Dim m_Vat_cal As String
    Dim m_SV_Charge As String
    Dim m_T_memid As String
    Dim m_Print_logo As String
    Dim m_Doctype As String
    Dim m_reprint_billDate As String
    Dim receipt_arraylist As New ArrayList
    ''' <summary>
    ''' Doctype is the first parameter even though it is stored near the end. The long run of
    ''' positional Integer arguments can be swapped without a compile error, so named arguments keep
    ''' them matched. Omitted trailing arguments give debt 0, deposit 0 and an empty
    ''' reprint_billDate.
    ''' </summary>
    Public Sub New(ByVal Doctype As String, ByVal bill_typ As String, ByVal nBill As Integer, ByVal t_disper As Integer, ByVal t_discash As Integer, ByVal t_net As Decimal, ByVal t_table As String, ByVal t_lot As Integer, ByVal t_memid As String, ByVal t_dispm As Integer, ByVal sv_percent As Integer, ByVal vat_percent As Integer, ByVal numof_copy As Integer, ByVal Bill_lang As String, ByVal vat_type As String, ByVal tb_name As String, ByVal t_bilbeforetotal As Integer, ByVal t_total As Integer, ByVal t_rcash As Integer, ByVal t_rcreditcash As Integer, ByVal t_rgif As Integer, ByVal t_rnet As Integer, ByVal Vat_cal As String, ByVal SV_cal As String, ByVal SV_Charge As String, ByVal Print_logo As String, ByVal disp_amount As Integer, ByVal dispm_amount As Integer, Optional ByVal debt As Integer = 0, Optional ByVal deposit As Integer = 0, Optional ByVal reprint_billDate As String = "")
        ' Nothing is checked or converted here beyond what the parameter types force. Empty
        ' strings, zero and negative amounts are stored as given and later returned unchanged.
        ' Each assignment is independent, so their order does not matter.
        m_bill_typ = bill_typ
        m_nBill = nBill
        m_t_disper = t_disper
        m_t_discash = t_discash
        m_t_net = t_net
        m_table = t_table
        m_lot = t_lot
        m_memid = t_memid
        m_t_dispm = t_dispm
        m_sv_percent = sv_percent
        m_vat_percent = vat_percent
        m_numof_copy = numof_copy
        m_Bill_lang = Bill_lang
        m_vat_type = vat_type
        m_tb_name = tb_name
        m_t_bilbeforetotal = t_bilbeforetotal
        m_t_total = t_total
        m_t_rcash = t_rcash
        m_t_rcreditcash = t_rcreditcash
        m_t_rgif = t_rgif
        m_t_rnet = t_rnet
        ' The parameter list takes Vat_cal before SV_cal, the reverse of the field order. Both are
        ' String, so passing them swapped by position compiles and leaves each value in the
        ' other's property.
        m_SV_cal = SV_cal
        m_Vat_cal = Vat_cal
        m_SV_Charge = SV_Charge
        m_Print_logo = Print_logo
        ' disp_amount and dispm_amount are adjacent Integer parameters, so they can be transposed
        ' in the same way. They are separate from t_disper, t_discash and t_dispm, which come near
        ' the start of the list.
        m_disp_amount = disp_amount
        m_dispm_amount = dispm_amount
        m_debt = debt
        m_deposit = deposit
        m_Doctype = Doctype
        m_reprint_billDate = reprint_billDate
    End Sub
    ''' <summary>
    ''' The date is kept as the String the caller passed, and no parsing happens here, so whatever
    ''' format the caller used is returned unchanged.
    ''' </summary>
    Public ReadOnly Property reprint_billDate() As String
        Get
            Return m_reprint_billDate
        End Get
    End Property
    Public ReadOnly Property bill_typ() As String
        Get
            Return m_bill_typ
        End Get
    End Property
    ''' <summary>
    ''' Doctype and bill_typ are filled from separate String parameters, and this class sets no
    ''' relation between them.
    ''' </summary>
    Public ReadOnly Property Doctype() As String
        Get
            Return m_Doctype
        End Get
    End Property
    Public ReadOnly Property nBill() As Integer
        Get
            Return m_nBill
        End Get
    End Property

    Public ReadOnly Property t_disper() As Integer
        Get
            Return m_t_disper
        End Get
    End Property

    Public ReadOnly Property t_discash() As Integer
        Get
            Return m_t_discash
        End Get
    End Property
    Public ReadOnly Property t_net() As Decimal
        Get
            Return m_t_net
        End Get
    End Property
    Public ReadOnly Property t_table() As String
        Get
            Return m_table
        End Get
    End Property
    Public ReadOnly Property t_lot() As Integer
        Get
            Return m_lot
        End Get
    End Property
    ''' <summary>
    ''' Returns m_memid, which New fills from the t_memid parameter.
    ''' </summary>
    Public ReadOnly Property t_memid() As String
        Get
            Return m_memid
        End Get
    End Property
    Public ReadOnly Property t_dispm() As Integer
        Get
            Return m_t_dispm
        End Get
    End Property
    Public ReadOnly Property sv_percent() As Integer
        Get
            Return m_sv_percent
        End Get
    End Property
    Public ReadOnly Property vat_percent() As Integer
        Get
            Return m_vat_percent
        End Get
    End Property
    ''' <summary>
    ''' Stored as Integer but returned as String, so 2 copies read as "2".
    ''' </summary>
    Public ReadOnly Property numof_copy() As String
        Get
            ' This compiles only with Option Strict Off, because it relies on an implicit
            ' Integer-to-String conversion. Callers that need the copy count as a number must
            ' convert it back, for example "3" back to 3.
            Return m_numof_copy
        End Get
    End Property
    Public ReadOnly Property Bill_lang() As String
        Get
            ' The parentheses have no effect, so this returns the stored language String
            ' unchanged.
            Return (m_Bill_lang)
        End Get
    End Property
    Public ReadOnly Property vat_type() As String
        Get
            Return m_vat_type
        End Get
    End Property

    Public ReadOnly Property tb_name() As String
        Get
            Return m_tb_name
        End Get
    End Property

    Public ReadOnly Property t_bilbeforetotal() As Integer
        Get
            Return m_t_bilbeforetotal
        End Get
    End Property
    Public ReadOnly Property t_total() As Integer
        Get
            Return m_t_total
        End Get
    End Property
    Public ReadOnly Property t_rcash() As Integer
        Get
            Return m_t_rcash
        End Get
    End Property
    Public ReadOnly Property t_rcreditcash() As Integer
        Get
            Return m_t_rcreditcash
        End Get
    End Property
    Public ReadOnly Property t_rgif() As Integer
        Get
            Return m_t_rgif
        End Get
    End Property
    Public ReadOnly Property t_rnet() As Integer
        Get
            Return m_t_rnet
        End Get
    End Property
    ''' <summary>
    ''' Vat_cal and SV_cal come back exactly as stored. This class does not interpret either string
    ''' or combine it with vat_percent or sv_percent.
    ''' </summary>
    Public ReadOnly Property Vat_cal() As String
        Get
            Return m_Vat_cal
        End Get
    End Property
    Public ReadOnly Property SV_cal() As String
        Get
            Return m_SV_cal
        End Get
    End Property
    Public ReadOnly Property SV_Charge() As String
        Get
            Return m_SV_Charge
        End Get
    End Property
    Public ReadOnly Property Print_logo() As String
        Get
            Return m_Print_logo
        End Get
    End Property
    ''' <summary>
    ''' disp_amount and dispm_amount are stored apart from t_disper and t_dispm, and this class
    ''' derives none of them from the others. A caller that needs them to agree must pass matching
    ''' values.
    ''' </summary>
    Public ReadOnly Property disp_amount() As Integer
        Get
            Return m_disp_amount
        End Get
    End Property
    Public ReadOnly Property dispm_amount() As Integer
        Get
            Return m_dispm_amount
        End Get
    End Property
    ''' <summary>
    ''' debt and deposit return 0 when the caller omitted them, and this cannot be told apart from
    ''' an explicit 0 that was passed in.
    ''' </summary>
    Public ReadOnly Property debt() As Integer
        Get
            Return m_debt
        End Get
    End Property
    Public ReadOnly Property deposit() As Integer
        Get
            Return m_deposit
        End Get
    End Property
End Class
