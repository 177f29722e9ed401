''' <summary>
''' A Windows Forms screen that records one family-planning entry per bill number in
''' AP_Family_plane, linked to a record book in AP_Books. On load it either clears the form for a
''' new entry (Addnew) or, when AllUser.EditActive is set, reloads the entry whose Bill_no equals
''' AllUser.SaleID. Pressing Enter in the book-number or barcode box, or picking from
''' FrmCustomer_item, stores an extra WHERE fragment in AllUser.Book_id and then calls LoadData_BK,
''' which fills the name and barcode and renumbers the bill through AutoNumber. Saving replaces any
''' row with the same Bill_no by deleting it and inserting the form's current values, including
''' eight item-id and quantity pairs driven by the Chk1..chk8 check boxes. State is shared through
''' the AllUser globals and through the form-level recordset rs.
''' </summary>
Public Class Frm_family_plane
    ''' <summary>
    ''' Form-level recordset used by save and save_item; the other query methods declare their own
    ''' local rs, which hides this one inside them.
    ''' </summary>
    Dim rs As New ADODB.Recordset

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil and the quote no longer ends the literal.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Addnew()
    End Sub
    ''' <summary>
    ''' Resets the entry fields for a new record; setting txtPlace to index 0 raises
    ''' txtPlace_SelectedIndexChanged when the index actually changes, which sets txt_Place_ID to 1.
    ''' </summary>
    Private Sub Addnew()

        txtBar_Code.Text = ""
        txtPlace.SelectedIndex = 0
        txtBook_Id.Text = ""
        txtName.Text = ""
        txtStff_Id.Text = AllUser.MUserID
        txtStff_NmL.Text = AllUser.MUserName
        txtBill_no.Enabled = False
        txtBill_no.Text = ""
        ' An empty work setting means today's date; otherwise the text is parsed with CDate, which
        ' throws if it is not a valid date.
        If AllUser.MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else
            txt_dt.Value = CDate(AllUser.MWorkSetting)
        End If

        ' Runs after txtBook_Id has been cleared, so the bill number is built from an empty book
        ' id, giving "-00001" when no stored bill matches.
        AutoNumber()
    End Sub

    ''' <summary>
    ''' In edit mode the current user is shown first, but LoadData then overwrites txtStff_Id with
    ''' the staff id stored on the entry.
    ''' </summary>
    Private Sub Frm_family_plane_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If AllUser.EditActive = False Then
            Addnew()
        Else
            txtStff_Id.Text = AllUser.MUserID
            txtStff_NmL.Text = AllUser.MUserName
            LoadData()
        End If

    End Sub
    ''' <summary>
    ''' Reads the entry named by AllUser.SaleID; because of the INNER JOIN an entry whose Book_id
    ''' has no AP_Books row returns nothing and the form keeps its current values.
    ''' </summary>
    Private Sub LoadData()
        Dim rs As New ADODB.Recordset
        txtBill_no.Enabled = False
        Dim str As String
        With rs
            str = "SELECT     AP_Family_plane.Bill_no, AP_Family_plane.Bill_Dt, AP_Family_plane.Book_id, AP_Family_plane.Bar_Code, AP_Family_plane.M_Name," & _
                      "         AP_Family_plane.plane_nm, AP_Family_plane.Remark, AP_Family_plane.Stff_Id, AP_Books.Mobile1" & _
                            "   FROM         AP_Family_plane INNER JOIN  " & _
                        "             AP_Books ON AP_Family_plane.Book_id = AP_Books.Bill_no WHERE    AP_Family_plane.Bill_no='" & SqlText(AllUser.SaleID) & "' "
            LoadRs(str, rs)
            If .RecordCount <> 0 Then
                txtBill_no.Text = .Fields("Bill_no").Value.ToString
                txt_dt.Value = .Fields("Bill_Dt").Value
                txtBook_Id.Text = .Fields("Book_id").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txtName.Text = .Fields("M_Name").Value.ToString
                txtPlace.Text = .Fields("plane_nm").Value.ToString
                txtrematk.Text = .Fields("Remark").Value.ToString
                txtStff_Id.Text = .Fields("Stff_Id").Value.ToString


            End If
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunBarcode()
    End Sub
    ''' <summary>
    ''' Builds a 13-digit code: 12 random digits plus a check digit (even positions times 3, plus
    ''' odd positions, then 10 minus the sum mod 10). For 123456789012: evens 2+4+6+8+0+2=22, times
    ''' 3 is 66; odds 1+3+5+7+9+1=26; 66+26=92, 92 mod 10 is 2, so the check digit is 8 and the code
    ''' is 1234567890128.
    ''' </summary>
    Private Sub RunBarcode()
        ' Seeds Rnd from the system timer, so each run draws a different digit sequence.
        Randomize()
        Dim CheckDigit As Integer
        Dim Bar_code As String
        Dim i As Integer
        Dim Total1 As Long
        Dim Total2 As Long
        ' Each Int(Rnd() * 10) is a digit from 0 to 9, so the code can start with zeros; it is
        ' kept as a string so those zeros survive.
        Bar_code = CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10)) & CStr(Int(Rnd() * 10))
        For i = 2 To 12 Step 2 'Add all even positions
            Total1 = Total1 + Val(Mid$(Bar_code, i, 1))
        Next i
        For i = 1 To 11 Step 2  'Add all odd positions
            Total2 = Total2 + Val(Mid$(Bar_code, i, 1))
        Next i
        Total1 = Total1 * 3
        Dim Total3
        Total3 = Total2 + Total1 'Finally add sum1 and Sum2
        CheckDigit = Total3 Mod 10 ' Takes the modulus
        ' A remainder of 0 leaves the check digit at 0 instead of 10, which keeps it a single
        ' character.
        If CheckDigit > 0 Then 'Subtract mod 10 from 10
            CheckDigit = 10 - CheckDigit
        End If
        Bar_code = Bar_code & CStr(CheckDigit) 'Append checkcharacter
        If CheckDigit <> Mid$(Bar_code, 13, 1) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
        Else
            txtBar_Code.Text = Bar_code
            If Bar_code = "0" Then
                txtBar_Code.Text = ""
                RunBarcode()
            End If
            'Check Code
            Dim rs As New ADODB.Recordset

            With rs
                ' The new code must not already belong to a book; on a clash the box is cleared
                ' and RunBarcode calls itself, drawing fresh digits until a free code is found.
                LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & Bar_code & "'", rs)
                If .RecordCount <> 0 Then
                    txtBar_Code.Text = ""
                    RunBarcode()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Lets through only the digit keys (ASCII 48 to 57) and backspace (8); marking any other key
    ''' as handled stops it from reaching the text box.
    ''' </summary>
    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim asciino As Integer
        asciino = Asc(e.KeyChar)
        If (asciino < 48 OrElse asciino > 57) AndAlso asciino <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_Age_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The fragment must be stored in AllUser.Book_id before LoadData_BK runs, because that method
    ''' appends it to its WHERE clause.
    ''' </summary>
    Private Sub txtBook_Id_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_BK()
        End Select
    End Sub
    ''' <summary>
    ''' Chains the book lookup with the visit count; the count runs only when LoadData_BK left a
    ''' non-empty AllUser.CustID.
    ''' </summary>
    Private Sub loaddata_Cust()
        LoadData_BK()
        If AllUser.CustID <> "" Then
            LoadData_Count()
        End If
    End Sub
    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged
    End Sub
    ''' <summary>
    ''' Looks up the book chosen by the AllUser.Book_id fragment and by Book_id matching
    ''' AllUser.MDST. "WHERE 1=1" lets the fragment, which starts with AND, be appended unchanged,
    ''' including when it is empty.
    ''' </summary>
    Private Sub LoadData_BK()
        Dim rs As New ADODB.Recordset
        Dim str As String
        With rs
            str = " SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm " & _
                    " FROM         dbo.AP_Books INNER JOIN " & _
                    " dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID " & _
                    " WHERE 1=1 " & AllUser.Book_id & " AND Book_id='" & SqlText(AllUser.MDST) & "' "
            LoadRs(str, rs)
            ' With no match the boxes and AllUser.CustID keep their earlier values; with several
            ' matches only the first row is used.
            If .RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Bill_no").Value.ToString
                txtName.Text = .Fields("Cust_nm").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                ' AllUser.CustID takes the customer name, and LoadData_Count later matches that
                ' value against AP_Check.Cust_id.
                AllUser.CustID = .Fields("Cust_nm").Value.ToString
                ' Renumbers after txtBook_Id holds the found book number, so the new bill number
                ' carries that book's prefix.
                AutoNumber()
            End If
        End With

        ' Runs whether or not a book was found, using whatever txtBook_Id holds at this point.
        AutoNumbe_Baby()
    End Sub

    ''' <summary>
    ''' Sets the visit number to the count of AP_Check rows for the customer plus one and selects
    ''' the matching txt_TimeTh entry; a count of 5 or more shows a message and resets the form.
    ''' </summary>
    Private Sub LoadData_Count()
        Dim rs As New ADODB.Recordset
        Dim str As String
        With rs
            str = " SELECT Count(TimeTh) As TimeTh From AP_Check  WHERE 1=1 " & _
                    "AND  Cust_id=N'" & SqlText(AllUser.CustID) & "' "
            LoadRs(str, rs)
            If .RecordCount <> 0 Then
                ' The count text plus 1 is a numeric addition, so 2 earlier checks give Count_K =
                ' 3 and index 3; no earlier checks give 1 and index 1.
                AllUser.Count_K = (.Fields("TimeTh").Value).ToString + 1
                ' The count cannot be negative, so Count_K is at least 1 and each value from 1 to
                ' 5 selects the index with the same number.
                If AllUser.Count_K < 6 Then
                    If AllUser.Count_K = 1 Then
                        txt_TimeTh.SelectedIndex = 1
                    Else
                        If AllUser.Count_K = 2 Then
                            txt_TimeTh.SelectedIndex = 2
                        Else
                            If AllUser.Count_K = 3 Then
                                txt_TimeTh.SelectedIndex = 3
                            Else
                                If AllUser.Count_K = 4 Then
                                    txt_TimeTh.SelectedIndex = 4
                                Else
                                    If AllUser.Count_K = 5 Then
                                        txt_TimeTh.SelectedIndex = 5
                                    End If
                                End If
                            End If
                        End If
                    End If

                Else
                    MsgBox("ກະລຸນາກວດສອບການສັກຢາຂອງທ່ານຄືນໃໝ່")
                    ' Clears the form so nothing for this customer can be saved past the fifth
                    ' visit.
                    Addnew()
                    Return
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
    ''' A book number is required; the bill number is generated only when the box is empty, so an
    ''' entry loaded for editing keeps its own number.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If txtBook_Id.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !")
            txtBook_Id.Focus()
            Return
        End If
        If txtBill_no.Text = ("") Then AutoNumber()
        ' save builds each quantity with CDbl, which throws on empty or non-numeric text; in that
        ' case the success message below is never shown.
        save()
        MsgBox("Save complete!")
    End Sub
    ''' <summary>
    ''' Finds the highest stored Bill_no for this office and book, reads its number from the 10th
    ''' character on, adds 1 and pads to five digits. With an 8-character book id, "12345678-00007"
    ''' yields Val("00007") = 7, then 8, so the new number is "12345678-00008".
    ''' </summary>
    Private Sub AutoNumber()
        Dim rs As New ADODB.Recordset
        Dim str As String
        With rs
            LoadRs("SELECT top 1 Bill_no from AP_Family_plane  where office=N'" & SqlText(AllUser.MDST) & "' and Book_id=N'" & SqlText(txtBook_Id.Text) & "'  Order by Bill_no DESC", rs)
            ' The DESC order compares Bill_no as text; with the same book prefix and five padded
            ' digits, that text order matches the numeric order.
            If Not .RecordCount = 0 Then
                str = Format(Val(Mid(.Fields("Bill_no").Value, 10, 14)) + 1, "00000")
            Else
                ' First bill for this book and office starts the sequence at 00001.
                str = "00001"
            End If
            txtBill_no.Text = txtBook_Id.Text & "-" & Trim(str.ToString)
        End With
    End Sub
    ''' <summary>
    ''' Writes the form into AP_Mom_Check_list by the same pattern as save, reusing the form-level
    ''' rs for the existence check.
    ''' </summary>
    Private Sub save_item()
        Dim ADOcmd As New ADODB.Recordset
        Dim str As String
        With rs
            LoadRs("SELECT Bill_no FROM    AP_Mom_Check_list WHERE Bill_no = '" & SqlText(Me.txtBill_no.Text) & "'", rs)
            If .RecordCount = 0 Then
                MDConnection.Conn.Execute("INSERT INTO    AP_Mom_Check_list (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, " & _
                        "Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk, " & _
                        "Place, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                        "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(Me.txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(Me.txtBook_Id.Text) & "', " & _
                        "N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(Me.txtName.Text) & "', " & _
                        "N'" & SqlText(txtPlace.Text) & "', N'" & SqlText(txtrematk.Text) & "', " & _
                        "'" & SqlText(txtStff_Id.Text) & "', N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            Else

                ' Removes the old row before the insert so the bill number stays on a single row.
                MDConnection.Conn.Execute("delete from AP_Mom_Check_list WHERE Bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
                MDConnection.Conn.Execute("INSERT INTO    AP_Mom_Check_list (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, " & _
                      "Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk, " & _
                      "Place, Remark, Stff_Id, office,Get_date, lst_usr, Pc_nm)  " & _
                         "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(Me.txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(Me.txtBook_Id.Text) & "', " & _
                          "N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(Me.txtName.Text) & "', " & _
                         "N'" & SqlText(txtPlace.Text) & "', N'" & SqlText(txtrematk.Text) & "', " & _
                        "'" & SqlText(txtStff_Id.Text) & "', N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Stores the entry keyed by Bill_no: a new number is inserted, an existing one is deleted and
    ''' inserted again, so every column, Get_date included, is rewritten from the form and the
    ''' server clock.
    ''' </summary>
    Private Sub save()
        Dim ADOcmd As New ADODB.Recordset
        Dim str As String
        With rs
            LoadRs("SELECT Bill_no FROM    AP_Family_plane WHERE Bill_no = '" & SqlText(Me.txtBill_no.Text) & "'", rs)
            If .RecordCount = 0 Then
                ' The date is sent as yyyy-MM-dd text, and each quantity goes in as an unquoted
                ' number from CDbl, so every txtqtyN must hold parseable numeric text.
                MDConnection.Conn.Execute("INSERT INTO    AP_Family_plane ( Bill_no, Bill_Dt,  Book_id, Bar_Code, M_Name, " & _
                        " plne_id, plane_nm, txtid1, txtqty1, txtid2, txtqty2, txtid3, txtqty3, txtid4, txtqty4, " & _
                        "     txtid5, txtqty5, txtid6, txtqty6, txtid7, txtqty7, txtid8, txtqty8,Remark, " & _
                        " Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                        "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(Me.txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(Me.txtBook_Id.Text) & "', " & _
                        "N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(Me.txtName.Text) & "', " & _
                        "N'" & SqlText(txt_Place_ID.Text) & "', N'" & SqlText(txtPlace.Text) & "', " & _
                         "N'" & SqlText(txtid1.Text) & "', " & CDbl(txtqty1.Text) & ", N'" & SqlText(txtid2.Text) & "', " & CDbl(txtqty2.Text) & ", N'" & SqlText(txtid3.Text) & "', " & CDbl(txtqty3.Text) & ", N'" & SqlText(txtid4.Text) & "', " & CDbl(txtqty4.Text) & ", " & _
                         "N'" & SqlText(txtid5.Text) & "', " & CDbl(txtqty5.Text) & ", N'" & SqlText(txtid6.Text) & "', " & CDbl(txtqty6.Text) & ", N'" & SqlText(txtid7.Text) & "', " & CDbl(txtqty7.Text) & ", N'" & SqlText(txtid8.Text) & "', " & CDbl(txtqty8.Text) & ", " & _
                        "N'" & SqlText(txtrematk.Text) & "', " & _
                         "'" & SqlText(txtStff_Id.Text) & "', N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            Else
                ' Deleting first keeps exactly one row per Bill_no after the insert below.
                MDConnection.Conn.Execute("delete from AP_Family_plane WHERE Bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
                MDConnection.Conn.Execute("INSERT INTO    AP_Family_plane ( Bill_no, Bill_Dt,  Book_id, Bar_Code, M_Name, " & _
                        " plne_id, plane_nm, txtid1, txtqty1, txtid2, txtqty2, txtid3, txtqty3, txtid4, txtqty4, " & _
                        "     txtid5, txtqty5, txtid6, txtqty6, txtid7, txtqty7, txtid8, txtqty8,Remark, " & _
                        " Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                        "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(Me.txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(Me.txtBook_Id.Text) & "', " & _
                        "N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(Me.txtName.Text) & "', " & _
                        "N'" & SqlText(txt_Place_ID.Text) & "', N'" & SqlText(txtPlace.Text) & "', " & _
                         "N'" & SqlText(txtid1.Text) & "', " & CDbl(txtqty1.Text) & ", N'" & SqlText(txtid2.Text) & "', " & CDbl(txtqty2.Text) & ", N'" & SqlText(txtid3.Text) & "', " & CDbl(txtqty3.Text) & ", N'" & SqlText(txtid4.Text) & "', " & CDbl(txtqty4.Text) & ", " & _
                         "N'" & SqlText(txtid5.Text) & "', " & CDbl(txtqty5.Text) & ", N'" & SqlText(txtid6.Text) & "', " & CDbl(txtqty6.Text) & ", N'" & SqlText(txtid7.Text) & "', " & CDbl(txtqty7.Text) & ", N'" & SqlText(txtid8.Text) & "', " & CDbl(txtqty8.Text) & ", " & _
                        "N'" & SqlText(txtrematk.Text) & "', " & _
                          "'" & SqlText(txtStff_Id.Text) & "', N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            End If
        End With
    End Sub

    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Same lookup as the book-number box, but the fragment filters AP_Books by barcode instead of
    ''' by book number.
    ''' </summary>
    Private Sub txtBar_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                AllUser.Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
                LoadData_BK()
        End Select
    End Sub

    Private Sub txtBar_Code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBar_Code.TextChanged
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

    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Opens the customer picker modally; an empty AllUser.MDCusID afterwards means nothing was
    ''' chosen, so focus returns to the book box and nothing is loaded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmCustomer_item.ShowDialog()
        If AllUser.MDCusID = "" Then
            txtBook_Id.Focus()
            Return
        End If
        txtBook_Id.Text = AllUser.MDCusID
        ' The box shows AllUser.MDCusID, while the lookup fragment is built from AllUser.CustID.
        AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(AllUser.CustID) & "'"
        LoadData_BK()
        txtBook_Id.Focus()
        Return
    End Sub

    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtbaby_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Works out the next two-digit Baby_ID suffix for the book: it reads the highest stored
    ''' Baby_ID from the 9th character on, adds 1 and pads it to two digits, or uses "01" when the
    ''' book has no rows.
    ''' </summary>
    Private Sub AutoNumbe_Baby()
        Dim rs As New ADODB.Recordset
        Dim str As String
        LoadRs("SELECT top 1 Baby_ID from AP_Brith_Data where Book_id =N'" & SqlText(txtBook_Id.Text) & "' Order by Baby_ID DESC", rs)
        If Not rs.RecordCount = 0 Then
            str = Format(Val(Mid(rs.Fields("Baby_ID").Value, 9, 10)) + 1, "00")
        Else
            str = "01"
        End If
    End Sub

    ''' <summary>
    ''' Index 0 maps to place id 1 and index 1 to id 2; any other index, including -1 when nothing
    ''' is selected, maps to 3.
    ''' </summary>
    Private Sub txtPlace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlace.SelectedIndexChanged
        If txtPlace.SelectedIndex = 0 Then
            txt_Place_ID.Text = 1
        Else
            If txtPlace.SelectedIndex = 1 Then
                txt_Place_ID.Text = 2
            Else
                txt_Place_ID.Text = 3
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking sets item id 1 and reopens the quantity at 0; unchecking sets id 0 and locks the
    ''' quantity at 0, so an unchecked pair is saved as 0 and 0.
    ''' </summary>
    Private Sub Chk1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk1.CheckedChanged
        If Chk1.Checked = True Then
            ' The quantity goes back to 0 on every check, so a value typed before unchecking is
            ' not kept.
            txtqty1.Text = 0
            txtid1.Text = 1
            txtqty1.Enabled = True
        Else
            txtid1.Text = 0
            txtqty1.Text = 0
            txtqty1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for the txtid2 and txtqty2 pair.
    ''' </summary>
    Private Sub Chk2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk2.CheckedChanged
        If Chk2.Checked = True Then
            txtqty2.Text = 0
            txtid2.Text = 1
            txtqty2.Enabled = True
        Else
            txtid2.Text = 0
            txtqty2.Text = 0
            txtqty2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for pair 3.
    ''' </summary>
    Private Sub Chk3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk3.CheckedChanged
        If Chk3.Checked = True Then
            txtqty3.Text = 0
            txtid3.Text = 1
            txtqty3.Enabled = True
        Else
            txtid3.Text = 0
            txtqty3.Text = 0
            txtqty3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for pair 4.
    ''' </summary>
    Private Sub Chk4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk4.CheckedChanged
        If Chk4.Checked = True Then
            txtqty4.Text = 0
            txtid4.Text = 1
            txtqty4.Enabled = True
        Else
            txtid4.Text = 0
            txtqty4.Text = 0
            txtqty4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for pair 5.
    ''' </summary>
    Private Sub chk5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk5.CheckedChanged
        If chk5.Checked = True Then
            txtqty5.Text = 0
            txtid5.Text = 1
            txtqty5.Enabled = True
        Else
            txtid5.Text = 0
            txtqty5.Text = 0
            txtqty5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for pair 6.
    ''' </summary>
    Private Sub chk6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk6.CheckedChanged
        If chk6.Checked = True Then
            txtqty6.Text = 0
            txtid6.Text = 1
            txtqty6.Enabled = True
        Else
            txtid6.Text = 0
            txtqty6.Text = 0
            txtqty6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for pair 7.
    ''' </summary>
    Private Sub chk7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk7.CheckedChanged
        If chk7.Checked = True Then
            txtqty7.Text = 0
            txtid7.Text = 1
            txtqty7.Enabled = True
        Else
            txtid7.Text = 0
            txtqty7.Text = 0
            txtqty7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Chk1, for pair 8, the last item and quantity columns written by save.
    ''' </summary>
    Private Sub chk8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk8.CheckedChanged
        If chk8.Checked = True Then
            txtqty8.Text = 0
            txtid8.Text = 1
            txtqty8.Enabled = True
        Else
            txtid8.Text = 0
            txtqty8.Text = 0
            txtqty8.Enabled = False
        End If
    End Sub
End Class
