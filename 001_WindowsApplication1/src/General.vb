' Reads and writes appSettings entries in XML config files and offers form helpers for POS
' screens: date-string conversion, combo box binding and lookup, key filtering and grid duplicate
' checks. UpdateAppSettings both saves the new value and passes it to ShareValue.SetParameter.
' GetGlobal copies a fixed set of settings into public string fields when it is constructed.
Imports System.Xml
Public Class AppConfigFileSettings
    ''' <summary>
    ''' Loads a fixed config path and treats each appSettings child's first attribute as the key and
    ''' its second as the value, so attribute order in the file matters. Returns "" when no key
    ''' matches.
    ''' </summary>
    Public Shared Function Read_AppSettings(ByVal KeyName As String) As String
        Dim oXML As XmlDocument = New XmlDocument
        Dim oRetValue As String = ""
        oXML.XmlResolver = Nothing
        oXML.Load("D:\PPOS\Config\POS Restaurant.exe.config")
        For Each oXE As XmlNode In oXML.DocumentElement
            If oXE.Name = "appSettings" Then
                For Each [oN] As XmlNode In oXE.ChildNodes
                    ' The XmlElement test skips comment and text nodes. Exit For leaves only this
                    ' inner loop, so a later appSettings section with the same key would overwrite
                    ' the result.
                    If TypeOf [oN] Is XmlElement AndAlso [oN].Attributes(0).Value = KeyName Then
                        oRetValue = [oN].Attributes(1).Value
                        Exit For
                    End If
                Next
            End If
        Next
        Return oRetValue
    End Function
    ''' <summary>
    ''' Loads the running application's own config file. Every entry whose first attribute equals
    ''' KeyName gets the new value. If nothing matches, no entry is added, but the file is still
    ''' saved.
    ''' </summary>
    Public Shared Sub UpdateAppSettings(ByVal KeyName As String, ByVal KeyValue As String)
        Dim oXML As XmlDocument = New XmlDocument
        oXML.XmlResolver = Nothing
        oXML.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        For Each oXE As XmlNode In oXML.DocumentElement
            If oXE.Name = "appSettings" Then
                For Each [oN] As XmlNode In oXE.ChildNodes
                    If TypeOf [oN] Is XmlElement AndAlso [oN].Attributes(0).Value = KeyName Then
                        [oN].Attributes(1).Value = KeyValue
                        ' Keeps ShareValue in step with the value just written to the file.
                        Call WindowsApplication1.ShareValue.SetParameter(KeyName, [oN].Attributes(1).Value)
                    End If
                Next
            End If
        Next
        oXML.Save(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
    End Sub
End Class
Public Class General
    Dim ObjAcc As New WindowsApplication1.Manage.ManageCon

    ''' <summary>
    ''' IIf evaluates both branches, then returns the value converted to String. Nothing and DBNull
    ''' both yield DefaultValue.
    ''' </summary>
    Public Function CheckNull(ByVal value As Object, Optional ByVal DefaultValue As String = "") As String
        If value Is Nothing Then
            Return DefaultValue
        Else
            Return IIf(IsDBNull(value), DefaultValue, value)
        End If

    End Function
    ''' <summary>
    ''' Years above 2500 are taken as Buddhist-era years: 2555 becomes 2012. A year of exactly 2500
    ''' is returned unchanged.
    ''' </summary>
    Public Function YearToEng(ByVal Value As Integer) As Integer
        If Value > 2500 Then
            Return Value - 543
        Else
            Return Value
        End If

    End Function
    ''' <summary>
    ''' Expects "dd/MM/yyyy" with an optional " hh:mm[:ss] AM/PM" part. Formats: 0 gives "yyyy-MM-dd
    ''' [time]", 1 gives "dd/MM/yyyy [time]", 2 gives "yyyyMMdd" with no time. Example: "13/05/2555
    ''' 01:30:00 PM" with format 0 gives "2012-05-13 13:30:00".
    ''' </summary>
    Public Function ChgDate(ByVal Values As String, Optional ByVal formatx As Integer = 0) As String
        Dim ix() As String
        Dim ArDate As Array
        Dim D, M, Y, TimeStr As String
        If Values <> "" Then
            TimeStr = ""
            If Values.IndexOf(" ") <> -1 Then
                TimeStr = Values.Substring(Values.IndexOf(" ") + 1)
                'chk time PM
                If TimeStr.IndexOf("PM") <> -1 Then
                    ArDate = TimeStr.Split(":")
                    If CInt(ArDate(0)) = 12 Then
                        D = "12"
                    Else
                        D = CInt(ArDate(0) + 12)
                    End If
                    If ArDate.Length = 3 Then
                        M = ArDate(1)
                        Y = ArDate(2).ToString.Replace(" PM", "")
                    Else
                        ' For a two-part time such as "01:30 PM", seconds default to "00".
                        Y = "00"
                        M = ArDate(1).ToString.Replace(" PM", "")
                    End If
                    TimeStr = D & ":" & M & ":" & Y
                End If
                If TimeStr.IndexOf("AM") <> -1 Then
                    ArDate = TimeStr.Split(":")
                    If CInt(ArDate(0)) = 12 Then
                        ' 12 AM becomes hour "00". Other AM hours are kept as written.
                        D = "00"
                    Else
                        D = ArDate(0)
                    End If
                    If ArDate.Length = 3 Then
                        M = ArDate(1)
                        Y = ArDate(2).ToString.Replace(" AM", "")
                    Else
                        Y = "00"
                        M = ArDate(1).ToString.Replace(" AM", "")
                    End If
                    TimeStr = D & ":" & M & ":" & Y
                End If
                ' Drops the time part so that only the date is left to split on "/".
                Values = Values.Substring(0, Values.IndexOf(" "))
            End If

            If Values.IndexOf("/") = -1 Then
                MsgBox("วันที่ไม่ถูกต้อง : " & Values)
                Return ""
            End If
            '13/05/2012
            ix = Values.Split("/")
            If formatx = 0 Then
                If TimeStr <> "" Then
                    Return YearToEng(ix(2)) & "-" & Format(CInt(ix(1)), "00") & "-" & Format(CInt(ix(0)), "00") & " " & TimeStr
                Else
                    Return YearToEng(ix(2)) & "-" & Format(CInt(ix(1)), "00") & "-" & Format(CInt(ix(0)), "00")
                End If
            ElseIf formatx = 1 Then
                If TimeStr = "" Then
                    Return Format(CInt(ix(0)), "00") & "/" & Format(CInt(ix(1)), "00") & "/" & ix(2)
                Else
                    Return Format(CInt(ix(0)), "00") & "/" & Format(CInt(ix(1)), "00") & "/" & ix(2) & " " & TimeStr
                End If
            ElseIf formatx = 2 Then
                If TimeStr <> "" Then
                    Return YearToEng(ix(2)) & "" & Format(CInt(ix(1)), "00") & "" & Format(CInt(ix(0)), "00")
                Else
                    Return YearToEng(ix(2)) & "" & Format(CInt(ix(1)), "00") & "" & Format(CInt(ix(0)), "00")
                End If
            Else
                Return ""
            End If
        Else
            ' Empty input returns a zero placeholder in the requested format instead of a date.
            If formatx = 0 Then
                Return "0000-00-00 00:00:00"
            ElseIf formatx = 1 Then
                Return "00/00/0000 00:00:00"
            ElseIf formatx = 2 Then
                Return "00000000 00:00:00"
            Else
                Return ""
            End If
        End If
    End Function


    ''' <summary>
    ''' Binds the combo box to the query result. The result must have columns named "Label" and
    ''' "ID". If GetDataTable returns Nothing, the combo box is left as it was.
    ''' </summary>
    Public Sub GenData(ByRef obj As ComboBox, ByVal qry As String, ByVal StartSel As Integer)

        Dim DataSource As DataTable
        DataSource = ObjAcc.GetDataTable(qry, "1")
        If Not DataSource Is Nothing Then
            obj.DataSource = DataSource
            obj.DisplayMember = "Label"
            obj.ValueMember = "ID"
        End If
    End Sub

    ''' <summary>
    ''' Items must be DataRowView, as they are after GenData binds a DataTable. The method returns
    ''' the index of the first row whose first column contains value as a substring. It returns 0
    ''' when nothing matches, which cannot be told apart from a match on the first item.
    ''' </summary>
    Public Function FindIndexCombobox(ByVal value As String, ByVal obj As ComboBox) As Integer
        Dim I As Integer
        I = 0
        If obj.Items.Count > 0 Then
            For ii As Integer = 0 To obj.Items.Count - 1
                Dim aRow As DataRowView = obj.Items(I)
                Dim dr As DataRow = aRow.Row
                If dr(0).ToString.IndexOf(value) >= 0 Then
                    Return I
                End If
                I = I + 1
            Next
        End If
        Return 0
    End Function


    Public Function chkNumericKeyPress(ByRef e As KeyPressEventArgs) As Boolean
        ' Digits, backspace and "." are allowed. Any other character is cancelled by replacing it
        ' with a null char. Both branches return False.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = vbBack Or e.KeyChar = ".") Then
            Return False
        Else
            e.KeyChar = vbNullChar
            Return False
        End If
    End Function
    ''' <summary>
    ''' Compares Value with the named column's cell in each grid row and returns True at the first
    ''' equal cell.
    ''' </summary>
    Public Function CheckDupRecord(ByVal Value As String, ByVal grid As DataGridView, ByVal ColName As String) As Boolean
        Dim X1 As Integer
        For X1 = 0 To grid.Rows.Count - 1
            If Value = grid.Rows(X1).Cells(ColName).Value Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Builds a string of the given number of spaces. Zero or a negative count gives "".
    ''' </summary>
    Public Function GetSpace(ByVal space As Integer) As String
        Dim A As Integer
        GetSpace = ""
        For A = 1 To space
            GetSpace = GetSpace & " "
        Next
        Return GetSpace
    End Function
End Class
Public Class GetGlobal
    Public Sqlconn As String
    Public Database_BackupPath, POS_Version As String
    Public time_interval_printer, time_interval_printer_Impact, loop_count As String
    Public LogfilePath As String
    Public Enable_2_language As String
    Public Waiting_time As String
    Public Show_empid As String
    Public Demo As String
    ''' <summary>
    ''' Each field is read once at construction, so a later UpdateAppSettings does not change an
    ''' existing instance. Sqlconn is filled from the "PrintServer" key.
    ''' </summary>
    Public Sub New()

        Sqlconn = System.Configuration.ConfigurationSettings.AppSettings("PrintServer")
        Database_BackupPath = System.Configuration.ConfigurationSettings.AppSettings("Database_BackupPath")
        POS_Version = System.Configuration.ConfigurationSettings.AppSettings("POS_Version")
        time_interval_printer = System.Configuration.ConfigurationSettings.AppSettings("time_interval_printer")
        time_interval_printer_Impact = System.Configuration.ConfigurationSettings.AppSettings("time_interval_printer_Impact")
        loop_count = System.Configuration.ConfigurationSettings.AppSettings("loop_count")
        LogfilePath = System.Configuration.ConfigurationSettings.AppSettings("LogfilePath")
        Enable_2_language = System.Configuration.ConfigurationSettings.AppSettings("Enable_2_language")
        Waiting_time = System.Configuration.ConfigurationSettings.AppSettings("Waiting_time")
        Show_empid = System.Configuration.ConfigurationSettings.AppSettings("Show_empid")
        Demo = System.Configuration.ConfigurationSettings.AppSettings("Demo")
    End Sub
End Class
