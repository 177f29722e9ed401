''' <summary>Adds a customer (AP_Customers) for FrmVaccin_item's hidden AddNew button.</summary>
Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCust_id As New TextBox With {.Location = New Point(120, 12), .Width = 200}
    Friend WithEvents txtCust_nmL As New TextBox With {.Location = New Point(120, 42), .Width = 200}
    Friend WithEvents BtnSave As New Button With {.Text = "Save", .Location = New Point(120, 74)}
    Friend WithEvents Button6 As New Button With {.Text = "Close", .Location = New Point(220, 74)}

    Public Sub New()
        Me.Text = "Customers"
        Me.ClientSize = New Size(340, 112)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(New Label With {.Text = "Cust_id", .Location = New Point(12, 15)})
        Me.Controls.Add(New Label With {.Text = "Cust_nmL", .Location = New Point(12, 45)})
        Me.Controls.AddRange(New Control() {txtCust_id, txtCust_nmL, BtnSave, Button6})
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' An id of only spaces saves nothing and leaves the form open, with no message shown.
        If Trim(txtCust_id.Text) = "" Then Exit Sub
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        ' The two ? marks are filled in order from the array passed to Execute, so the typed text
        ' goes in as parameters and is not spliced into the SQL.
        cmd.CommandText = "INSERT INTO AP_Customers (Cust_id, Cust_nmL) VALUES (?, ?)"
        ' Both values are trimmed, and an empty name is still inserted. If Execute throws, the
        ' handler stops before the message and the close.
        cmd.Execute(Nothing, New Object() {Trim(txtCust_id.Text), Trim(txtCust_nmL.Text)})
        MsgBox("Save complete!")
        ' The form closes only after a successful insert, so the AddNew button in FrmVaccin_item
        ' gets back a finished row.
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
End Class
