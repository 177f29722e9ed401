''' <summary>
''' The one database connection, opened by FrmLogin, and the helper that reads a query into a
''' recordset.
''' </summary>
Module MDConnection
    Public Conn As ADODB.Connection

    Public Sub OpenConnection()
        Conn = New ADODB.Connection
        Conn.Open("Provider=SQLOLEDB;Data Source=" & AllUser.MDServerName & ";Initial Catalog=" & AllUser.MDDatabaName & _
                  ";User ID=" & AllUser.MDServerUser & ";Password=" & AllUser.MDServerPassword)
    End Sub

    ''' <summary>
    ''' Runs sql into rs. An open rs is closed and reopened as the same object, since callers
    ''' keep aliases of it; Nothing is replaced by a new recordset.
    ''' </summary>
    Public Sub LoadRs(ByVal sql As String, ByRef rs As ADODB.Recordset)
        If rs Is Nothing Then rs = New ADODB.Recordset
        If rs.State = 1 Then rs.Close()
        rs.Open(sql, Conn)
    End Sub
End Module
