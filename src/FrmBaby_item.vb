''' <summary>The baby picker: the babies of AP_Brith_Data_list with their mother's book.</summary>
Public Class FrmBaby_item
    Inherits FrmPicker

    Public Sub New()
        Me.Text = "ເລືອກເດັກ (Babies)"
        Header = "ລ/ດ |<ລະຫັດປື້ມ |<ຊື່ແມ່ |<ລະຫັດຂອງເດັກ |<ຊື່ເດັກ |<ບາໂຄດເດັກ"
        ' The same typed text fills all three ? marks, so a row matches on book number, mother's
        ' name or baby id. The bar code is shown but not searched. Column c1 is the book number,
        ' so a double-click hands back the mother's book, not the baby's id.
        SelectSql = "SELECT AP_Books.Bill_no AS c1, AP_Books.Cust_nm AS c2, AP_Brith_Data_list.Baby_ID AS c3," & _
                    " AP_Brith_Data_list.Baby_Name AS c4, AP_Brith_Data_list.Bar_Code_Baby AS c5" & _
                    " FROM AP_Brith_Data_list INNER JOIN AP_Books ON AP_Brith_Data_list.Book_id = AP_Books.Bill_no" & _
                    " WHERE AP_Books.Bill_no LIKE ? OR AP_Books.Cust_nm LIKE ? OR AP_Brith_Data_list.Baby_ID LIKE ?" & _
                    " ORDER BY AP_Brith_Data_list.Baby_ID"
    End Sub
End Class
