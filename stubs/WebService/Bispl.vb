' Stand-in for the POS's web service /MyWebService/bisplservice.asmx (the server side of the
' _IxraFen_WebReference.Bispl proxy). Each method runs the SQL it is given on the SQL Server
' stand-in with the database, user and password it is given; a SQL error becomes a SOAP fault.
Imports System.Data.SqlClient

Namespace WebService

    Public Class Bispl

        ' Fills the DataSet it was sent under TblName (further result sets TblName1, TblName2, ...)
        ' and sends it back.
        Public Function RetrData(ByRef ds As DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As Object
            If ds Is Nothing Then ds = New DataSet
            Using Cn As SqlConnection = Connect(DsnName, UserName, Passw), Da As New SqlDataAdapter(Qry, Cn)
                Da.SelectCommand.CommandTimeout = 600
                Da.Fill(ds, TblName)
            End Using
            Return True
        End Function

        Public Function FireQuery(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As Boolean
            Using Cn As SqlConnection = Connect(DsnName, UserName, Passw), Cmd As New SqlCommand(Qry, Cn)
                Cmd.CommandTimeout = 600
                Cmd.ExecuteNonQuery()
            End Using
            Return True
        End Function

        ' The first column of the first row, as text ("" when there is none).
        Public Function GetData(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As String
            Using Cn As SqlConnection = Connect(DsnName, UserName, Passw), Cmd As New SqlCommand(Qry, Cn)
                Cmd.CommandTimeout = 600
                Return Convert.ToString(Cmd.ExecuteScalar())
            End Using
        End Function

        ' Applies the rows of ds.Tables(TblName) to the table Qry selects from; a failure comes back
        ' in ErrMsg.
        Public Function SaveData(ByVal ds As DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByRef ErrMsg As String) As Object
            ErrMsg = ""
            Try
                Using Cn As SqlConnection = Connect(DsnName, UserName, Passw), Da As New SqlDataAdapter(Qry, Cn), Cb As New SqlCommandBuilder(Da)
                    Da.Update(ds, TblName)
                End Using
                Return True
            Catch ex As Exception
                ErrMsg = ex.Message
                Return False
            End Try
        End Function

        ' Sign-in of a member card: "OK" when the card's ID is a member's IDNo.
        Public Function Login(ByVal CardId As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal LocalDataFile As String) As String
            Using Cn As SqlConnection = Connect(DsnName, UserName, Passw), Cmd As New SqlCommand("Select Count(*) From M_MemberMaster Where IDNo=@CardId", Cn)
                Cmd.Parameters.AddWithValue("@CardId", If(CardId, ""))
                If CInt(Cmd.ExecuteScalar()) > 0 Then Return "OK"
            End Using
            Return "Invalid Card."
        End Function

        ' The SQL Server stand-in answers to every database name the lookup hands out. No pooling: a
        ' pooled session would outlive a reload of the database (.ci/test) and fail its next query.
        Private Function Connect(ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As SqlConnection
            Dim Cs As New SqlConnectionStringBuilder With {.DataSource = Setting("SqlServer"), .InitialCatalog = DsnName, .UserID = UserName, .Password = Passw, .Pooling = False}
            Dim Cn As New SqlConnection(Cs.ConnectionString)
            Cn.Open()
            Return Cn
        End Function

    End Class

End Namespace
