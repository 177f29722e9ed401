''' <summary>
''' The list of check places (AP_Location_ForCheck) that feeds the place combos. A name typed in
''' the box is added as a new place, or renames the place picked in the list.
''' </summary>
Public Class Frm_Location_ForCheck
    Inherits System.Windows.Forms.Form

    Friend WithEvents LstPlace As New ListBox With {.Dock = DockStyle.Fill}
    Friend WithEvents txtLocat_nm As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents BtnAdd As New Button With {.Text = "ເພີ່ມ (Add)", .Dock = DockStyle.Bottom}
    Friend WithEvents BtnRename As New Button With {.Text = "ປ່ຽນຊື່ (Rename)", .Dock = DockStyle.Bottom}
    ''' <summary>
    ''' ids holds the Locat_ID for each list row at the same index, so the selected list index maps
    ''' straight to a database key. loaddata clears and refills both together, which keeps them
    ''' aligned.
    ''' </summary>
    Private ids As New List(Of Integer)

    Public Sub New()
        Me.Text = "ສະຖານທີ່ກວດ (Check places)"
        Me.ClientSize = New Size(400, 360)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(LstPlace)
        Me.Controls.Add(txtLocat_nm)
        Me.Controls.Add(BtnRename)
        Me.Controls.Add(BtnAdd)
    End Sub

    Private Sub Frm_Location_ForCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        loaddata()
    End Sub

    Private Sub loaddata()
        LstPlace.Items.Clear()
        ids.Clear()
        Dim rs As New ADODB.Recordset
        LoadRs("SELECT Locat_ID, Locat_nm FROM AP_Location_ForCheck ORDER BY Locat_ID", rs)
        Do Until rs.EOF
            ids.Add(CInt(rs.Fields("Locat_ID").Value))
            ' Each entry shows the ID, two spaces, then the name, in Locat_ID order.
            LstPlace.Items.Add(rs.Fields("Locat_ID").Value.ToString & "  " & rs.Fields("Locat_nm").Value.ToString)
            rs.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Each ? in sql is filled, in order, from values, so typed names need no quote doubling.
    ''' </summary>
    Private Function Run(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = sql
        Return cmd.Execute(Nothing, values)
    End Function

    Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If Trim(txtLocat_nm.Text) = "" Then Exit Sub
        ' The new ID is one more than the current largest, or 1 on an empty table. For example,
        ' IDs 1, 2 and 5 give 6.
        Run("INSERT INTO AP_Location_ForCheck (Locat_ID, Locat_nm) SELECT COALESCE(MAX(Locat_ID), 0) + 1, ? FROM AP_Location_ForCheck", Trim(txtLocat_nm.Text))
        txtLocat_nm.Text = ""
        loaddata()
    End Sub

    Private Sub BtnRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRename.Click
        If LstPlace.SelectedIndex < 0 OrElse Trim(txtLocat_nm.Text) = "" Then Exit Sub
        ' The selected index picks the key from ids, which was filled from the same rows as the
        ' list.
        Run("UPDATE AP_Location_ForCheck SET Locat_nm = ? WHERE Locat_ID = ?", Trim(txtLocat_nm.Text), ids(LstPlace.SelectedIndex))
        txtLocat_nm.Text = ""
        ' Reloading rebuilds the list and ids so the index mapping matches the table again.
        loaddata()
    End Sub
End Class
