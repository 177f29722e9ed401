''' <summary>The book picker: the mothers' books of AP_Books.</summary>
Public Class FrmCustomer_item
    Inherits FrmPicker

    Public Sub New()
        Me.Text = "ເລືອກປື້ມ (Books)"
        Header = "ລ/ດ |<ລະຫັດປື້ມ |<ຊື່ ແລະນາມສະກຸນ |<ບາໂຄດ |<ເບີໂທ"
        ' Mobile1 is shown but not searched. A pick hands back c1, the Bill_no.
        SelectSql = "SELECT Bill_no AS c1, Cust_nm AS c2, Bar_Code AS c3, Mobile1 AS c4 FROM AP_Books" & _
                    " WHERE Bill_no LIKE ? OR Cust_nm LIKE ? OR Bar_Code LIKE ? ORDER BY Bill_no"
    End Sub
End Class
