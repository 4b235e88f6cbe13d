' The tests' own access to the database the program uses (through the SQL Server stand-in), for
' their setup rows and their checks of what the program wrote.
Imports System.Data.SqlClient

Public Module Db
    ''' <summary>The SQL Server stand-in as its settings (out/SqlServer.exe.config) place it.</summary>
    Public ReadOnly ConnectionString As String = "data source=127.0.0.1," & Setting("TdsPort") & ";initial catalog=VelraTec;user id=" & Setting("Login") & ";password=" & Setting("Password")

    Private Function Setting(key As String) As String
        Dim cfg As New Xml.XmlDocument
        cfg.Load(IO.Path.Combine(ProgramDomain.OutDir, "SqlServer.exe.config"))
        Return cfg.SelectSingleNode("//add[@key='" & key & "']/@value").Value
    End Function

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
