' Records a mother's check-up visit against a registered book. Load chooses the list of places
' from the user's permission, then either clears the form through Addnew or fills it from a stored
' record through LoadData. Entering a book number or bar code, or picking a customer, puts a
' filter in the shared Book_id. LoadData_BK then fills the mother's details and proposes the next
' bill number through AutoNumber. Choosing a place shows the matching service combo, and picking a
' service in it fills a hidden id box. Saving writes one row per book to AP_Mom_Check and one row
' per bill to AP_Mom_Check_list, then adds the service and moving-service details by separate
' updates.
Imports ADODB

Public Class Frm_Mom_Check
    ''' <summary>
    ''' Form-level recordset shared by the place and service lookup handlers and by save and
    ''' save_item; several handlers pass it to LoadRs in turn, so read it straight after the query
    ''' that filled it.
    ''' </summary>
    Dim rs As New Recordset

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Addnew()
    End Sub
    ''' <summary>
    ''' Clears the form for a new visit. Setting SelectedIndex to 0 needs the combo to already hold
    ''' items, because a ComboBox with no items throws on index 0; Load fills txt_Place before
    ''' calling this. Setting txt_Place's index also fires txtPlace_SelectedIndexChanged, which
    ''' refreshes the place id and the visible service combo.
    ''' </summary>
    Private Sub Addnew()

        txtBlood_Pressure.SelectedIndex = 0
        txtBlood_Pressure2.SelectedIndex = 0
        txtUterus_Position.SelectedIndex = 0
        txtUterus_Hole.Text = ""
        txtWatering.Text = ""
        txtrematk.Text = ""
        txtBreast_Milk.SelectedIndex = 0

        txtBar_Code.Text = ""
        txt_Place.SelectedIndex = 0
        txtBook_Id.Text = "" : txtName.Text = ""


        ' Staff fields always start as the logged-in user, not as a stored value.
        txtStff_Id.Text = MUserID : txtStff_NmL.Text = MUserName
        ' The bill number stays read-only and empty here; AutoNumber fills it once a book is
        ' loaded, or when BtnSave runs.
        txtBill_no.Enabled = False : txtBill_no.Text = ""


        ' An empty MWorkSetting falls back to today. Any other value is converted to a date for
        ' the picker, so it must hold a parseable date.
        If MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else
            txt_dt.Value = MWorkSetting
        End If

    End Sub

    ''' <summary>
    ''' Permission 2 or 3 lists places with Locat_ID above 1, permission 4 or 5 lists those above 2,
    ''' and any other value lists those below 2. Ticking RadioButton2 on the login form forces
    ''' permission 2 before the choice is made.
    ''' </summary>
    Private Sub Frm_Birth_Data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FrmLogin.RadioButton2.Checked = True Then
            Mpermiss_ID = 2
        End If

        If Mpermiss_ID = 2 Or Mpermiss_ID = 3 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck where  Locat_ID > 1  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        ElseIf Mpermiss_ID = 4 Or Mpermiss_ID = 5 Then

            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck  where Locat_ID > 2  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        Else
            txt_Place.Enabled = True
            txt_Place.Items.Clear()
            load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID <2   ORDER BY Locat_ID ", "Locat_nm", txt_Place)

            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        End If

        ' In new mode Addnew runs only after the place list is filled, which its index resets
        ' need. In both modes, ticking CheckBox1 on the login form replaces the list with places
        ' above id 2, whatever the permission.
        If EditActive = False Then
            Addnew()
            If FrmLogin.CheckBox1.Checked = True Then
                txt_Place.Enabled = True
                txt_Place.Items.Clear()
                load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   ORDER BY Locat_ID ", "Locat_nm", txt_Place)

                If txt_Place.Items.Count > 0 Then
                    txt_Place.SelectedIndex = 0
                End If
            End If

        Else
            If FrmLogin.CheckBox1.Checked = True Then
                txt_Place.Enabled = True
                txt_Place.Items.Clear()
                load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   ORDER BY Locat_ID ", "Locat_nm", txt_Place)

                If txt_Place.Items.Count > 0 Then
                    txt_Place.SelectedIndex = 0
                End If
            End If
            ' The staff fields are reset to the current user first; LoadData then overwrites them
            ' with the stored Stff_Id only when the record is found.
            txtStff_Id.Text = MUserID : txtStff_NmL.Text = MUserName
            LoadData()
        End If
    End Sub

    ''' <summary>
    ''' Reads the visit whose bill number equals SaleID, joined to its book. When no row matches,
    ''' every field keeps the value Load gave it and the bill box stays empty.
    ''' </summary>
    Private Sub LoadData()
        Dim nrs As New Recordset
        txtBill_no.Enabled = False

        LoadRs("SELECT     AP_Mom_Check_list.Bill_no, AP_Mom_Check_list.Vaccin_Date, AP_Mom_Check_list.Book_id, AP_Mom_Check_list.Bar_Code, " & _
                "AP_Mom_Check_list.M_Name,AP_Mom_Check_list.Health_Service,    AP_Mom_Check_list.Moving_Service,AP_Mom_Check_list.Moving_Service_id," & _
                "AP_Mom_Check_list.Blood_Pressure, AP_Mom_Check_list.Uterus_Position, AP_Mom_Check_list.Uterus_Hole, AP_Mom_Check_list.Watering, AP_Mom_Check_list.Breast_Milk, " & _
                "         AP_Mom_Check_list.Place, AP_Mom_Check_list.Remark, AP_Mom_Check_list.Stff_Id, AP_Mom_Check_list.Get_date, AP_Mom_Check_list.lst_usr, AP_Mom_Check_list.Pc_nm, " & _
                "    AP_Mom_Check_list.cnt, AP_Books.Mobile1  " & _
                " FROM         AP_Mom_Check_list INNER JOIN" & _
                "               AP_Books ON AP_Mom_Check_list.Book_id = AP_Books.Bill_no WHERE    AP_Mom_Check_list.Bill_no='" & SqlText(SaleID) & "' ", nrs)
        If nrs.RecordCount <> 0 Then
            txtBill_no.Text = nrs.Fields("Bill_no").Value.ToString
            txt_dt.Value = nrs.Fields("Vaccin_Date").Value
            txtBook_Id.Text = nrs.Fields("Book_id").Value.ToString
            txtBar_Code.Text = nrs.Fields("Bar_Code").Value.ToString
            txtName.Text = nrs.Fields("M_Name").Value.ToString
            txt_Place.Text = nrs.Fields("Place").Value.ToString
            txtBlood_Pressure.Text = nrs.Fields("Blood_Pressure").Value.ToString
            txtUterus_Position.Text = nrs.Fields("Uterus_Position").Value.ToString
            txtUterus_Hole.Text = nrs.Fields("Uterus_Hole").Value.ToString
            txtWatering.Text = nrs.Fields("Watering").Value.ToString
            txtBreast_Milk.Text = nrs.Fields("Breast_Milk").Value.ToString
            txtrematk.Text = nrs.Fields("Remark").Value.ToString
            txtStff_Id.Text = nrs.Fields("Stff_Id").Value.ToString
            ' Health_Service is loaded into Cmb_Health whatever place was stored, because
            ' save_item writes the selected service name of any place into that one column.
            Cmb_Health.Text = nrs.Fields("Health_Service").Value.ToString
            txtLocat.Text = nrs.Fields("Moving_Service").Value.ToString
            ' Mirrors save_item: Moving_Service_id 1 means the box was ticked and Moving_Service
            ' holds its text. Any other id unticks the box and blanks txtLocat.
            If nrs.Fields("Moving_Service_id").Value.ToString = 1 Then
                Chk_LBLocat.Checked = True
            Else
                Chk_LBLocat.Checked = False
                txtLocat.Text = ""
            End If

        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunBarcode()
    End Sub


    ''' <summary>
    ''' Builds a random 13-digit code in the EAN-13 form: twelve random digits plus a check digit.
    ''' Codes already used by a book in AP_Books are rejected and replaced by a fresh one.
    ''' </summary>
    Private Sub RunBarcode()
        Dim c0, c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, bCode As String
        Dim K As Integer
        Dim CheckDigit As Integer
        Dim EvenTotal As Long
        Dim OddTotal As Long
        Dim Total As Object
        Randomize()
        ' Int(Rnd() * 10) gives 0 to 9, stored as a one-character string, so bCode is twelve
        ' characters after the concatenation.
        c0 = Int(Rnd() * 10)
        c1 = Int(Rnd() * 10)
        c2 = Int(Rnd() * 10)
        c3 = Int(Rnd() * 10)
        c4 = Int(Rnd() * 10)
        c5 = Int(Rnd() * 10)
        c6 = Int(Rnd() * 10)
        c7 = Int(Rnd() * 10)
        c8 = Int(Rnd() * 10)
        c9 = Int(Rnd() * 10)
        c10 = Int(Rnd() * 10)
        c11 = Int(Rnd() * 10)
        bCode = c0 & c1 & c2 & c3 & c4 & c5 & c6 & c7 & c8 & c9 & c10 & c11
        '*If the number of digits is odd, start with the first digit
        '*If the number of digits is even, start with the second digit
        For K = 2 To 12 Step 2
            'CREATE EVEN TOTAL
            EvenTotal = EvenTotal + Val(Mid(bCode, K, 1))
        Next K
        ' Positions 1, 3, …, 11 count once; positions 2, 4, …, 12, summed above, are multiplied by
        ' 3 below.
        For K = 1 To 11 Step 2
            'CREATE ODD TOTAL
            OddTotal = OddTotal + Val(Mid(bCode, K, 1))
        Next K
        EvenTotal = EvenTotal * 3
        Total = OddTotal + EvenTotal
        'CALCULATE THE CHECK DIGIT
        CheckDigit = Total Mod 10
        ' A total that is a multiple of 10 keeps check digit 0 rather than 10, so the digit is
        ' always a single character.
        If CheckDigit > 0 Then CheckDigit = 10 - CheckDigit
        bCode = bCode & CheckDigit
        'CHECK THAT CHECK DIGIT IS CORRECT
        If CheckDigit <> Mid(bCode, 13, 1) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ" & ChrW(172) & "ສັ່ງປະຕິບັດບໍ່ສາມາດ" & ChrW(172) & _
                   "ນຳໃຊ້ໄດ້, ກະລຸ" & ChrW(172) & "າສັ່ງໃໝ່ !")
        Else
            txtBar_Code.Text = bCode
            If bCode = "0" Then
                txtBar_Code.Text = ""
                RunBarcode()

            End If
            ' If any book already carries this code, the box is cleared and RunBarcode calls
            ' itself for a new random code, repeating until it finds one no book uses.
            Dim rsChkCode As New Recordset
            LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & bCode & "'", rsChkCode)
            If rsChkCode.RecordCount <> 0 Then
                txtBar_Code.Text = ""
                RunBarcode()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lets only character codes 48 to 57 (the digits 0 to 9) and Backspace through; Keys.Back is
    ''' 8, the same as the backspace character. Any other key is marked handled and never reaches
    ''' the box.
    ''' </summary>
    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        If (KeyAscii < 48 OrElse KeyAscii > 57) _
            AndAlso (KeyAscii <> System.Windows.Forms.Keys.Back) Then

            e.Handled = True

        End If

    End Sub

    Private Sub txt_Age_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Key code 13 is Enter. The book number becomes an AND clause in the shared Book_id, which
    ''' LoadData_BK appends to its query.
    ''' </summary>
    Private Sub txtBook_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown

        Select Case e.KeyCode
            Case Is = 13
                Book_id = " AND AP_Books.Bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_BK()
        End Select

    End Sub


    ''' <summary>
    ''' Loads the book first, because LoadData_BK sets CustID; the visit count runs only when that
    ''' value is non-empty.
    ''' </summary>
    Private Sub loaddata_Cust()
        LoadData_BK()

        If CustID <> "" Then
            LoadData_Count()
        End If

    End Sub

    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged

    End Sub
    ''' <summary>
    ''' Fills the mother's details from the first book matching Book_id. "WHERE 1=1" lets Book_id
    ''' start with AND, and an empty Book_id matches every book. With no match the fields keep their
    ''' text, but AutoNumber still runs on whatever txtBook_Id holds.
    ''' </summary>
    Private Sub LoadData_BK()
        Dim rs As New Recordset
        Dim str As String
        str = " SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm " & _
                " FROM         dbo.AP_Books INNER JOIN " & _
                " dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID  WHERE 1=1 " & Book_id & "  "
        LoadRs(str, rs)

        If rs.RecordCount <> 0 Then
            txtBook_Id.Text = rs.Fields("Bill_no").Value.ToString
            txtName.Text = rs.Fields("Cust_nm").Value.ToString
            txtBar_Code.Text = rs.Fields("Bar_Code").Value.ToString
            ' CustID receives the customer name, and LoadData_Count later counts AP_Check rows by
            ' that value.
            AllUser.CustID = rs.Fields("Cust_nm").Value.ToString
        End If

        ' The bill number is recomputed for the loaded book on every lookup.
        AutoNumber()
        AutoNumbe_Baby()
    End Sub

    ''' <summary>
    ''' Finds which visit this is by counting the earlier AP_Check rows for CustID and adding 1.
    ''' Example: two earlier rows give Count_K 3, which selects index 3 in txt_TimeTh.
    ''' </summary>
    Private Sub LoadData_Count()
        Dim nrs As New Recordset
        LoadRs(" SELECT Count(TimeTh) As TimeTh From AP_Check  WHERE 1=1 AND  Cust_id=N'" & SqlText(CustID) & "' ", nrs)
        If nrs.RecordCount <> 0 Then
            Count_K = CDbl(nrs.Fields("TimeTh").Value.ToString) + 1

            If Count_K < 6 Then
                If Count_K = 1 Then
                    txt_TimeTh.SelectedIndex = 1
                ElseIf Count_K = 2 Then
                    txt_TimeTh.SelectedIndex = 2
                ElseIf Count_K = 3 Then
                    txt_TimeTh.SelectedIndex = 3
                ElseIf Count_K = 4 Then
                    txt_TimeTh.SelectedIndex = 4
                ElseIf Count_K = 5 Then
                    txt_TimeTh.SelectedIndex = 5
                End If

            Else
                ' A sixth or later visit is refused: a message is shown and the form is cleared
                ' through Addnew.
                MsgBox("ກະລຸນາກວດສອບການສັກຢາຂອງທ່ານຄືນໃໝ່")
                Addnew()
                Exit Sub
            End If

        End If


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
    ''' Refuses to save without a name or a book number and puts focus on the missing field.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If txtName.Text = "" Then
            MsgBox("ກະລຸນາເລືອກລູກຄ້າກ່ອນ !")
            txtName.Focus()
            Exit Sub
        ElseIf txtBook_Id.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !")
            txtBook_Id.Focus()
            Exit Sub
        End If

        If txtBill_no.Text = "" Then
            AutoNumber()
        End If
        ' In new mode the number is computed again even when one is shown, so it follows the
        ' latest Bill_no in place at the moment of saving. In edit mode the shown number is kept,
        ' so the same row is replaced.
        If EditActive = False Then
            AutoNumber()
        End If
        ' save writes the per-book summary; save_item writes the per-bill row, and its follow-up
        ' updates need that row to exist. Setting EditActive afterwards makes later clicks rewrite
        ' this bill instead of numbering a new one.
        save()
        save_item()
        EditActive = True
        MsgBox("Save complete!")
    End Sub


    ''' <summary>
    ''' Builds the next bill number as book number, dash and a five-digit count, based on the
    ''' highest existing bill for this office and book. The zero padding keeps text order equal to
    ''' number order up to 99999; past that, Format gives six digits.
    ''' </summary>
    Private Sub AutoNumber()
        Dim rs As New Recordset
        Dim str As String
        LoadRs("SELECT top 1 Bill_no from AP_Mom_Check_list  where office=N'" & SqlText(MDST) & "' and Book_id=N'" & SqlText(txtBook_Id.Text) & "'  Order by Bill_no DESC", rs)
        If rs.RecordCount <> 0 Then
            ' The five-digit suffix follows the book id and its dash. Example: "AB123456-00007"
            ' gives "00007", Val makes 7, and Format gives "00008".
            str = Format(Val(Mid(rs.Fields("Bill_no").Value, Len(txtBook_Id.Text) + 2)) + 1, "00000")
        Else
            ' The first visit for a book in this office gets suffix 00001, for example
            ' "AB123456-00001".
            str = "00001"
        End If


        txtBill_no.Text = txtBook_Id.Text & "-" & Trim(str.ToString)
    End Sub

    ''' <summary>
    ''' Writes the per-bill row in AP_Mom_Check_list, then sets its service and moving-service
    ''' columns by separate UPDATEs keyed on the same bill number.
    ''' </summary>
    Private Sub save_item()
        Dim rses As Recordset
        rses = rs
        MDConnection.LoadRs("SELECT Bill_no FROM    AP_Mom_Check_list WHERE Bill_no = '" & SqlText(txtBill_no.Text) & "'", rs)
        If rses.RecordCount = 0 Then

            ' Vaccin_Date is sent as yyyy-MM-dd text; Get_date comes from the database server's
            ' clock through Getdate().
            Conn.Execute("INSERT INTO    AP_Mom_Check_list (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk,Place_id, Place, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm) " & _
                                  " VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & _
                                           SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtBlood_Pressure.Text) & "', N'" & _
                                           SqlText(txtUterus_Position.Text) & "', N'" & SqlText(txtUterus_Hole.Text) & "', N'" & SqlText(txtWatering.Text) & "', N'" _
                           & SqlText(txtBreast_Milk.Text) & "', N'" & SqlText(txt_Place_ID.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" _
                         & SqlText(txtStff_Id.Text) & "', N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")
        Else
            ' An existing row is replaced by a delete and then an insert. Health_Service and
            ' Moving_Service are absent from the insert, so they stay unset until the updates
            ' below write them.
            Conn.Execute("delete from AP_Mom_Check_list WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'")
            Conn.Execute("INSERT INTO    AP_Mom_Check_list (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk, Place_id,Place, Remark, Stff_Id, office,Get_date, lst_usr, Pc_nm) " & _
                         " VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & _
                           SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtBlood_Pressure.Text) & "', N'" & _
                           SqlText(txtUterus_Position.Text) & "', N'" & SqlText(txtUterus_Hole.Text) & "', N'" & SqlText(txtWatering.Text) & "', N'" _
                           & SqlText(txtBreast_Milk.Text) & "', N'" & SqlText(txt_Place_ID.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" _
                         & SqlText(txtStff_Id.Text) & "', N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")

        End If
        rses = Nothing

        ' Each named place takes its id and name from its own id box and combo. The home-or-other
        ' place stores only txtLocat's text and no id. A place matching none of these names leaves
        ' both service columns unset.
        If txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Health_Service_id=N'" & SqlText(txtcenter_ID.Text) & "', Health_Service=N'" & SqlText(Cmb_Center.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ໂຮງໝໍເມືອງ" Then
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Health_Service_id=N'" & SqlText(txt_Dist_id.Text) & "', Health_Service=N'" & SqlText(Cmb_HDist.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ສຸກສາລາ" Then
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Health_Service_id=N'" & SqlText(txtHealth_ID.Text) & "', Health_Service=N'" & SqlText(Cmb_Health.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ" Then
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Health_Service=N'" & SqlText(txtLocat.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")

        ElseIf txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Health_Service_id=N'" & SqlText(txtProv_id.Text) & "', Health_Service=N'" & SqlText(Cmb_Prov.Text) & "'WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        End If

        ' Ticked stores flag 1 with txtLocat's text; unticked stores 0 and NULL. LoadData reads
        ' the same flag back.
        If Chk_LBLocat.Checked = True Then
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Moving_Service_id=1,Moving_Service=N'" & SqlText(txtLocat.Text) & "' WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Mom_Check_list SET  Moving_Service_id=0,Moving_Service=NULL WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")

        End If

    End Sub

    ''' <summary>
    ''' Keeps one summary row per book in AP_Mom_Check, holding the latest saved visit. Unlike
    ''' save_item it has no Place_id and is keyed on Book_id rather than Bill_no.
    ''' </summary>
    Private Sub save()
        Dim rses As Recordset
        rses = rs
        MDConnection.LoadRs("SELECT Bill_no FROM    AP_Mom_Check WHERE Book_id = '" & SqlText(txtBook_Id.Text) & "'", rs)
        If rses.RecordCount = 0 Then

            Conn.Execute("INSERT INTO    AP_Mom_Check (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk, Place, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm) " & _
                                  " VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & _
                                           SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtBlood_Pressure.Text) & "', N'" & _
                                           SqlText(txtUterus_Position.Text) & "', N'" & SqlText(txtUterus_Hole.Text) & "', N'" & SqlText(txtWatering.Text) & "', N'" _
                           & SqlText(txtBreast_Milk.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" _
                         & SqlText(txtStff_Id.Text) & "', N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")
        Else
            ' Every row for the book is removed before the new one is inserted, so the table is
            ' left with a single row for this book.
            Conn.Execute("delete from AP_Mom_Check WHERE Book_id= '" & SqlText(txtBook_Id.Text) & "'")
            Conn.Execute("INSERT INTO    AP_Mom_Check (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk, Place, Remark, Stff_Id, office,Get_date, lst_usr, Pc_nm) " & _
                         " VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & _
                           SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtBlood_Pressure.Text) & "', N'" & _
                           SqlText(txtUterus_Position.Text) & "', N'" & SqlText(txtUterus_Hole.Text) & "', N'" & SqlText(txtWatering.Text) & "', N'" _
                           & SqlText(txtBreast_Milk.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" _
                         & SqlText(txtStff_Id.Text) & "', N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")

        End If
        rses = Nothing

    End Sub

    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Enter (key code 13) loads the book by bar code instead of by book number, through the same
    ''' Book_id filter and LoadData_BK.
    ''' </summary>
    Private Sub txtBar_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case e.KeyCode
            Case Is = 13
                Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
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
    ''' Opens the customer picker modally. When it leaves MDCusID empty, focus simply returns to the
    ''' book box; otherwise the book is loaded through LoadData_BK.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmCustomer_item.ShowDialog()
        If MDCusID = "" Then
            txtBook_Id.Focus()
        Else
            txtBook_Id.Text = MDCusID
            Book_id = " AND AP_Books.Bill_no=N'" & SqlText(CustID) & "'"
            LoadData_BK()
            txtBook_Id.Focus()
        End If
    End Sub


    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The birth date picker can be edited only while its check box is ticked.
    ''' </summary>
    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True

        Else
            txt_Birth_Date.Enabled = False
        End If
    End Sub

    Private Sub txtbaby_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Works out the next two-digit suffix for a baby id: characters from position 9 of the book's
    ''' latest Baby_ID, plus 1, padded to two digits, or "01" when the book has none. Example: a
    ''' latest id ending in "03" after eight characters gives "04".
    ''' </summary>
    Private Sub AutoNumbe_Baby()
        Dim rs As New Recordset
        Dim str As String
        LoadRs("SELECT top 1 Baby_ID from AP_Brith_Data where Book_id =N'" & SqlText(txtBook_Id.Text) & "' Order by Baby_ID DESC", rs)
        If rs.RecordCount <> 0 Then


            str = Format(Val(Mid(rs.Fields("Baby_ID").Value, 9, 10)) + 1, "00")
        Else
            str = "01"
        End If


    End Sub


    Private Sub txtPlace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged


        ' Copies the chosen place's Locat_ID into txt_Place_ID, which save_item stores as
        ' Place_id. If no location has this name, the old id is kept.
        LoadRs("Select *  From AP_Location_ForCheck Where   Locat_nm =N'" & SqlText(Trim(txt_Place.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txt_Place_ID.Text = Trim(rs.Fields("Locat_ID").Value)
        End If


        ' Each branch clears and refills its own combo. Setting index 0 fires that combo's
        ' SelectedIndexChanged, which fills the matching id box read by save_item. A place name
        ' not handled here leaves every control as it was.
        If txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Cmb_Prov.Items.Clear()
            load_Cmb(" SELECT ProV_nm FROM AP_Users_Item  where Prov_Id=N'" & SqlText(Prov_Id) & "'  ORDER BY ProV_id ", "ProV_nm", Cmb_Prov)
            If Cmb_Prov.Items.Count > 0 Then

                Cmb_Prov.SelectedIndex = 0
            End If

            Cmb_Prov.Visible = True
            ' Unticking fires Chk_LBLocat_CheckedChanged, which disables txtLocat, and makes
            ' save_item store moving-service flag 0.
            Chk_LBLocat.Checked = False
            Lab_Hdist.Visible = False
            Cmb_HDist.Visible = False
            Cmb_Health.Visible = False
            LBHS.Visible = False
            txtLocat.Visible = False

            Chk_LBLocat.Visible = False
            Cmb_Center.Visible = False

        ElseIf txt_Place.Text = "ໂຮງໝໍເມືອງ" Then

            Cmb_HDist.Items.Clear()

            ' Districts are limited to the user's province, plus whatever extra clause the shared
            ' Dist holds.
            load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlText(Trim(Prov_Id)) & "' " & Dist & "   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then
                Cmb_HDist.SelectedIndex = 0
            End If

            Chk_LBLocat.Checked = False
            Lab_Hdist.Visible = True
            Cmb_HDist.Visible = True
            LBHS.Visible = False
            txtLocat.Visible = False

            Chk_LBLocat.Visible = False
            Cmb_Center.Visible = False
            Cmb_Health.Visible = False
            Cmb_Prov.Visible = False

        ElseIf txt_Place.Text = "ສຸກສາລາ" Then
            ' Of the branches here, only this one shows Chk_LBLocat and txtLocat, so only with
            ' this place can a moving service be ticked and typed in.
            Cmb_Health.Items.Clear()
            load_Cmb(" SELECT *  FROM AP_Health_Service  Where 1=1 " & Location_Dist_id & " ORDER BY Heal_ID ", "Health_Name", Cmb_Health)
            If Cmb_Health.Items.Count > 0 Then
                Cmb_Health.SelectedIndex = 0
            End If

            Cmb_Health.Visible = True
            LBHS.Visible = True
            txtLocat.Visible = True
            Chk_LBLocat.Visible = True
            Lab_Hdist.Visible = False
            Cmb_HDist.Visible = False
            Cmb_Center.Visible = False
            Cmb_Prov.Visible = False
        ElseIf txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then
            Cmb_Center.Items.Clear()
            ' Central hospitals are limited to the current office's BK_ID.
            load_Cmb(" SELECT *  FROM AP_Location_Hos_Center where BK_ID='" & SqlText(MDST) & "'    ORDER BY Hos_id ", "Bk_nm", Cmb_Center)
            If Cmb_Center.Items.Count > 0 Then
                Cmb_Center.SelectedIndex = 0
            End If
            Chk_LBLocat.Checked = False
            Cmb_Center.Visible = True
            Cmb_Prov.Visible = False
            Lab_Hdist.Visible = False
            Cmb_HDist.Visible = False
            Cmb_Health.Visible = False
            LBHS.Visible = False
            txtLocat.Visible = False

            Chk_LBLocat.Visible = False
        End If
    End Sub

    Private Sub txtBreast_Milk_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBreast_Milk.SelectedIndexChanged

        ' Index 1 shows the comment box. Any other choice hides it and clears it, so no stale text
        ' remains.
        If txtBreast_Milk.SelectedIndex = 1 Then
            txtBreast_Milk_Comment.Visible = True
        Else
            txtBreast_Milk_Comment.Visible = False
            txtBreast_Milk_Comment.Text = ""
        End If
    End Sub

    Private Sub Cmb_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Center.SelectedIndexChanged
        ' Turns the chosen centre's name into its Hos_id; save_item stores it as
        ' Health_Service_id. If no centre has that name, the old id is kept.
        LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlText(Trim(Cmb_Center.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txtcenter_ID.Text = Trim(rs.Fields("Hos_id").Value)
        End If
    End Sub

    Private Sub Cmb_Prov_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Prov.SelectedIndexChanged
        ' Turns the chosen province's name into its PV_ID for save_item; if no province has that
        ' name, the old id is kept.
        LoadRs("Select *  From AP_Province Where   PV_nm =N'" & SqlText(Trim(Cmb_Prov.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txtProv_id.Text = Trim(rs.Fields("PV_ID").Value)
        End If
    End Sub

    Private Sub Cmb_Health_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health.SelectedIndexChanged
        ' Turns the chosen service's name into its Heal_ID for save_item; if no service has that
        ' name, the old id is kept.
        LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & SqlText(Trim(Cmb_Health.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txtHealth_ID.Text = Trim(rs.Fields("Heal_ID").Value)
        End If
    End Sub

    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        Dim rs As New Recordset
        ' The name is matched only within the user's province, and the result goes into a local
        ' recordset rather than the shared one.
        LoadRs("Select *  From AP_District Where   Dt_nm =N'" & SqlText(Trim(Cmb_HDist.Text)) & "' and  PV_id =N'" & SqlText(Trim(Prov_Id)) & "' ", rs)
        If rs.RecordCount > 0 Then
            txt_Dist_id.Text = Trim(rs.Fields("Dt_id").Value)
        End If
    End Sub

    Private Sub Chk_LBLocat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_LBLocat.CheckedChanged
        ' txtLocat can be typed in only while the moving-service box is ticked.
        If Chk_LBLocat.Checked = True Then
            txtLocat.Enabled = True

        Else
            txtLocat.Enabled = False
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ' Doubles single quotes so a value can sit inside a SQL string literal.
    Private Function SqlText(ByVal value As String) As String
        ' Example: a'b becomes a''b, which SQL Server reads back as a'b inside the quoted literal.
        Return Replace(value, "'", "''")
    End Function
End Class
