Module Functions
    ''' <summary>Appends fieldName of every row of sql to the combo; the caller clears it first.</summary>
    Public Sub load_Cmb(ByVal sql As String, ByVal fieldName As String, ByVal cmb As ComboBox)
        Dim rs As New ADODB.Recordset
        LoadRs(sql, rs)
        Do Until rs.EOF
            cmb.Items.Add(rs.Fields(fieldName).Value.ToString)
            rs.MoveNext()
        Loop
    End Sub
End Module
