' The tests' own access to the database the program uses (through the SQL Server stand-in), for
' their setup rows and their checks of what the program wrote.
Imports System.Data.SqlClient

Public Module Db
    Public Const ConnectionString As String = "data source=127.0.0.1;initial catalog=VelraTec;user id=velra;password=Velra@2025"

    Private Function Command(cnn As SqlConnection, sql As String, args() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, cnn)
        For i = 0 To args.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
        Next
        Return cmd
    End Function

    ''' <summary>Runs sql with @p0, @p1... bound to args; returns the rows it affected.</summary>
    Public Function Exec(sql As String, ParamArray args() As Object) As Integer
        Using cnn As New SqlConnection(ConnectionString)
            cnn.Open()
            Return Command(cnn, sql, args).ExecuteNonQuery()
        End Using
    End Function

    Public Function Table(sql As String, ParamArray args() As Object) As DataTable
        Using cnn As New SqlConnection(ConnectionString)
            Dim dt As New DataTable
            Call New SqlDataAdapter(Command(cnn, sql, args)).Fill(dt)
            Return dt
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray args() As Object) As Object
        Using cnn As New SqlConnection(ConnectionString)
            cnn.Open()
            Return Command(cnn, sql, args).ExecuteScalar()
        End Using
    End Function
End Module
