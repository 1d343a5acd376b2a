' Stand-in for the receipt-printer library Project1 (Class1 / Class1Class, a Windows COM DLL):
' jobcnt gives the printer's documents that were started but not yet ended with EndDoc.
Namespace Project1
    Public Class Class1
        Public Function jobcnt(ByVal printerName As String) As Integer
            Return Global.PrinterClassDll.Spool.Count(printerName)
        End Function
    End Class

    Public Class Class1Class
        Inherits Class1
    End Class
End Namespace

' The printer class also stands under this name (Imports Project1.PrinterClassDll).
Namespace Project1.PrinterClassDll
    Public Class Win32PrintClass
        Inherits Global.PrinterClassDll.Win32PrintClass
    End Class
End Namespace
