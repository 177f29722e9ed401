' Records numbered entries for a book: it loads the book's header fields, lists the book's entries
' in grid FG, and saves one entry per bill number. Book data comes from AP_Books (Enter in the
' book or barcode box) or AP_Ject (edit mode on load), and entries come from AP_Ject_list filtered
' by book and by the office in AllUser.MDST. On save, an AP_Ject header row is written once per
' book, then an AP_Ject_List row is inserted or updated by bill number. AutoNumber must run after
' the book id is known and before save_item. The form-level rs and the global AllUser (user,
' office, filter fragment, customer) are shared by most methods.
Imports System.Resources
Public Class Frm_Ject
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reused by load_Nm, LoadData, save, save_item and both combo handlers, so each call replaces
    ''' whatever the previous one had loaded.
    ''' </summary>
    Private rs As ADODB.Recordset = New ADODB.Recordset

    ''' <summary>
    ''' Doubles each single quote so a value containing an apostrophe stays inside its SQL string
    ''' literal; every user value concatenated into SQL in this form goes through here, except the
    ''' barcode in RunBarcode, which is digits only.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Addnew()
    End Sub

    ''' <summary>
    ''' Resets the form for a new book: clears the entry fields, stamps the logged-in staff, and
    ''' locks the bill number box so it is only filled by AutoNumber or LoadData.
    ''' </summary>
    Private Sub Addnew()
        ' Setting Rows to 1 drops every data row under the header; raising it to 2 leaves a single
        ' empty row.
        FG.Rows = 1
        FG.Rows = 2

        txt_Remark.Text = ""
        txtVL_ID.Text = ""
        txtVL_Nm.Text = ""
        txt_Mobile.Text = ""

        txtBar_Code.Text = ""
        txt_Inject_By.Text = ""
        txt_TimeTh.SelectedIndex = 0
        txtBook_Id.Text = ""

        txtCust_ID.Text = ""
        txtCust_Nm.Text = ""
        txtStff_Id.Text = AllUser.MUserID
        txtStff_NmL.Text = AllUser.MUserName
        txtBill_no.Enabled = False
        txtBill_no.Text = ""
        ' An empty work-date setting falls back to today; otherwise the stored text must be
        ' convertible by CDate or this line throws.
        If AllUser.MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else
            txt_dt.Value = CDate(AllUser.MWorkSetting)
        End If

    End Sub

    ''' <summary>
    ''' Loads the place list, then either starts blank or, in edit mode, opens the book whose id
    ''' arrives in AllUser.SaleID.
    ''' </summary>
    Private Sub Frm_Books_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defines twelve columns separated by "|", with "<" and "^" setting alignment. The order
        ' must match the twelve tab-separated fields that load_list adds, because LoadData reads
        ' the bill number from column 1.
        FG.FormatString = "ລ/ດ |<ເລກທີ                |^ວັນທີ       |<ລະຫັດປື້ມ     |<ບາໂຄດສຳຮອງ    |<ຊື່ ແລະນາມສະກຸນ     |<ບ້ານ              |<ເບີໂທຕິດຕໍ່         |<ເຂັມທີ່|<ຊື່ຜູ້ສັກ      |<ສະຖານທີ່ສັກ  |<ໝາຍເຫດ   "
        txt_Place.Items.Clear()
        load_Cmb(" SELECT *  FROM AP_Location_ForCheck  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
        If txt_Place.Items.Count > 0 Then
            txt_Place.SelectedIndex = 0
        End If
        If AllUser.EditActive = False Then
            Addnew()
        Else
            txtStff_Id.Text = AllUser.MUserID
            txtStff_NmL.Text = AllUser.MUserName
            txtBook_Id.Text = AllUser.SaleID
            load_Nm()
            load_list()
            txt_TimeTh.SelectedIndex = 0
            txt_Inject_By.Text = ""
            txt_Remark.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Fills the header fields from the AP_Ject row of the current book. With no row it exits and
    ''' leaves the fields as they were.
    ''' </summary>
    Private Sub load_Nm()
        txtBill_no.Enabled = False
        Dim sqlString As String
        With rs
            sqlString = " SELECT     dbo.AP_Ject.*, dbo.AP_Village.Vl_nm "
            sqlString = sqlString & " FROM         dbo.AP_Ject INNER JOIN  dbo.AP_Village ON dbo.AP_Ject.VL_ID = dbo.AP_Village.Vl_ID "
            sqlString = sqlString & "WHERE AP_Ject.Book_Id='" & SqlText(txtBook_Id.Text) & "'   "
            LoadRs(sqlString, rs)
            If .RecordCount = 0 Then Exit Sub
            txtCust_ID.Text = .Fields("Cust_id").Value.ToString
            txtBook_Id.Text = .Fields("Book_id").Value.ToString
            txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
            txtVL_ID.Text = .Fields("VL_ID").Value.ToString
            txtVL_Nm.Text = .Fields("Vl_nm").Value.ToString
            txt_Mobile.Text = .Fields("Mobile").Value.ToString
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the grid with every AP_Ject_list entry of the current book in this office, ordered
    ''' by bill number. It uses the global AllUser.RSC rather than the form's rs.
    ''' </summary>
    Private Sub load_list()
        Dim sqlString As String
        With AllUser.RSC
            FG.Rows = 1
            sqlString = " SELECT     dbo.AP_Ject_list.*, dbo.AP_Village.Vl_nm "
            sqlString = sqlString & " FROM         dbo.AP_Ject_list INNER JOIN  dbo.AP_Village ON dbo.AP_Ject_list.VL_ID = dbo.AP_Village.Vl_ID "
            sqlString = sqlString & "where  AP_Ject_list.Book_id =N'" & SqlText(txtBook_Id.Text) & "'   and AP_Ject_list.office=N'" & SqlText(AllUser.MDST) & "'"

            sqlString = sqlString & "   ORDER BY dbo.AP_Ject_list.Bill_No "
            LoadRs(sqlString, AllUser.RSC)

            ' With no rows the grid keeps only its header row, because Rows was set to 1 above.
            If .RecordCount = 0 Then Exit Sub
            While Not .EOF
                ' AbsolutePosition gives the 1-based position in the recordset, used as the row
                ' counter in column 0. The date is reformatted as day/month/year for display only.
                FG.AddItem(.AbsolutePosition & vbTab & Trim(AllUser.RSC.Fields("Bill_no").Value) & vbTab & Format(CDate(AllUser.RSC.Fields("Bill_Dt").Value), "dd/MM/yyyy") & vbTab _
                 & Trim(AllUser.RSC.Fields("Book_id").Value.ToString) & vbTab _
                & Trim(AllUser.RSC.Fields("Bar_Code").Value.ToString) & vbTab _
                & Trim(AllUser.RSC.Fields("M_Nm").Value.ToString) & vbTab _
                & Trim(AllUser.RSC.Fields("Vl_nm").Value.ToString) & vbTab _
                 & Trim(AllUser.RSC.Fields("Mobile").Value.ToString) & vbTab _
                & Trim(AllUser.RSC.Fields("TimeTh").Value.ToString) & vbTab _
                & Trim(AllUser.RSC.Fields("Inject_By").Value.ToString) & vbTab _
                & Trim(AllUser.RSC.Fields("Place").Value.ToString) & vbTab _
                & AllUser.RSC.Fields("Remark").Value.ToString)
                .MoveNext()
            End While
        End With
    End Sub
    ''' <summary>
    ''' Loads one entry back into the edit fields, using the bill number in column 1 of the grid's
    ''' current row, so that saving again goes down the UPDATE branch of save_item.
    ''' </summary>
    Private Sub LoadData()
        txtBill_no.Enabled = False
        Dim sqlString As String
        With rs
            sqlString = " SELECT     dbo.AP_Ject_list.*, dbo.AP_Village.Vl_nm "
            sqlString = sqlString & " FROM         dbo.AP_Ject_list INNER JOIN  dbo.AP_Village ON dbo.AP_Ject_list.VL_ID = dbo.AP_Village.Vl_ID "

            sqlString = sqlString & "WHERE AP_Ject_list.Bill_no='" & SqlText(FG.TextMatrix(FG.Row, 1)) & "'   "
            LoadRs(sqlString, rs)
            If .RecordCount = 0 Then Exit Sub
            txtBill_no.Text = .Fields("Bill_no").Value.ToString
            txt_dt.Value = .Fields("Bill_Dt").Value
            ' The entry table stores the customer in M_Nm; save_item writes txtCust_ID back into
            ' that same column.
            txtCust_ID.Text = .Fields("M_Nm").Value.ToString
            txtBook_Id.Text = .Fields("Book_id").Value.ToString
            txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
            txt_Remark.Text = .Fields("Remark").Value.ToString
            txtVL_ID.Text = .Fields("VL_ID").Value.ToString
            txtVL_Nm.Text = .Fields("Vl_nm").Value.ToString
            txt_Mobile.Text = .Fields("Mobile").Value.ToString
            txt_Inject_By.Text = .Fields("Inject_By").Value.ToString
            txt_Place.Text = .Fields("Place").Value.ToString
        End With
    End Sub

    ''' <summary>
    ''' The customer dialog reports its choice through AllUser.CustID, and an empty value means
    ''' nothing was picked. A pick also generates a fresh barcode.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        FrmCustomer_item.ShowDialog()
        If AllUser.CustID = "" Then
            txtCust_ID.Focus()
        Else
            txtCust_ID.Text = AllUser.CustID
            txtCust_Nm.Text = AllUser.CustNm
            Button4_Click(sender, e)
            txtBook_Id.Focus()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunBarcode()
    End Sub
    ''' <summary>
    ''' Builds a 13-digit barcode: 12 random digits plus a check digit. Even positions are weighted
    ''' 3 and odd positions 1. Example "400638133393": odd positions sum 4+0+3+1+3+9=20, even
    ''' positions sum 0+6+8+3+3+3=23, times 3 is 69. The total 89 mod 10 is 9, so the check digit is
    ''' 10-9=1.
    ''' </summary>
    Private Sub RunBarcode()
        Dim F1, F2 As Long
        Dim CheckSum As Integer
        Dim iBarcode As String
        Dim iStart As Integer
        Dim rs As ADODB.Recordset

        ' Reseeds Rnd from the system timer so each run draws a different sequence.
        Randomize()
        iBarcode = Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10)
        For iStart = 2 To 12 Step 2
            F1 = F1 + Val(Mid(iBarcode, iStart, 1))
        Next
        For iStart = 1 To 11 Step 2
            F2 = F2 + Val(Mid(iBarcode, iStart, 1))
        Next
        F1 = F1 * 3
        CheckSum = (F2 + F1) Mod 10
        ' A remainder of 0 keeps check digit 0 instead of producing 10, so the result is always a
        ' single digit.
        If CheckSum > 0 Then CheckSum = 10 - CheckSum
        iBarcode = iBarcode & CheckSum
        If CheckSum <> Mid(iBarcode, 13, 1) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
            Exit Sub
        End If
        txtBar_Code.Text = iBarcode

        If iBarcode = "0" Then
            txtBar_Code.Text = ""
            RunBarcode()
        End If

        ' A barcode already present in AP_Books is discarded and the method calls itself to draw
        ' another.
        rs = New ADODB.Recordset
        With rs
            LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & iBarcode & "'", rs)
            If .RecordCount <> 0 Then
                txtBar_Code.Text = ""
                RunBarcode()
            End If
        End With
    End Sub

    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Code 8 is Backspace, let through so the user can delete digits.
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        If Not (KeyAscii >= Asc("0") And KeyAscii <= Asc("9")) And KeyAscii <> 8 Then
            'The KEY is not a DIGIT the we set the e.Handled=true in order to 
            'deny the Key press because I want only digits 0 thru 9
            e.Handled = True
        End If
    End Sub

    Private Sub txt_Age_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enter stores a filter fragment in AllUser.Book_id that matches the typed text against
    ''' AP_Books.Bill_no; LoadData_BK appends that fragment to its WHERE clause.
    ''' </summary>
    Private Sub txtBook_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Enter
                AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_BK()
        End Select
    End Sub
    ''' <summary>
    ''' Looks the book up through the filter fragment already set in AllUser.Book_id.
    ''' </summary>
    Private Sub loaddata_Cust()
        LoadData_BK()
        If AllUser.CustID <> "" Then
        End If

    End Sub
    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged
    End Sub

    ''' <summary>
    ''' Works out the next dose order for the customer in AllUser.CustID from how many AP_Ject rows
    ''' they already have. Example: 2 existing rows give Count_K 3, which selects index 3. A result
    ''' of 6 or more shows a message and resets the form.
    ''' </summary>
    Private Sub LoadData_Count()
        Dim rs As New ADODB.Recordset
        Dim sqlstring As String
        With rs
            sqlstring = " SELECT Count(TimeTh) As TimeTh From AP_Ject  WHERE 1=1 AND  Cust_id=N'" & SqlText(AllUser.CustID) & "' "
            LoadRs(sqlstring, rs)
            If .RecordCount <> 0 Then
                AllUser.Count_K = CDbl(.Fields("TimeTh").Value.ToString) + 1
                If AllUser.Count_K < 6 Then
                    If AllUser.Count_K = 1 Then
                        txt_TimeTh.SelectedIndex = 1
                    ElseIf AllUser.Count_K = 2 Then
                        txt_TimeTh.SelectedIndex = 2
                    ElseIf AllUser.Count_K = 3 Then
                        txt_TimeTh.SelectedIndex = 3
                    ElseIf AllUser.Count_K = 4 Then
                        txt_TimeTh.SelectedIndex = 4
                    ElseIf AllUser.Count_K = 5 Then
                        txt_TimeTh.SelectedIndex = 5
                    End If
                Else
                    MsgBox("ກະລຸນາກວດສອບການສັກຢາຂອງທ່ານຄືນໃໝ່")
                    Addnew()
                    Exit Sub
                End If
            End If
        End With
    End Sub

    Private Sub txt_Height_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Profession_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtWork_Add_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Dad_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Baby_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_BabyTh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Saves one entry. Customer, book and a non-zero TimeTh index are required. A missing bill
    ''' number is generated first, the book header is inserted only if it is absent, then the entry
    ''' is written.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If txtCust_ID.Text = "" Then
            MsgBox("ກະລຸນາເລືອກລູກຄ້າກ່ອນ !")
            txtCust_ID.Focus()
            Exit Sub
        End If
        If txtBook_Id.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !")
            txtBook_Id.Focus()
            Exit Sub
        End If
        If txt_TimeTh.SelectedIndex = 0 Then
            MsgBox("ກະລຸນາເລືອກລຳດັບເຂັມກ່ອນ !")
            txt_TimeTh.Focus()
            Exit Sub
        End If
        If txtBill_no.Text = "" Then
            ' Needed before save_item, which keys both the insert and the update on txtBill_no.
            AutoNumber()
        End If
        Dim rs As New ADODB.Recordset
        LoadRs("SELECT Book_id FROM AP_Ject WHERE Book_id = '" & SqlText(txtBook_Id.Text) & "'", rs)
        If rs.RecordCount = 0 Then
            save()
        End If
        save_item()

        ' Advances to the next free bill number straight away, so the next save creates a new
        ' entry instead of updating the one just saved.
        AutoNumber()
        txt_TimeTh.SelectedIndex = 0
        txt_Inject_By.Text = ""
        txt_Remark.Text = ""
        load_list()
        MsgBox("Save complete!")
    End Sub
    ''' <summary>
    ''' Inserts the AP_Ject header for the book, checking again that no row exists. The date is sent
    ''' as yyyy-MM-dd text and Get_date is filled by the server's Getdate().
    ''' </summary>
    Private Sub save()
        Dim rsBook As New ADODB.Recordset
        With rs
            LoadRs("SELECT Book_id FROM AP_Ject WHERE Book_id = '" & SqlText(txtBook_Id.Text) & "'", rs)
            If .RecordCount = 0 Then
                MDConnection.Conn.Execute("INSERT INTO AP_Ject ( Bill_Dt, Stff_Id, Cust_id, Book_id, Bar_Code,VL_ID,Mobile,Office	, Get_date, lst_usr, Pc_nm) " _
      & " VALUES(  '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', '" & SqlText(txtStff_Id.Text) & "', N'" & SqlText(txtCust_ID.Text) & "', N'" _
      & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtVL_ID.Text) & "', N'" & SqlText(txt_Mobile.Text) & "', N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sets the next bill number as book id + "-JT" + five digits, taken from the highest existing
    ''' number for this book and office. Example: the latest "AB123456-JT00007" gives Mid from
    ''' position 12 = "00007", 7+1=8, so the result is "AB123456-JT00008". Position 12 is where the
    ''' digits start when the book id has eight characters.
    ''' </summary>
    Private Sub AutoNumber()
        Dim rs As New ADODB.Recordset
        With rs
            Dim Nol As String
            ' Ordering by Bill_no DESC compares text; because the suffix is zero-padded to five
            ' digits, the first row is the numerically highest for this book.
            LoadRs("SELECT top 1 Bill_no from AP_Ject_list  where office=N'" & SqlText(AllUser.MDST) & "'  and AP_Ject_list.book_id=N'" & SqlText(txtBook_Id.Text) & "'  Order by Bill_no DESC", rs)
            If .RecordCount <> 0 Then
                Nol = Format(Val(Mid(.Fields("Bill_no").Value, 12, 16)) + 1, "00000")
            Else
                ' The first entry of a book starts at 00001.
                Nol = "00001"
            End If
            txtBill_no.Text = txtBook_Id.Text & "-JT" & Trim(Nol.ToString)

        End With
    End Sub
    ''' <summary>
    ''' Writes the entry keyed by txtBill_no: it inserts when that bill number is new and updates
    ''' every field otherwise. TimeTh is converted with CDbl, so the chosen item text must be
    ''' numeric.
    ''' </summary>
    Private Sub save_item()
        Dim rsItem As New ADODB.Recordset
        LoadRs("SELECT bill_no FROM AP_Ject_List WHERE bill_no = '" & SqlText(txtBill_no.Text) & "'", rs)
        If rs.RecordCount = 0 Then
            MDConnection.Conn.Execute("INSERT INTO AP_Ject_List (  Bill_no, Bill_Dt, Stff_Id, M_Nm, Book_id, Bar_Code,TimeTh,Place,Inject_By,VL_ID,Mobile, Remark,Office	, Get_date, lst_usr, Pc_nm) " _
    & " VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', '" & SqlText(txtStff_Id.Text) & "', N'" & SqlText(txtCust_ID.Text) & "', N'" _
   & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', " & CDbl(txt_TimeTh.Text) & ", N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txt_Inject_By.Text) & "', N'" & SqlText(txtVL_ID.Text) & "', N'" & SqlText(txt_Mobile.Text) & "', N'" & SqlText(txt_Remark.Text) & "', N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
        Else
            MDConnection.Conn.Execute(" UPDATE AP_Ject_List SET  VL_ID=N'" & SqlText(txtVL_ID.Text) & "', Mobile=N'" & SqlText(txt_Mobile.Text) & "', Bill_Dt='" & Format(txt_dt.Value, "yyyy-MM-dd") & "', Stff_Id='" & SqlText(txtStff_Id.Text) & "', M_nm=N'" & SqlText(txtCust_ID.Text) & "', Book_id=N'" & SqlText(txtBook_Id.Text) _
            & "', Bar_Code=N'" & SqlText(txtBar_Code.Text) & "', TimeTh=" & CDbl(txt_TimeTh.Text) & ", Place=N'" & SqlText(txt_Place.Text) & "', Inject_By=N'" & SqlText(txt_Inject_By.Text) & "', Remark=N'" & SqlText(txt_Remark.Text) _
            & "',  Office= N'" & SqlText(AllUser.MDST) & "', Get_date=Getdate(), lst_usr=N'" & SqlText(AllUser.MUserName) & "',pc_nm='" & SqlText(AllUser.MDServerName) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        End If
    End Sub

    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    ''' <summary>
    ''' Enter looks the book up by barcode instead of book id, using the same AllUser.Book_id
    ''' fragment mechanism.
    ''' </summary>
    Private Sub txtBar_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Enter
                AllUser.Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
                loaddata_Cust()
        End Select
    End Sub

    Private Sub txtBar_Code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBar_Code.TextChanged

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' Like Button5, but takes the book id the dialog returns in AllUser.MDCusID and loads that
    ''' book from AP_Books.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmCustomer_item.ShowDialog()
        If AllUser.MDCusID = "" Then
            txtBook_Id.Focus()
        Else
            txtBook_Id.Text = AllUser.MDCusID
            AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(AllUser.CustID) & "'"
            LoadData_BK()

            txtBook_Id.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads book details from AP_Books joined to the village name, filtered by the caller's
    ''' AllUser.Book_id fragment. A hit fills the fields and AllUser.CustID; a miss resets the form.
    ''' Both paths then compute the next bill number and refresh the grid.
    ''' </summary>
    Private Sub LoadData_BK()
        Dim rs As New ADODB.Recordset
        Dim sqlstring As String
        With rs
            ' The fragment starts with " AND", so "WHERE 1=1" lets it be appended without a
            ' conditional.
            sqlstring = " SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm " _
                        & " FROM         dbo.AP_Books INNER JOIN " _
                        & " dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID  WHERE 1=1 " & AllUser.Book_id & " AND Book_id='" & SqlText(AllUser.MDST) & "' "
            LoadRs(sqlstring, rs)
            If .RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Bill_no").Value.ToString
                txtCust_ID.Text = .Fields("Cust_nm").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txtVL_ID.Text = .Fields("VL_ID").Value.ToString
                txtVL_Nm.Text = .Fields("Vl_nm").Value.ToString
                txt_Mobile.Text = .Fields("Mobile1").Value.ToString

                AllUser.CustID = .Fields("Cust_nm").Value.ToString
            Else
                Addnew()
            End If

        End With
        AutoNumber()
        load_list()
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Frm_Location_ForCheck.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps txt_Place_ID in step with the chosen place name, looked up by name in
    ''' AP_Location_ForCheck.
    ''' </summary>
    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        LoadRs("Select *  From AP_Location_ForCheck Where   Locat_nm =N'" & SqlText(Trim(txt_Place.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txt_Place_ID.Text = Trim(CType(rs.Fields("Locat_ID").Value, String))
        End If
        ' Index 2 shows the health-service list, narrowed by the Location_Dist_id fragment as in
        ' the other forms. Index 3 shows the free-text location box. Any other index hides both.
        If txt_Place.SelectedIndex = 2 Then
            Cmb_Health.Items.Clear()
            load_Cmb(" SELECT *  FROM AP_Health_Service  Where 1=1 " & AllUser.Location_Dist_id & " ORDER BY Heal_ID ", "Health_Name", Cmb_Health)
            If Cmb_Health.Items.Count > 0 Then
                Cmb_Health.SelectedIndex = 0
            End If
            Cmb_Health.Visible = True
            Label13.Visible = True
            txtLocat.Visible = False
            Label14.Visible = False
        ElseIf txt_Place.SelectedIndex = 3 Then
            Cmb_Health.Visible = False
            Label13.Visible = False
            txtLocat.Visible = True
            Label14.Visible = True
        Else
            Cmb_Health.Visible = False
            Label13.Visible = False
            txtLocat.Visible = False
            Label14.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the dose order so the user must choose it again before saving the reloaded entry.
    ''' </summary>
    Private Sub FG_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG.DblClick
        txt_TimeTh.SelectedIndex = 0
        LoadData()
    End Sub

    Private Sub FG_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG.SelChange

    End Sub

    Private Sub txtCust_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCust_ID.TextChanged

    End Sub

    Private Sub txt_Mobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Mobile.TextChanged

    End Sub

    Private Sub txt_Inject_By_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Inject_By.TextChanged

    End Sub

    ''' <summary>
    ''' Keeps txtHealth_ID in step with the chosen health service, looked up by its name.
    ''' </summary>
    Private Sub Cmb_Health_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health.SelectedIndexChanged
        MDConnection.LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & SqlText(Trim(Cmb_Health.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txtHealth_ID.Text = Trim(CType(rs.Fields("Heal_ID").Value, String))
        End If
    End Sub
End Class
