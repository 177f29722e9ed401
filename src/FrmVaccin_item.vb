' Lists vaccine categories from AP_Vaccin_Category in the Fg grid and lets the user narrow them by
' code, Lao name or English name. Each text box rebuilds a shared SQL fragment and reloads the
' grid. Clicking a row copies its first two columns into shared selection variables, and a
' double-click also closes the form. A second button opens the customer dialog and then refills
' the same grid with customer IDs and Lao names. The header text is chosen at load from
' MDLanguage.
Imports ADODB
Public Class FrmVaccin_item
    Public RSC As Recordset = New Recordset
    Public EditActive As Boolean
    Private itemfgacc As Boolean
    ''' <summary>
    ''' Recordset used only by the customer reload in Button2, kept apart from RSC, which loaddata
    ''' fills.
    ''' </summary>
    Dim rs As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Current filter fragment, either empty or starting with " AND" so it can follow "where 1=1".
    ''' Each text box overwrites it, so only the most recently edited filter applies.
    ''' </summary>
    Dim Sql As String
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
        CustID = ""
    End Sub
    Private Sub FrmBaby_item_item_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Sql = ""
        Call loaddata()
        If MDLanguage = 0 Then
            Call LngLao()
        Else
            Call Lngs()
        End If
    End Sub

    Private Sub loaddata()
        ' Keeps only the header row, so every reload starts from an empty list.
        Fg.Rows = 1
        Dim strSql As String
        With RSC
            strSql = "SELECT * from AP_Vaccin_Category  where 1=1   " & Sql & "   ORDER BY Vaccin_ID "
            Call LoadRs(strSql, RSC)
            If .RecordCount <> 0 Then
                Do Until .EOF = True
                    ' Column 0 is the 1-based ADO record position (1, 2, 3 and so on), followed by
                    ' six tab-separated fields in the order of the headers set in Lngs and LngLao.
                    Fg.AddItem(CStr(.AbsolutePosition) & vbTab & Trim(RSC.Fields("Vaccin_ID").Value) & vbTab & Trim(RSC.Fields("Name_Lao").Value.ToString) & vbTab & Trim(RSC.Fields("Name_Eng").Value.ToString) & vbTab & Trim(RSC.Fields("Age_Period").Value.ToString) & vbTab & Trim(RSC.Fields("Quantity").Value.ToString) & vbTab & Trim(RSC.Fields("Remark").Value.ToString))
                    .MoveNext()
                Loop
            Else
                ' When nothing matches, one blank data row is left under the header.
                Fg.Rows = 2
            End If
        End With
    End Sub

    Sub Lngs()

        Fg.FormatString = "NO |<Vaccine code  |<Lao name                        |<English name                        |<Child age/Period                   |<Quantity          |<Remark        "
    End Sub

    Sub LngLao()
        Fg.FormatString = "ລ/ດ |<ລະຫັດຢາ  |<ຊື່ຢາລາວ                        |<ຊື່ຢາສາກົນ                        |<ອາຍຸເດັກ/ຊ່ວງເວລາ                   |<ປະລິມານ          |<ໝາຍເຫດ        "
    End Sub


    Private Sub TextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub txtCusNm_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub Fg_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fg.DblClick
        ' Columns 1 and 2 hold the vaccine code and Lao name, which are passed on through
        ' variables named for customers.
        MDCusID = Fg.TextMatrix(Fg.Row, 1)
        MDCusName = Fg.TextMatrix(Fg.Row, 2)
        AllUser.CustID = CStr(IIf(Fg.TextMatrix(Fg.Row, 1) Is Nothing, "", Fg.TextMatrix(Fg.Row, 1)))
        AllUser.CustNm = CStr(IIf(Fg.TextMatrix(Fg.Row, 2) Is Nothing, "", Fg.TextMatrix(Fg.Row, 2)))
        Close()
    End Sub

    Private Sub Fg_MouseUpEvent(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_MouseUpEvent) Handles Fg.MouseUpEvent
        MDCusID = Fg.TextMatrix(Fg.Row, 1)
        MDCusName = Fg.TextMatrix(Fg.Row, 2)
        AllUser.CustID = CStr(IIf(Fg.TextMatrix(Fg.Row, 1) Is Nothing, "", Fg.TextMatrix(Fg.Row, 1)))
        AllUser.CustNm = CStr(IIf(Fg.TextMatrix(Fg.Row, 2) Is Nothing, "", Fg.TextMatrix(Fg.Row, 2)))
    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        With FrmCustomers
            .ShowDialog()
        End With
        Fg.Rows = 1
        ' The fragment is cleared before the customer query, so that query runs unfiltered.
        Sql = ""
        With rs
            Call LoadRs("select *  from AP_Customers WHERE Cust_id<>'' " & Sql & " order by Cust_id", rs)
            If .RecordCount > 0 Then
                Do Until .EOF = True
                    Fg.AddItem(CStr(.AbsolutePosition) & vbTab & .Fields("Cust_id").Value & Chr(9) & .Fields("Cust_nmL").Value)
                    .MoveNext()
                Loop
            End If
        End With
    End Sub

    Private Sub FgCust_SelChange(sender As System.Object, e As System.EventArgs) Handles FgCust.SelChange

    End Sub

    Private Sub Fg_SelChange(sender As System.Object, e As System.EventArgs) Handles Fg.SelChange

    End Sub

    Private Sub txtBK_no_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBK_no.TextChanged

        ' Doubling single quotes keeps typed apostrophes inside the N'...' literal. The % on both
        ' sides makes this a substring match, so typing "B" shows every code containing B.
        Sql = " AND dbo.AP_Vaccin_Category.Vaccin_ID LIKE N'%" & Replace(txtBK_no.Text, "'", "''") & "%' "
        loaddata()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

        Sql = " AND AP_Vaccin_Category.Name_Lao LIKE N'%" & Replace(TextBox1.Text, "'", "''") & "%' "
        Call loaddata()
    End Sub

    Private Sub txtmom_name_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtmom_name.TextChanged

        Sql = " AND AP_Vaccin_Category.Name_Eng LIKE N'%" & Replace(txtmom_name.Text, "'", "''") & "%' "
        Call loaddata()
    End Sub
End Class
