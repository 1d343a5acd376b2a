Imports System.Data.SqlClient

Namespace Manage
Partial Public Class ManageCon

    ''' <summary>
    ''' Same as ExecNonquery(str) on the main database, but the values are sent as parameters
    ''' @p0, @p1, ... in the order given (Nothing is sent as ""). Failures show a box and return
    ''' False.
    ''' </summary>
    Public Function ExecNonquery(ByVal str As String, ByVal ParamArray values() As Object) As Boolean
        Try
            Call OpenSQL()
            Dim cmd As New SqlCommand(str, Conn)
            For n As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & n, If(values(n), ""))
            Next
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            Call CloseSQL()
            Return True
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return False
        End Try
    End Function
End Class
End Namespace
