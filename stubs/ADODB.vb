' Stand-in for the ADODB COM interop (ADO 2.x). It holds only the members WelleDor calls and
' hands the work on to Npgsql against the PostgreSQL stand-in for the SQL Server database.
' A Recordset reads the whole result into memory, like ADO's client-side cursor, so RecordCount
' is exact and AbsolutePosition is the 1-based row number.
Imports Npgsql

Namespace ADODB

    Public Class Connection
        Private npg As NpgsqlConnection
        Private transaction As NpgsqlTransaction

        Public Property ConnectionString As String

        Public ReadOnly Property State As Integer
            Get
                Return If(npg IsNot Nothing AndAlso npg.State = ConnectionState.Open, 1, 0)
            End Get
        End Property

        ''' <summary>Opens the ADO connection string (Data Source, Initial Catalog, User ID, Password).</summary>
        Public Sub Open(Optional ByVal connectionString As String = Nothing)
            If connectionString IsNot Nothing Then Me.ConnectionString = connectionString
            npg = New NpgsqlConnection(SqlServerDialect.ToNpgsql(Me.ConnectionString))
            npg.Open()
        End Sub

        Public Sub Close()
            If npg IsNot Nothing Then npg.Close()
        End Sub

        ''' <summary>Npgsql runs every later command on this connection inside the transaction.</summary>
        Public Sub BeginTrans()
            transaction = npg.BeginTransaction()
        End Sub

        Public Sub CommitTrans()
            transaction.Commit()
        End Sub

        Public Sub RollbackTrans()
            transaction.Rollback()
        End Sub

        ''' <summary>Runs a statement (or a batch of them) and returns no rows.</summary>
        Public Sub Execute(ByVal commandText As String)
            ' Unlike ADO's Connection.Execute, which returns a Recordset and can report the
            ' records affected, this returns nothing.
            Using cmd As New NpgsqlCommand(SqlServerDialect.Translate(commandText), npg)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Friend Function Query(ByVal sql As String, Optional ByVal values() As Object = Nothing) As DataTable
            Dim table As New DataTable
            Using cmd As New NpgsqlCommand(SqlServerDialect.Translate(sql), npg)
                If values IsNot Nothing Then
                    cmd.CommandText = SqlServerDialect.Positional(cmd.CommandText)
                    For i = 0 To values.Length - 1
                        cmd.Parameters.AddWithValue("p" & (i + 1), If(values(i), DBNull.Value))
                    Next
                End If
                Using reader = cmd.ExecuteReader()
                    table.Load(reader)
                End Using
            End Using
            Return table
        End Function
    End Class

    ''' <summary>A command whose "?" placeholders take the values handed to Execute, in order.</summary>
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String

        ''' <summary>
        ''' RecordsAffected is never set and options is ignored here, whereas ADO fills
        ''' RecordsAffected with the number of rows the command changed.
        ''' </summary>
        Public Function Execute(Optional ByRef recordsAffected As Object = Nothing, Optional ByRef parameters As Object = Nothing, Optional ByVal options As Integer = -1) As Recordset
            Dim rs As New Recordset
            rs.Load(ActiveConnection.Query(CommandText, If(CType(parameters, Object()), New Object() {})))
            Return rs
        End Function
    End Class

    Public Class Recordset
        Private rows As DataTable
        Private position As Integer

        ''' <summary>The rows read, for the report stand-in's SetDataSource.</summary>
        Public ReadOnly Property Table As DataTable
            Get
                Return rows
            End Get
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(rows Is Nothing, 0, 1)
            End Get
        End Property

        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection)
            Load(activeConnection.Query(source))
        End Sub

        Friend Sub Load(ByVal table As DataTable)
            rows = table
            position = 0
        End Sub

        Public Sub Close()
            rows = Nothing
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                Return rows.Rows.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return position >= rows.Rows.Count
            End Get
        End Property

        Public ReadOnly Property AbsolutePosition As Integer
            Get
                ' At EOF this gives the row count plus one; ADO returns adPosEOF (-3) there
                ' instead.
                Return position + 1
            End Get
        End Property

        Public Sub MoveNext()
            ' No check here: ADO raises an error when MoveNext is called with EOF already True.
            position += 1
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As Object) As Field
            Get
                Return Fields(name)
            End Get
        End Property

        Friend Function ValueOf(ByVal name As String) As Object
            Dim column = rows.Columns(name)
            If column Is Nothing Then Throw New ArgumentException("Item cannot be found in the collection: " & name)
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return rows.Rows(position)(column)
        End Function
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Private ReadOnly owner As Recordset

        Friend Sub New(ByVal owner As Recordset)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Object) As Field
            Get
                ' Every index is turned into a name, so an ordinal such as Fields(0) looks for a
                ' column named "0", unlike ADO, which treats a number as a position.
                Return New Field(owner, CStr(index))
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly owner As Recordset
        Private ReadOnly name As String

        Friend Sub New(ByVal owner As Recordset, ByVal name As String)
            Me.owner = owner
            Me.name = name
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return owner.ValueOf(name)
            End Get
        End Property
    End Class

End Namespace
