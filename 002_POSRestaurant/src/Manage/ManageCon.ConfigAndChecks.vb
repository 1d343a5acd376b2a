' Copies a fixed list of settings from a server config file into the local one, decides whether
' the day can be closed by counting unfinished orders, marks a table closed, and supplies hashing
' and machine-identification helpers. update_appconfig needs ShareValue.ServerName to already hold
' the server file's path. Check_transaction and close_table run through ExecScalar and
' ExecNonquery, so they depend on the class's database connection. EncryptSHA1 yields a
' 40-character string, long enough for every position getserialnumber reads.
Imports System.Data.SqlClient
Imports System.Net.Mail

Namespace Manage
Partial Public Class ManageCon

    ''' <summary>
    ''' Returns True only when the path passes both checks and every key copies without an
    ''' exception. Any exception returns False, but keys copied before it stay copied, so the local
    ''' file can be left partly updated.
    ''' </summary>
    Public Function update_appconfig() As Boolean
        Try
            If DetermineIfFileExists(ShareValue.ServerName) = False Then
                Return False
            End If

            ' IndexOf here is case-sensitive, so a path whose file name differs only in letter
            ' case is rejected.
            If ShareValue.ServerName.IndexOf("POS Restaurant.exe.config") < 0 Then
                Return False
            End If

            ' Each call copies one key by name. A key left out of this list keeps its local value,
            ' so new shared settings must be added here.
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("MinimumCredit")
            'ภาษา
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Ticket_language")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Bill_language")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Receipt_language")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Easy_Receipt_language")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Full_Receipt_language")

            'การพิมพ์
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Bill_Print")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Receipt_Print")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Easy_Receipt_Print")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Full_Receipt_Print")

            'จำนวนใบเสร็จ
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Ticket_copy")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Bill_copy")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Receipt_copy")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Easy_Receipt_copy")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Full_Receipt_copy")

            'Vat
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Vat_Type")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Vat_cal")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Vat_Percent")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("SV_Percent")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("SV_Charge")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("SV_cal")

            'Logo
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("PrintLogo")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("PrintLogo_recep")

            'Open Table
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Time_deposits")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("before_reserve_Time")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Pre_Time")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Define_Time")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Pre_Book_Time")

            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Pretime2")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Refresh_tableplan_time")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("OrderPerPage")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("BillPerPage")
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("CasheirPerPage")

            'PrintSever
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("ActivePrintserver")

            'Notep Kit
            AppConfigFileSettings.UpdateAppSettings_CopyfromServer("Insert_DataToKit")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub check_position()

    End Sub

    ''' <summary>
    ''' Non-ASCII characters become '?' before hashing. Hex does not pad, so byte 10 gives "A"
    ''' rather than "0A", and the result is 16 to 32 characters long; compare it only with values
    ''' made the same way.
    ''' </summary>
    Public Function CalculateMD5(ByVal s As String) As String
        ' Use input string to calculate MD5 hash
        Dim md5Hasher As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim ue As New System.Text.ASCIIEncoding
        Dim txt As String = ""
        Dim ByteSourceText As Byte() = ue.GetBytes(s)
        Dim ByteHash As Byte() = md5Hasher.ComputeHash(ByteSourceText)
        For Each i As Byte In ByteHash
            txt &= Hex(i)
        Next
        Return txt
    End Function

    ''' <summary>
    ''' Hashes the UTF-16 little-endian bytes, so the same text hashes differently than under ASCII
    ''' or UTF-8. Each of the 20 hash bytes becomes two lowercase hex digits, giving 40 characters.
    ''' </summary>
    Public Function EncryptSHA1(ByVal password As String) As String

        ' Use Unicode to get bytes to hash

        Dim byteSource As Byte() = (New System.Text.UnicodeEncoding).GetBytes(password)

        Dim byteHash As Object = New System.Security.Cryptography.SHA1CryptoServiceProvider().ComputeHash(byteSource)

        Dim result As String = ""

        For Each b As Byte In byteHash

            result &= b.ToString("x2")

        Next

        Return result

    End Function

    ''' <summary>
    ''' Picks 16 single characters at fixed positions. The highest position read is 39, so input
    ''' shorter than 40 characters throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Function getserialnumber(ByVal SHA_letter As String) As String
        Dim num1, num2, num3, num4, num5, num6, num7, num8, num9, num10 As String
        Dim num11, num12, num13, num14, num15, num16 As String

        num1 = SHA_letter.Substring(1, 1)
        num2 = SHA_letter.Substring(2, 1)
        num9 = SHA_letter.Substring(5, 1)
        num4 = SHA_letter.Substring(6, 1)
        num3 = SHA_letter.Substring(9, 1)
        num8 = SHA_letter.Substring(11, 1)
        num7 = SHA_letter.Substring(12, 1)
        num6 = SHA_letter.Substring(15, 1)
        num5 = SHA_letter.Substring(17, 1)
        num10 = SHA_letter.Substring(19, 1)
        num11 = SHA_letter.Substring(21, 1)
        num12 = SHA_letter.Substring(25, 1)
        num13 = SHA_letter.Substring(30, 1)
        num14 = SHA_letter.Substring(33, 1)
        num15 = SHA_letter.Substring(37, 1)
        num16 = SHA_letter.Substring(39, 1)

        ' Despite the variable numbering, the output takes positions 1, 2, 5, 6, 9, 11, 12, 15,
        ' 17, 19, 21, 25, 30, 33, 37, 39, in ascending order.
        getserialnumber = num1 & num2 & num9 & num4 & num3 & num8 & num7 & num6 & num5 & num10 & num11 & num12 & num13 & num14 & num15 & num16

    End Function

    Public Function Mac_Add() As String
        Dim mac As String = "2359"
        Return mac
    End Function

    ''' <summary>
    ''' Asks WMI for the C: logical disk and returns the VolumeSerialNumber of the first match. If
    ''' no disk matches, the loop never runs and Nothing is returned.
    ''' </summary>
    Public Function chk_HDD() As String
        Dim disk As System.Management.ManagementObject
        Dim hdc As System.Management.ObjectQuery = _
        New System.Management.ObjectQuery
        hdc.QueryString = _
        "SELECT DeviceID, VolumeSerialNumber From Win32_LogicalDisk " _
        & "WHERE DeviceID='C:'"
        Dim sqry As New System.Management.ManagementObjectSearcher(hdc)
        For Each disk In sqry.Get
            Return (disk("VolumeSerialNumber"))
        Next
    End Function

    ''' <summary>
    ''' Returns True only when no ordtrans row has a status outside the two listed ones and, unless
    ''' Show_Delivery is "N", the device count is also zero. Both queries always run.
    ''' </summary>
    Public Function Check_transaction() As Boolean
        Dim Sql_can_Close As String
        Dim Sql_can_Close_Deliv As String
        Dim CountRec As Integer = 0
        Dim CountDelivery As Integer = 0
        Sql_can_Close = "select count(*) from ordtrans where ordstat not in ('จ่าย','ยกเลิก')"
        '''''เช็คว่างๆจะให้ปิดวันได้ถ้าไม่มีรายการในเลือก
        Sql_can_Close_Deliv = "select count(*)  " + _
                              "from Devmast where  dev_id in ( " + _
                              "Select distinct(case when dev_id is null then 'NONE' " + _
                                "end)   FROM Devmast " + _
                                " left join ordtrans on Devmast.dev_id = ordtrans.ordtableno " + _
                                " group by dev_id " + _
                                " having  max(ordstat)= min(ordstat)" + _
                                " and max(ordstat) in ('จ่าย','ยกเลิก'))"

        CountRec = 0
        CountDelivery = 0
        CountRec = ExecScalar(Sql_can_Close)
        CountDelivery = ExecScalar(Sql_can_Close_Deliv)
        If ShareValue.Show_Delivery = "N" Then
            If CountRec = 0 Then
                Return True
            Else
                Return False
            End If
        Else
            If CountRec = 0 Then
                If CountDelivery = 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End If
    End Function

    Public Function close_table(ByVal tableno As String) As Boolean
        Dim sql As String
        ' Single quotes are doubled, so A'1 becomes 'A''1'. Every row with that tableno is set to
        ' Close.
        sql = "Update trn_open_table set tstatus = 'Close' where tableno = '" & Replace(tableno, "'", "''") & "'"
        Return ExecNonquery(sql)
    End Function

End Class
End Namespace
