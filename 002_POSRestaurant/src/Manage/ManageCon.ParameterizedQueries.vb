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
            Dim cmd As SqlCommand = ParamCommand(str, values)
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

    ''' <summary>
    ''' Same as ExecScalar(str), with the values sent as parameters @p0, @p1, ... as in
    ''' ExecNonquery above. No row or a NULL gives "0"; a failure shows a box and gives "0".
    ''' </summary>
    Public Function ExecScalar(ByVal str As String, ByVal ParamArray values() As Object) As String
        Try
            Dim cmd As SqlCommand = ParamCommand(str, values)
            Dim scalar As Object = cmd.ExecuteScalar()
            cmd.Dispose()
            Call CloseSQL()
            Return If(scalar Is Nothing OrElse IsDBNull(scalar), "0", CStr(scalar))
        Catch ex As System.Exception
            MsgBox(ex.Message)
            Call CloseSQL()
            Return "0"
        End Try
    End Function

    ''' <summary>Opens the main database and gives the command str with values as @p0, @p1, ...</summary>
    Private Function ParamCommand(ByVal str As String, ByVal values() As Object) As SqlCommand
        Call OpenSQL()
        Dim cmd As New SqlCommand(str, Conn)
        For n As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & n, If(values(n), ""))
        Next
        Return cmd
    End Function
End Class
End Namespace
