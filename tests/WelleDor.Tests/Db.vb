Imports Npgsql

''' <summary>Reads and writes the test's own rows in the PostgreSQL database the program uses.</summary>
Public Module Db
    Private Function Connect() As NpgsqlConnection
        Dim name = Environment.GetEnvironmentVariable("WELLEDOR_DB")
        Dim c As New NpgsqlConnection("Host=localhost;Username=welledor;Password=welledor;Database=" & If(String.IsNullOrEmpty(name), "welledor", name))
        c.Open()
        Return c
    End Function

    Private Function Command(ByVal c As NpgsqlConnection, ByVal sql As String, ByVal args() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(sql, c)
        For i = 0 To args.Length - 1
            cmd.Parameters.AddWithValue("p" & (i + 1), args(i))
        Next
        Return cmd
    End Function

    ''' <summary>Runs sql, whose @p1, @p2 ... take the values in order.</summary>
    Public Sub Exec(ByVal sql As String, ByVal ParamArray args() As Object)
        Using c = Connect(), cmd = Command(c, sql, args)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(ByVal sql As String, ByVal ParamArray args() As Object) As Object
        Using c = Connect(), cmd = Command(c, sql, args)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The rows of a query, each a dictionary of column (lower case) to value.</summary>
    Public Function Rows(ByVal sql As String, ByVal ParamArray args() As Object) As List(Of Dictionary(Of String, Object))
        Dim result As New List(Of Dictionary(Of String, Object))
        Using c = Connect(), cmd = Command(c, sql, args), r = cmd.ExecuteReader()
            While r.Read()
                Dim row As New Dictionary(Of String, Object)
                For i = 0 To r.FieldCount - 1
                    row(r.GetName(i)) = r.GetValue(i)
                Next
                result.Add(row)
            End While
        End Using
        Return result
    End Function
End Module
