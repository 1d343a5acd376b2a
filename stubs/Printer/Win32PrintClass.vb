' Stand-in for the receipt-printer library PrinterClassDll (Win32PrintClass, a Windows COM DLL).
' Each document (everything printed up to EndDoc) is appended as UTF-8 text to <printer>.txt in
' the folder named by the environment variable POS_PRINTER_OUT (default: pos-printers in the temp
' folder, /tmp/pos-printers on Linux). Text sent in the control fonts is shown as markers:
' "P" paper cut [CUT], "A" (with "a") drawer kick [DRAWER], "x" "G" "w" stored logo [LOGO].
Imports System.IO
Imports System.Text

Namespace PrinterClassDll
    Public Class Win32PrintClass
        Private printerName As String = ""
        Private fontName As String = ""
        Private doc As StringBuilder
        Private docPrinter As String

        Public Sub SetPrinterName(ByVal name As String)
            printerName = name
        End Sub

        Public Sub SetDeviceFont(ByVal size As Double, ByVal font As String, ByVal bold As Boolean, Optional ByVal fourth As Boolean = False)
            fontName = font
        End Sub

        Public Sub PrintText(ByVal text As String)
            If String.Equals(fontName, "FontControl", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(fontName, "control", StringComparison.OrdinalIgnoreCase) Then
                Select Case text
                    Case "P" : text = "[CUT]"
                    Case "A" : text = "[DRAWER]"
                    Case "w" : text = "[LOGO]"
                    Case Else : Return
                End Select
            End If
            AddLine(text)
        End Sub

        Public Sub OpenCashdrawer(ByVal port As Integer)
            AddLine("[DRAWER]")
        End Sub

        ' Harmless when no document is open.
        Public Sub EndDoc()
            If doc Is Nothing Then Return
            Dim text As String = doc.ToString()
            doc = Nothing
            Spool.Finish(docPrinter, text)
        End Sub

        Private Sub AddLine(ByVal text As String)
            If doc Is Nothing Then
                doc = New StringBuilder
                docPrinter = printerName
                Spool.Start(docPrinter)
            End If
            doc.Append(text).Append(Environment.NewLine)
        End Sub
    End Class

    ' Unfinished documents per printer (this process only) and the output files.
    Friend NotInheritable Class Spool
        Private Shared ReadOnly open As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        Public Shared Function Count(ByVal name As String) As Integer
            SyncLock open
                Dim n As Integer = 0
                open.TryGetValue(name, n)
                Return n
            End SyncLock
        End Function

        Public Shared Sub Start(ByVal name As String)
            SyncLock open
                open(name) = Count(name) + 1
            End SyncLock
        End Sub

        Public Shared Sub Finish(ByVal name As String, ByVal text As String)
            SyncLock open
                Try
                    Dim folder As String = Environment.GetEnvironmentVariable("POS_PRINTER_OUT")
                    If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "pos-printers")
                    Directory.CreateDirectory(folder)
                    Dim fileName As String = name
                    For Each c As Char In Path.GetInvalidFileNameChars().Concat("\/:")
                        fileName = fileName.Replace(c, "_"c)
                    Next
                    File.AppendAllText(Path.Combine(folder, fileName & ".txt"), text & "----- end of document -----" & Environment.NewLine, New UTF8Encoding(False))
                Finally
                    open(name) -= 1
                End Try
            End SyncLock
        End Sub
    End Class
End Namespace
