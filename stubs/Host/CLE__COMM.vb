' Stand-in for the host ERP's database service: opens connections to the PostgreSQL database that
' replaces the ERP's SQL Server. The connection string is the setting SYTAVAN_DB (see README).
Imports Npgsql

Public Class CLE__COMM
  Public ReadOnly ConnectionString As String

  Public Sub New(ByVal strConnectionString As String)
    ConnectionString = strConnectionString
  End Sub

  ''' <summary>An open connection; the caller disposes it.</summary>
  Public Function OpenConnection() As NpgsqlConnection
    Dim conn As New NpgsqlConnection(ConnectionString)
    conn.Open()
    Return conn
  End Function

  ''' <summary>Runs a query with positional parameters @p0, @p1, ... and returns its rows.</summary>
  Public Function GetTable(ByVal strSQL As String, ByVal ParamArray aParams() As Object) As DataTable
    Using conn As NpgsqlConnection = OpenConnection()
      Using cmd As NpgsqlCommand = NewCommand(conn, strSQL, aParams)
        Dim dt As New DataTable
        Using da As New NpgsqlDataAdapter(cmd)
          da.Fill(dt)
        End Using
        Return dt
      End Using
    End Using
  End Function

  ''' <summary>Runs a statement with positional parameters @p0, @p1, ...; returns the rows affected.</summary>
  Public Function Execute(ByVal strSQL As String, ByVal ParamArray aParams() As Object) As Integer
    Using conn As NpgsqlConnection = OpenConnection()
      Using cmd As NpgsqlCommand = NewCommand(conn, strSQL, aParams)
        Return cmd.ExecuteNonQuery()
      End Using
    End Using
  End Function

  Public Shared Function NewCommand(ByVal conn As NpgsqlConnection, ByVal strSQL As String, ByVal aParams() As Object) As NpgsqlCommand
    Dim cmd As New NpgsqlCommand(strSQL, conn)
    For i As Integer = 0 To aParams.Length - 1
      cmd.Parameters.AddWithValue("p" & i, If(aParams(i), DBNull.Value))
    Next
    Return cmd
  End Function
End Class
