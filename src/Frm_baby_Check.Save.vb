' Saves a newborn check form to the database and looks up the book and baby records that fill it.
' AutoNumber derives the next bill number from the highest existing one for the current book.
' save_item writes the detail row in AP_Baby_Check_list keyed by that bill number, and save writes
' the summary row in AP_Baby_Check for the book and office. Both writers replace existing rows by
' deleting and re-inserting, and save_item then patches place and moving-service columns with
' UPDATEs. Lookups share the Book_id and Baby_id filter strings: a handler sets them, LoadData_BK
' fills txtBook_Id, and LoadData_Baby reads the birth record for that book id.
Imports ADODB
Partial Public Class Frm_baby_Check
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil; every quoted value in this file passes through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Builds the next bill number as book id, a dash and a five-digit sequence, based on the
    ''' highest bill already stored for the same book.
    ''' </summary>
    Private Sub AutoNumber()
        Dim rsauto As Recordset = New ADODB.Recordset
        ' Bill_no is text, so DESC is a string sort; the five-digit zero padding keeps that order
        ' the same as numeric order for sequences up to 99999.
        Call LoadRs("SELECT top 1 Bill_no from AP_Baby_Check_list  where    Book_id=N'" & SqlText(txtBook_Id.Text) & "'  Order by Bill_no DESC", rsauto)
        Dim eStock As String
        If rsauto.RecordCount <> 0 Then
            ' The sequence is read from character 14 onward, which matches the bill layout only
            ' when the book id and dash take the first 13 characters; e.g. a tail of "00042" gives
            ' Val 42, plus 1, formatted "00043". A non-numeric tail gives Val 0 and so "00001".
            eStock = Format((Val(Mid(rsauto("Bill_no").Value, 14, 18)) + 1), "00000")
        Else
            ' First check for this book starts the sequence at 1.
            eStock = "00001"
        End If
        txtBill_no.Text = txtBook_Id.Text + "-" + Trim(eStock.ToString)
    End Sub

    ''' <summary>
    ''' Writes the detail row for txtBill_no, replacing any row with that bill number, then sets the
    ''' health-service and moving-service columns with follow-up UPDATEs on the same bill number.
    ''' </summary>
    Private Sub save_item()
        Dim rsauto As Recordset = New ADODB.Recordset
        ' The lookup fills the shared rs recordset, not the local rsauto; the branch below tests
        ' rs.
        Call LoadRs("SELECT Bill_no FROM    AP_Baby_Check_list WHERE Bill_no = '" & SqlText(txtBill_no.Text) & "'", rs)
        If rs.RecordCount = 0 Then
            ' New bill: one INSERT with every form field. The date is sent as yyyy-MM-dd, Get_date
            ' comes from the server clock, and CDbl on the weight raises an error before Execute
            ' runs if the text is not a number.
            Conn.Execute("INSERT INTO   AP_Baby_Check_list (Bill_no, Vaccin_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby, Baby_Name,M_Name,  Baby_State_id,Baby_State,Baby_State_com, Weight,Eyes_id, Eyes, Eyes_Com,Navel_id,Navel, Navel_Com,Urine_id,Urine,Urine_Com,Excrements_id, Excrements,Excrements_Com,Mother_Powdered_id, Mother_Powdered,Baby_Eat_Mailk,Place_id, Place, Remark,Office, Stff_Id, Get_date, lst_usr, Pc_nm)  VALUES('" & SqlText(txtBill_no.Text) & "'," _
                & " '" & Format(txt_dt.Value, "yyyy-MM-dd") & "'," _
                & " N'" & SqlText(txtBook_Id.Text) & "'," _
                & " N'" & SqlText(txtbaby_id.Text) & "'," _
                & " N'" & SqlText(txtBar_Code.Text) & "'," _
                & " N'" & SqlText(txtBaby_Barcode.Text) & "'," _
                & " N'" & SqlText(txt_Baby_Name.Text) & "'," _
                & " N'" & SqlText(txtName.Text) & "'," _
                & " N'" & SqlText(txtBaby_State_id.Text) & "'," _
                & " N'" & SqlText(txtBaby_State.Text) & "'," _
                & " N'" & SqlText(txtBaby_State_Comment.Text) & "'," _
                & " " & CDbl(txtWeight.Text) & "," _
                & " N'" & SqlText(txtEyes_ID.Text) & "'," _
                & " N'" & SqlText(txtEyes.Text) & "'," _
                & " N'" & SqlText(txtEyes_Comment.Text) & "'," _
                & " N'" & SqlText(txtNavel_id.Text) & "'," _
                & " N'" & SqlText(txtNavel.Text) & "'," _
                & " N'" & SqlText(txtNavel_Comment.Text) & "'," _
                & " N'" & SqlText(txtUrine_id.Text) & "'," _
                & " N'" & SqlText(txtUrine.Text) & "'," _
                & " N'" & SqlText(txtUrine_Comment.Text) & "'," _
                & " N'" & SqlText(txtExcrements_Id.Text) & "'," _
                & " N'" & SqlText(txtExcrements.Text) & "'," _
                & " N'" & SqlText(txtExcrements_Comment.Text) & "'," _
                & " N'" & SqlText(txtMother_Powdered_ID.Text) & "'," _
                & " N'" & SqlText(txtMother_Powdered.Text) & "'," _
                & " " & IIf(chk_EatMil1.Checked = True, 1, 0) & "," _
                & " N'" & SqlText(txt_Place_ID.Text) & "'," _
                & " N'" & SqlText(txt_Place.Text) & "'," _
                & " N'" & SqlText(txtrematk.Text) & "'," _
                & " N'" & SqlText(MDST) & "'," _
                & " '" & SqlText(txtStff_Id.Text) & "'," _
                & " Getdate()," _
                & " N'" & SqlText(MUserName) & "'," _
                & " '" & SqlText(MDServerName) & "')")
        Else
            ' The weight is converted before the delete, so a non-numeric weight stops the save
            ' while the old row still exists.
            Dim dWeight As Double = CDbl(txtWeight.Text)
            ' Replace is done as delete then re-insert with the same column list as the new-bill
            ' branch.
            Conn.Execute("delete from AP_Baby_Check_list WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'")
            Conn.Execute("INSERT INTO   AP_Baby_Check_list (Bill_no, Vaccin_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby, Baby_Name,M_Name,  Baby_State_id,Baby_State,Baby_State_com, Weight,Eyes_id, Eyes, Eyes_Com,Navel_id,Navel, Navel_Com,Urine_id,Urine,Urine_Com,Excrements_id, Excrements,Excrements_Com,Mother_Powdered_id, Mother_Powdered,Baby_Eat_Mailk, Place_id,Place, Remark,Office, Stff_Id, Get_date, lst_usr, Pc_nm)  VALUES('" & SqlText(txtBill_no.Text) & "'," _
              & " '" & Format(txt_dt.Value, "yyyy-MM-dd") & "'," _
              & " N'" & SqlText(txtBook_Id.Text) & "'," _
              & " N'" & SqlText(txtbaby_id.Text) & "'," _
              & " N'" & SqlText(txtBar_Code.Text) & "'," _
              & " N'" & SqlText(txtBaby_Barcode.Text) & "'," _
              & " N'" & SqlText(txt_Baby_Name.Text) & "'," _
              & " N'" & SqlText(txtName.Text) & "'," _
              & " N'" & SqlText(txtBaby_State_id.Text) & "'," _
              & " N'" & SqlText(txtBaby_State.Text) & "'," _
              & " N'" & SqlText(txtBaby_State_Comment.Text) & "'," _
              & " " & dWeight & "," _
              & " N'" & SqlText(txtEyes_ID.Text) & "'," _
              & " N'" & SqlText(txtEyes.Text) & "'," _
              & " N'" & SqlText(txtEyes_Comment.Text) & "'," _
              & " N'" & SqlText(txtNavel_id.Text) & "'," _
              & " N'" & SqlText(txtNavel.Text) & "'," _
              & " N'" & SqlText(txtNavel_Comment.Text) & "'," _
              & " N'" & SqlText(txtUrine_id.Text) & "'," _
              & " N'" & SqlText(txtUrine.Text) & "'," _
              & " N'" & SqlText(txtUrine_Comment.Text) & "'," _
              & " N'" & SqlText(txtExcrements_Id.Text) & "'," _
              & " N'" & SqlText(txtExcrements.Text) & "'," _
              & " N'" & SqlText(txtExcrements_Comment.Text) & "'," _
              & " N'" & SqlText(txtMother_Powdered_ID.Text) & "'," _
              & " N'" & SqlText(txtMother_Powdered.Text) & "'," _
              & " " & IIf(chk_EatMil1.Checked = True, 1, 0) & "," _
              & " N'" & SqlText(txt_Place_ID.Text) & "'," _
              & " N'" & SqlText(txt_Place.Text) & "'," _
              & " N'" & SqlText(txtrematk.Text) & "'," _
              & " N'" & SqlText(MDST) & "'," _
              & " '" & SqlText(txtStff_Id.Text) & "'," _
              & " Getdate()," _
              & " N'" & SqlText(MUserName) & "'," _
              & " '" & SqlText(MDServerName) & "')")
        End If

        ' The place name chooses which ID and combo pair goes into Health_Service_id and
        ' Health_Service; a place text matching none of the five names leaves both columns as the
        ' INSERT left them.
        If txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Health_Service_id=N'" & SqlText(txtcenter_ID.Text) & "', Health_Service=N'" & SqlText(Cmb_Center.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ໂຮງໝໍເມືອງ" Then
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Health_Service_id=N'" & SqlText(txt_Dist_id.Text) & "', Health_Service=N'" & SqlText(Cmb_HDist.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ສຸກສາລາ" Then
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Health_Service_id=N'" & SqlText(txtHealth_ID.Text) & "', Health_Service=N'" & SqlText(Cmb_Health.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ" Then
            ' For this place only the free-text location is stored; Health_Service_id is not
            ' touched.
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Health_Service=N'" & SqlText(txtLocat.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Health_Service_id=N'" & SqlText(txtProv_id.Text) & "', Health_Service=N'" & SqlText(Cmb_Prov.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        End If
        ' Runs on every save, so unchecking the box on a re-save clears an earlier moving service
        ' back to 0 and NULL.
        If Chk_LBLocat.Checked = True Then
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Moving_Service_id=1,Moving_Service=N'" & SqlText(txtLocat.Text) & "' WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Baby_Check_list SET  Moving_Service_id=0,Moving_Service=NULL WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        End If
    End Sub
    ''' <summary>
    ''' Writes the summary row for the book in AP_Baby_Check. It is keyed by Book_id plus office
    ''' rather than bill number, so each save leaves this book and office with one row holding the
    ''' latest form values.
    ''' </summary>
    Private Sub save()
        Dim rsauto As Recordset = New ADODB.Recordset
        ' Reuses the shared rs recordset; the filter includes the office held in MDST.
        Call LoadRs("SELECT Bill_no FROM    AP_Baby_Check WHERE Book_id = '" & SqlText(txtBook_Id.Text) & "' AND  AP_Baby_Check.office=N'" & SqlText(MDST) & "'", rs)
        If rs.RecordCount = 0 Then
            ' Unlike save_item, weight is stored as quoted text with no CDbl, and the _id and
            ' comment columns are not written here.
            Conn.Execute("INSERT INTO   AP_Baby_Check (Bill_no, Vaccin_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby, Baby_Name,M_Name, Baby_State, Weight, Eyes, Navel, Urine, Excrements, Mother_Powdered, Place, Remark,Office, Stff_Id, Get_date, lst_usr, Pc_nm)  VALUES('" & SqlText(txtBill_no.Text) & "'," _
                & " '" & Format(txt_dt.Value, "yyyy-MM-dd") & "'," _
                & " N'" & SqlText(txtBook_Id.Text) & "'," _
                & " N'" & SqlText(txtbaby_id.Text) & "'," _
                & " N'" & SqlText(txtBar_Code.Text) & "'," _
                & " N'" & SqlText(txtBaby_Barcode.Text) & "'," _
                & " N'" & SqlText(txt_Baby_Name.Text) & "'," _
                & " N'" & SqlText(txtName.Text) & "'," _
                & " N'" & SqlText(txtBaby_State.Text) & "'," _
                & " N'" & SqlText(txtWeight.Text) & "'," _
                & " N'" & SqlText(txtEyes.Text) & "'," _
                & " N'" & SqlText(txtNavel.Text) & "'," _
                & " N'" & SqlText(txtUrine.Text) & "'," _
                & " N'" & SqlText(txtExcrements.Text) & "'," _
                & " N'" & SqlText(txtMother_Powdered.Text) & "'," _
                & " N'" & SqlText(txt_Place.Text) & "'," _
                & " N'" & SqlText(txtrematk.Text) & "'," _
               & " N'" & SqlText(MDST) & "'," _
                & " '" & SqlText(txtStff_Id.Text) & "'," _
                & " Getdate()," _
                & " N'" & SqlText(MUserName) & "'," _
                & " '" & SqlText(MDServerName) & "')")
        Else
            ' Removes every row for this book and office before inserting the current one.
            Conn.Execute("delete from AP_Baby_Check WHERE Book_id= '" & SqlText(txtBook_Id.Text) & "' AND  AP_Baby_Check.office=N'" & SqlText(MDST) & "'")
            Conn.Execute("INSERT INTO   AP_Baby_Check (Bill_no, Vaccin_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby, Baby_Name,M_Name, Baby_State, Weight, Eyes, Navel, Urine, Excrements, Mother_Powdered, Place, Remark,Office, Stff_Id, Get_date, lst_usr, Pc_nm)  VALUES('" & SqlText(txtBill_no.Text) & "'," _
              & " '" & Format(txt_dt.Value, "yyyy-MM-dd") & "'," _
              & " N'" & SqlText(txtBook_Id.Text) & "'," _
              & " N'" & SqlText(txtbaby_id.Text) & "'," _
              & " N'" & SqlText(txtBar_Code.Text) & "'," _
              & " N'" & SqlText(txtBaby_Barcode.Text) & "'," _
              & " N'" & SqlText(txt_Baby_Name.Text) & "'," _
              & " N'" & SqlText(txtName.Text) & "'," _
              & " N'" & SqlText(txtBaby_State.Text) & "'," _
              & " N'" & SqlText(txtWeight.Text) & "'," _
              & " N'" & SqlText(txtEyes.Text) & "'," _
              & " N'" & SqlText(txtNavel.Text) & "'," _
              & " N'" & SqlText(txtUrine.Text) & "'," _
              & " N'" & SqlText(txtExcrements.Text) & "'," _
              & " N'" & SqlText(txtMother_Powdered.Text) & "'," _
              & " N'" & SqlText(txt_Place.Text) & "'," _
              & " N'" & SqlText(txtrematk.Text) & "'," _
               & " N'" & SqlText(MDST) & "'," _
              & " '" & SqlText(txtStff_Id.Text) & "'," _
              & " Getdate()," _
              & " N'" & SqlText(MUserName) & "'," _
              & " '" & SqlText(MDServerName) & "')")
        End If
    End Sub

    ''' <summary>
    ''' Wired to txtrematk.TextChanged, not to a place field; the body is empty, so editing the
    ''' remark triggers nothing.
    ''' </summary>
    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged


    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Enter in the barcode box runs the lookup chain: book by barcode, then birth record by the
    ''' book id found.
    ''' </summary>
    Private Sub txtBar_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                ' Book_id is a shared WHERE fragment starting with " AND ", read by LoadData_BK.
                Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
                ' Cleared first so a book id from an earlier lookup cannot survive when this
                ' barcode matches no book.
                txtBook_Id.Text = ""
                LoadData_BK()
                ' Baby_id is built from txtBook_Id after LoadData_BK has run: the book's Bill_no,
                ' or empty when no book has the code.
                Baby_id = " AND AP_Brith_Data_list.Book_id=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_Baby()
                ' Selecting the text lets the next scan or typed code replace it in one go;
                ' LoadData_Baby may already have rewritten it from the birth record.
                txtBar_Code.SelectAll()

        End Select
    End Sub

    Private Sub txtBar_Code_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBar_Code.TextChanged

    End Sub

    Private Sub txt_Mobile_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label20_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txt_Position_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label15_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txt_Baby_Move_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label17_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txt_Anaemic_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label11_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Next-day text box is editable only while the box is checked.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
        Else
            txt_Next_Day.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Picks a book from the FrmBaby_item dialog, then runs the same book and baby lookups as a
    ''' barcode scan.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        FrmBaby_item.ShowDialog()
        ' An empty CustID after the dialog closes is taken as no selection. LoadData_Baby later
        ' sets CustID to the mother's name, so it is not empty after a successful load.
        If CustID = "" Then
            txtBook_Id.Focus()
        Else
            txtBook_Id.Text = MDCusID
            ' The book filter uses CustID while the text box gets MDCusID, and Baby_id is then
            ' built from whatever txtBook_Id holds after LoadData_BK.
            Book_id = " AND AP_Books.Bill_no=N'" & SqlText(CustID) & "'"
            LoadData_BK()
            Baby_id = " AND AP_Brith_Data_list.Book_id=N'" & SqlText(txtBook_Id.Text) & "'"
            LoadData_Baby()
        End If
    End Sub
    ''' <summary>
    ''' Loads the birth record matching the Baby_id filter. Exactly one match fills the form,
    ''' several open the chooser group, and none leaves the fields as they were.
    ''' </summary>
    Private Sub LoadData_Baby()
        Dim rs As Recordset = New ADODB.Recordset
        ' WHERE 1=1 lets Baby_id be appended as an " AND ..." fragment, or be empty.
        Call LoadRs(" SELECT   * from AP_Brith_Data_list  WHERE 1=1 " & Baby_id & "  ", rs)
        ' With one match the form fields, including txtBook_Id and txtBar_Code, are overwritten
        ' from the record.
        If rs.RecordCount = 1 Then
            GroupBox1.Visible = False
            txtBook_Id.Text = rs("Book_id").Value.ToString
            txtbaby_id.Text = rs("Baby_ID").Value.ToString
            txtName.Text = rs("M_Name").Value.ToString
            txtBar_Code.Text = rs("Bar_Code").Value.ToString
            txtBaby_Barcode.Text = rs("Bar_Code_Baby").Value.ToString
            txt_Baby_Name.Text = rs("Baby_Name").Value.ToString
            CustID = rs("M_Name").Value.ToString
        ElseIf rs.RecordCount > 1 Then
            GroupBox1.Visible = True
            txtbaby_id.Text = ""
            txtBaby_Barcode.Text = ""
            loaddata_FG2()
        Else
            GroupBox1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Fills the same fields as LoadData_Baby's single-match case, but takes the first row whenever
    ''' any row matches and never changes GroupBox1's visibility.
    ''' </summary>
    Private Sub LoadData_Baby_from_FG2()
        Dim rs As Recordset = New ADODB.Recordset
        Call LoadRs(" SELECT   * from AP_Brith_Data_list  WHERE 1=1 " & Baby_id & "  ", rs)
        If rs.RecordCount <> 0 Then

            txtBook_Id.Text = rs("Book_id").Value.ToString
            txtbaby_id.Text = rs("Baby_ID").Value.ToString
            txtName.Text = rs("M_Name").Value.ToString
            txtBar_Code.Text = rs("Bar_Code").Value.ToString
            txtBaby_Barcode.Text = rs("Bar_Code_Baby").Value.ToString
            CustID = rs("M_Name").Value.ToString
            txt_Baby_Name.Text = rs("Baby_Name").Value.ToString
        End If
    End Sub
End Class
