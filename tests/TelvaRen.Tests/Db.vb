Imports System.Data.SqlClient

' Reads and sets rows through the SQL Server stand-in, as the program's own cnn does.
Public Module Db
    Private Const ConnStr As String = "user id=YOUR_DB_USER;data source=127.0.0.1;initial catalog=VelraTecNewInventory;password=YOUR_DB_PASSWORD"

    Public Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Using c As New SqlConnection(ConnStr), cmd As New SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Binds values exactly as Scalar does, and drops the affected-row count.
    ''' </summary>
    Public Sub Exec(ByVal sql As String, ParamArray values() As Object)
        Using c As New SqlConnection(ConnStr), cmd As New SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Module
