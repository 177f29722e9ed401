''' <summary>
''' A modal list of books that hands the picked one back through AllUser, as FrmVaccin_item does:
''' MDCusID and CustID get the book's Bill_no, CustNm the name. Closing without a pick leaves
''' both "". The typing box narrows the list.
''' </summary>
Public Class FrmPicker
    Inherits System.Windows.Forms.Form

    Friend WithEvents Fg As New AxVSFlex8U.AxVSFlexGrid With {.Dock = DockStyle.Fill}
    Friend WithEvents txtFind As New TextBox With {.Dock = DockStyle.Top}
    Friend WithEvents Button1 As New Button With {.Dock = DockStyle.Bottom, .Text = "Close", .Image = My.Resources.Resources.Close_Form}
    ' The query, whose "?" marks take the typed text, and the grid's columns.
    Protected SelectSql As String
    Protected Header As String

    Public Sub New()
        Me.ClientSize = New Size(900, 500)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(Fg)
        Me.Controls.Add(txtFind)
        Me.Controls.Add(Button1)
    End Sub

    Private Sub FrmPicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MDCusID = "" : CustID = "" : CustNm = ""
        txtFind.Text = ""
        loaddata()
    End Sub

    Private Sub loaddata()
        Fg.FormatString = Header
        Fg.Rows = 1
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = SelectSql
        Dim find As String = "%" & txtFind.Text & "%"
        Dim rs As ADODB.Recordset = cmd.Execute(Nothing, New Object() {find, find, find})
        Do Until rs.EOF
            Dim line As String = CStr(rs.AbsolutePosition)
            For i = 1 To Fg.Columns.Count - 1
                line &= vbTab & rs.Fields("c" & i).Value.ToString
            Next
            Fg.AddItem(line)
            rs.MoveNext()
        Loop
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        loaddata()
    End Sub

    Private Sub Fg_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fg.DblClick
        If Fg.Row < 1 Then Exit Sub
        MDCusID = Fg.TextMatrix(Fg.Row, 1)
        CustID = Fg.TextMatrix(Fg.Row, 1)
        CustNm = Fg.TextMatrix(Fg.Row, 2)
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        MDCusID = "" : CustID = ""
        Close()
    End Sub
End Class
