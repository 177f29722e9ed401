' Maintains vaccine categories in AP_Vaccin_Category. On load, the form either clears itself for a
' new entry or fills itself from the row whose Vaccin_ID equals AllUser.SaleID. Saving inserts the
' row, or replaces it inside a transaction, and assigns the next three-digit code when the code
' box is empty. A second path looks up a record in AP_Books by bill number or barcode and then
' proposes a baby ID from AP_Brith_Data. The book lookup takes its WHERE fragment from
' AllUser.Book_id, so each handler sets that shared value before calling LoadData_BK.
Imports Microsoft.VisualBasic
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports VSFlex8U
Imports ADODB
Imports System.Runtime.InteropServices
Public Class Frm_Vaccin
    ''' <summary>
    ''' Form-level recordset shared by LoadData and save. RunBarcode, LoadData_BK, LoadData_Count,
    ''' AutoNumber and AutoNumbe_Baby declare their own local rs instead.
    ''' </summary>
    Dim rs As New ADODB.Recordset
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Call Addnew()

    End Sub
    ''' <summary>
    ''' Resets the form for a new category. Clearing txtBill_no and enabling it makes BtnSave_Click
    ''' generate a fresh code through AutoNumber.
    ''' </summary>
    Private Sub Addnew()

        txtName_Lao.Text = ""
        txtAge_Period.Text = ""
        txtQuantity.Text = ""
        txtrematk.Text = ""
        txtBar_Code.Text = ""
        txtBook_Id.Text = ""
        txtName_Eng.Text = ""
        txtStff_Id.Text = AllUser.MUserID
        txtStff_NmL.Text = AllUser.MUserName
        txtBill_no.Enabled = True
        txtBill_no.Text = ""
        ' A non-empty work-setting string overrides today's date and must parse with CDate, which
        ' throws on text it cannot read as a date.
        If AllUser.MWorkSetting = "" Then txt_dt.Value = Date.Today _
               Else txt_dt.Value = CDate(AllUser.MWorkSetting)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' AllUser.EditActive chooses the mode: False opens a blank entry, True loads the category
    ''' selected elsewhere through AllUser.SaleID.
    ''' </summary>
    Private Sub Frm_Birth_Data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AllUser.EditActive = False Then
            Call Addnew()
        Else
            txtStff_Id.Text = AllUser.MUserID
            txtStff_NmL.Text = AllUser.MUserName
            LoadData()

        End If

    End Sub

    Private Sub LoadData()
        ' Locks the code box in edit mode because save matches rows by txtBill_no, so a changed
        ' code would write a different row.
        txtBill_no.Enabled = False
        With rs
            Dim Sql As String
            ' If no row matches, the boxes keep whatever text they held before.
            Sql = "SELECT   * from   AP_Vaccin_Category  WHERE    Vaccin_ID=N'" & SqlText(AllUser.SaleID) & "'  "
            MDConnection.LoadRs(Sql, rs)
            If rs.RecordCount <> 0 Then
                txtBill_no.Text = .Fields("Vaccin_ID").Value.ToString
                txtName_Eng.Text = .Fields("Name_Eng").Value.ToString
                txtName_Lao.Text = .Fields("Name_Lao").Value.ToString
                txtAge_Period.Text = .Fields("Age_Period").Value.ToString
                txtQuantity.Text = .Fields("Quantity").Value.ToString
                txtrematk.Text = .Fields("Remark").Value.ToString
            End If

        End With

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call RunBarcode()
    End Sub
    ''' <summary>
    ''' Builds a random 13-digit code with a check digit and places it in txtBar_Code. If AP_Books
    ''' already holds that code, the method clears the box and calls itself again until it finds an
    ''' unused one.
    ''' </summary>
    Private Sub RunBarcode()
        Dim strBarcode As String

        Dim ibarcode As Integer
        Dim rs As ADODB.Recordset
        Dim i As Integer, j As Long, temp As Object

        Dim checksum As Long
        Randomize()

        ' Twelve digits, each from 0 to 9, with leading zeros allowed.
        strBarcode = (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString
        strBarcode = strBarcode & (Int(Rnd() * 10)).ToString

        '"ສູດໃນການຄິດວິທີຄິດເລກ
        '"ຄູນຫມາຍເລກຫນ້າຮູ້ (R2 - R12) ด้วย 3
        '"ເຫີມເລກຄູນຂອງເລກເບິ່ງ ( R1 – R11 )
        '"ຜົນບວກຂອງຂໍ້ 1 and 2 ນັ້ນບວກກັນ เอาผลบวกที่ได้ล่าสุดไปลบเลขชุดสุดท้าย
        '"ຜົນທີ່ໄດ້ໄລກວ່າ 0 อ่าน ผลที่ได้นั้นเป็นตัวเลขชุดสุดท้าย

        For i = 2 To 12 Step 2
            j = j + Val(Mid(strBarcode, i, 1))
        Next
        For i = 1 To 11 Step 2
            checksum = checksum + Val(Mid(strBarcode, i, 1))
        Next

        ' Digits in even positions are weighted by 3 and digits in odd positions by 1. The check
        ' digit is 10 minus the total mod 10, or 0 when the total ends in 0. For example,
        ' 000000000001 gives j=3, checksum=0, total 3, check 7, code 0000000000017.
        j = j * 3
        temp = checksum + j
        ibarcode = temp Mod 10
        If ibarcode > 0 Then ibarcode = 10 - ibarcode

        strBarcode = strBarcode & ibarcode


        If ibarcode <> Mid(strBarcode, 13, 1) Then

            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
            Exit Sub
        Else
            txtBar_Code.Text = strBarcode
            If strBarcode = "0" Then
                txtBar_Code.Text = ""
                Call RunBarcode()
            End If

            rs = New ADODB.Recordset
            With rs
                ' strBarcode holds digits only, so it is embedded without SqlText.
                MDConnection.LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & strBarcode & "'", rs)
                If .RecordCount <> 0 Then
                    txtBar_Code.Text = ""
                    Call RunBarcode()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Lets through only the digit keys 0 to 9 (codes 48 to 57) and backspace (code 8). Every other
    ''' key is marked handled, so it never reaches the text box.
    ''' </summary>
    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyA As Integer
        KeyA = Asc(e.KeyChar)
        If KeyA >= 48 AndAlso KeyA <= 57 OrElse KeyA = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_Age_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtBook_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Stores a SQL fragment, not a plain ID. LoadData_BK appends it after WHERE 1=1,
                ' so it must start with AND.
                AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
                Call LoadData_BK()
        End Select
    End Sub
    ''' <summary>
    ''' Runs the book lookup, then counts previous checks only if that lookup left a customer value
    ''' in AllUser.CustID.
    ''' </summary>
    Private Sub loaddata_Cust()
        Call LoadData_BK()
        If AllUser.CustID <> "" Then
            Call LoadData_Count()
        End If
    End Sub
    ''' <summary>
    ''' Runs a lookup on every keystroke, so partial bill numbers match nothing and leave the boxes
    ''' unchanged.
    ''' </summary>
    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged
        AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
        Call LoadData_BK()
    End Sub
    ''' <summary>
    ''' Reads the AP_Books row, with its village name, that matches the current AllUser.Book_id
    ''' fragment and the book type in AllUser.MDST. It fills the bill number, name and barcode
    ''' boxes, then proposes a baby ID.
    ''' </summary>
    Private Sub LoadData_BK()

        Dim rs As New ADODB.Recordset
        Dim SSQL As String
        With rs
            ' WHERE 1=1 lets AllUser.Book_id add its condition with a leading AND. An empty
            ' fragment leaves only the MDST filter.
            SSQL = " SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm " & _
                    " FROM         dbo.AP_Books INNER JOIN " & _
                      " dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID " & _
                    " WHERE 1=1 " & _
                    AllUser.Book_id & _
                    " AND Book_id='" & SqlText(AllUser.MDST) & "' "
            MDConnection.LoadRs(SSQL, rs)
            If rs.RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Bill_no").Value.ToString
                txtName_Eng.Text = .Fields("Cust_nm").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                ' Cust_nm is copied into the shared AllUser.CustID, which LoadData_Count later
                ' uses as the Cust_id filter.
                AllUser.CustID = .Fields("Cust_nm").Value.ToString

            End If
        End With
        ' Runs even when no book matched, and then numbers against whatever is left in txtBook_Id.
        Call AutoNumbe_Baby()

    End Sub
    Private Sub LoadData_Count()

        Dim rs As New ADODB.Recordset
        Dim SSQL As String
        With rs
            SSQL = " SELECT Count(TimeTh) As TimeTh" & _
                    " From AP_Check " & _
                    " WHERE 1=1" & _
                    " AND  Cust_id=N'" & SqlText(AllUser.CustID) & "' "
            MDConnection.LoadRs(SSQL, rs)
            If rs.RecordCount <> 0 Then
                ' The next visit number is the count of existing AP_Check rows plus one. Two
                ' earlier checks give Count_K = 3 and select index 3. Index 0 is never chosen
                ' here.
                AllUser.Count_K = (.Fields("TimeTh").Value.ToString + 1)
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
                    ' A sixth or later visit is refused, and the form is reset through Addnew.
                    MsgBox("ກະລຸນາກວດສອບການສັກຢາຂອງທ່ານຄືນໃໝ່")
                    Call Addnew()
                    Exit Sub
                End If
            Else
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
    ''' Both names are required. The English name is checked first, and focus moves to whichever box
    ''' is empty.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If txtName_Eng.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ຊື່ຢາກ່ອນ !")
            txtName_Eng.Focus()
            Exit Sub
        ElseIf txtName_Lao.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ຊື່ຢາກ່ອນ !")
            txtName_Lao.Focus()
            Exit Sub
        End If

        ' A non-empty code, either loaded in edit mode or typed by the user, is saved as is. This
        ' replaces any row that already has that code.
        If txtBill_no.Text = "" Then
            Call AutoNumber()
        Else

        End If
        ' save rethrows database errors, so the completion message appears only after a successful
        ' insert or commit.
        Call save()
        MsgBox("Save complete!")


    End Sub
    ''' <summary>
    ''' Takes the highest Vaccin_ID in text order, reads its first three characters as a number and
    ''' adds one. "007" becomes "008", and an empty table starts at "001". After 999 the result is
    ''' "1000", because format "000" only pads and never truncates.
    ''' </summary>
    Private Sub AutoNumber()
        Dim id As String
        Dim rs As New ADODB.Recordset
        MDConnection.LoadRs("SELECT top 1 Vaccin_ID from AP_Vaccin_Category Order by Vaccin_ID DESC", rs)
        If rs.RecordCount <> 0 Then
            id = Format(Val(Mid(rs.Fields("Vaccin_ID").Value, 1, 3)) + 1, "000")
        Else
            id = "001"
        End If
        txtBill_no.Text = Trim(id.ToString())
    End Sub
    ''' <summary>
    ''' Inserts a new category, or replaces an existing one with the same code. Both branches store
    ''' the staff ID, the server time, the current user name and AllUser.MDServerName.
    ''' </summary>
    Private Sub save()
        With rs
            ' Looks for an existing row with this code to choose between a plain insert and the
            ' delete-and-insert path.
            MDConnection.LoadRs("SELECT Vaccin_ID  FROM    AP_Vaccin_Category WHERE Vaccin_ID = '" & SqlText(txtBill_no.Text) & "'", rs)
            If rs.RecordCount = 0 Then

                MDConnection.Conn.Execute("INSERT INTO    AP_Vaccin_Category (Vaccin_ID, Name_Lao, Name_Eng, Age_Period, Quantity, Remark, Stff_Id, Get_date, lst_usr, Pc_nm) " & _
                        " VALUES('" & SqlText(txtBill_no.Text) & "', N'" & SqlText(txtName_Lao.Text) & "', N'" & SqlText(txtName_Eng.Text) & "', N'" & SqlText(txtAge_Period.Text) & "', N'" & SqlText(txtQuantity.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & _
                       SqlText(txtStff_Id.Text) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            Else

                ' An existing code is replaced by deleting its row and inserting a new one, so
                ' Get_date is reset to the server time on every save. Both commands run in one
                ' transaction, so a failing insert leaves the old row in place.
                MDConnection.Conn.BeginTrans()
                Try
                    MDConnection.Conn.Execute("delete from AP_Vaccin_Category WHERE Vaccin_ID= '" & SqlText(txtBill_no.Text) & "'")
                    MDConnection.Conn.Execute("INSERT INTO    AP_Vaccin_Category (Vaccin_ID, Name_Lao, Name_Eng, Age_Period, Quantity, Remark, Stff_Id, Get_date, lst_usr, Pc_nm) " & _
                              " VALUES('" & SqlText(txtBill_no.Text) & "', N'" & SqlText(txtName_Lao.Text) & "', N'" & SqlText(txtName_Eng.Text) & "', N'" & SqlText(txtAge_Period.Text) & "', N'" & SqlText(txtQuantity.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & _
                             SqlText(txtStff_Id.Text) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
                    MDConnection.Conn.CommitTrans()
                Catch
                    MDConnection.Conn.RollbackTrans()
                    Throw
                End Try
            End If

        End With

    End Sub
    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub txtBar_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Same lookup as the bill-number handler, but the fragment matches on Bar_Code.
                AllUser.Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
                Call LoadData_BK()

        End Select
    End Sub

    Private Sub txtBar_Code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBar_Code.TextChanged
        AllUser.Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
        Call LoadData_BK()
    End Sub

    Private Sub txt_Mobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Position_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Baby_Move_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Anaemic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The next-visit date can only be edited while its checkbox is ticked.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
        Else
            txt_Next_Day.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the customer picker modally. An empty AllUser.MDCusID afterwards means nothing was
    ''' chosen, so the boxes stay as they are.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmCustomer_item.ShowDialog()
        If AllUser.MDCusID = "" Then
            txtBook_Id.Focus()
            Exit Sub
        Else
            ' Setting txtBook_Id.Text raises its TextChanged handler, which already runs one
            ' lookup by that bill number. The filter is then replaced with one built from
            ' AllUser.CustID, and the lookup runs again.
            txtBook_Id.Text = AllUser.MDCusID
            AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(AllUser.CustID) & "'"
            Call LoadData_BK()
            txtBook_Id.Focus()
        End If
    End Sub

    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The birth-date picker is enabled only while its checkbox is ticked.
    ''' </summary>
    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True
        Else
            txt_Birth_Date.Enabled = False
        End If
    End Sub

    Private Sub txtbaby_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbaby_id.TextChanged

    End Sub
    ''' <summary>
    ''' Proposes the next baby ID for the current book as the book ID, a dot and a two-digit
    ''' sequence. The sequence continues from the highest Baby_ID stored for that book, or starts at
    ''' 01 when there is none.
    ''' </summary>
    Private Sub AutoNumbe_Baby()
        Dim id As String
        Dim rs As New ADODB.Recordset
        MDConnection.LoadRs("SELECT top 1 Baby_ID from AP_Brith_Data where Book_id =N'" & SqlText(txtBook_Id.Text) & "' Order by Baby_ID DESC", rs)
        If rs.RecordCount <> 0 Then
            ' Val reads the leading number from the text that starts at character 9 of the highest
            ' Baby_ID. If that text is "07", the new suffix is "08"; 99 plus one gives "100",
            ' because "00" only pads.
            id = "" & Format(Val(Mid(rs.Fields("Baby_ID").Value, 9, 10)) + 1, "00")
        Else
            id = "01"
        End If
        txtbaby_id.Text = txtBook_Id.Text + "." + Trim(id.ToString())
    End Sub

End Class
