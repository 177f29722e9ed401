' Stand-in for System.Data.OleDb, which Mono does not implement. It is compiled into WelleDor,
' where these types take precedence over System.Data's own, and holds only what SaveImageToSQL
' calls. It hands on to Npgsql like the ADODB stand-in; "?" marks bind by position.
Imports Npgsql

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        Binary = 128
    End Enum

    Public Class OleDbConnection
        Friend ReadOnly Npg As NpgsqlConnection

        Public Sub New(ByVal connectionString As String)
            Npg = New NpgsqlConnection(ADODB.SqlServerDialect.ToNpgsql(connectionString))
        End Sub

        Public Sub Open()
            Npg.Open()
        End Sub

        Public Sub Close()
            Npg.Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        ''' <summary>
        ''' Name, type and size are all discarded here, unlike OleDb, which keeps them on the
        ''' parameter; only the order of Add calls binds each value.
        ''' </summary>
        Public Function Add(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer) As OleDbParameter
            Dim p As New OleDbParameter
            Items.Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly con As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal con As OleDbConnection)
            Me.sql = sql
            Me.con = con
        End Sub

        Private Function Prepared() As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(ADODB.SqlServerDialect.Positional(ADODB.SqlServerDialect.Translate(sql)), con.Npg)
            For i = 0 To Parameters.Items.Count - 1
                cmd.Parameters.AddWithValue("p" & (i + 1), Parameters.Items(i).Value)
            Next
            Return cmd
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd = Prepared()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd = Prepared()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class

End Namespace
