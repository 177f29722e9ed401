Imports System.Data.SqlClient
''' <summary>
''' Records a mother's treatment visit against a book record: the user finds the book by number or
''' barcode, picks the place of care and a facility, and saves a header row in AP_Mom_Treat and a
''' detail row in AP_Mom_Treat_list. On load, the form fills the place list according to the
''' permission level, then either clears the fields for a new entry or, when EditActive is set,
''' reloads an existing entry using the module-level Book_id, SaleID and MDST. Choosing a place
''' decides which facility combo is shown, and the combos' change handlers copy the matching IDs
''' into hidden text boxes that save_item later writes. Module-level values carry state between
''' methods: Book_id holds either a SQL filter fragment or a book number, and CustID and EditActive
''' are also shared. Saving runs in a fixed order: AutoNumber first, then save, then save_item.
''' </summary>
Public Class Frm_Mon_Treat
    ''' <summary>
    ''' Recordset shared by the place and facility lookup handlers and by save and save_item, which
    ''' pass it to LoadRs. Methods that declare their own local rs hide this field and do not touch
    ''' it.
    ''' </summary>
    Dim rs As New ADODB.Recordset
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
    Private Sub BtnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Call Addnew()
    End Sub
    ''' <summary>
    ''' Clears the entry fields for a new visit and stamps the logged-in user's ID and name as
    ''' staff. The bill number box is disabled because AutoNumber generates its value at save time.
    ''' </summary>
    Private Sub Addnew()

        ' Setting SelectedIndex raises txt_Place.SelectedIndexChanged, which refreshes
        ' txt_Place_ID and the facility combos for the first place. Clearing the fields does not
        ' do this.
        Me.txt_Place.SelectedIndex = 0
        txt_dt.Value = Today
        txtBar_Code.Text = ""
        txtSymptom.Text = ""
        txtRecommend.Text = ""
        txtrematk.Text = ""
        txtBook_Id.Text = ""
        txtName.Text = ""
        txtStff_Id.Text = MUserID
        txtStff_NmL.Text = MUserName


        txtBill_no.Enabled = False
        txtBill_no.Text = ""
        ' When MWorkSetting is non-empty, its value replaces the today's date set above, so
        ' entries can be dated to a configured working day.
        If MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else

            txt_dt.Value = MWorkSetting
        End If
    End Sub
    Private Sub Frm_Birth_Data_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Ticking the second radio button on the login form forces permission level 2, whatever
        ' value was set earlier.
        If FrmLogin.RadioButton2.Checked = True Then Mpermiss_ID = 2

        ' Levels 2 and 3 see places with Locat_ID above 1, levels 4 and 5 see places above 2, and
        ' every other level sees only places below 2. Each branch selects the first item when the
        ' list is not empty.
        If Mpermiss_ID = 2 Or Mpermiss_ID = 3 Then
            Call load_Cmb(" SELECT *  FROM  AP_Location_ForCheck where  Locat_ID > 1  " & _
                                  "ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)

            If txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0

        ElseIf Mpermiss_ID = 4 Or Mpermiss_ID = 5 Then ' Dist level
            Call load_Cmb(" SELECT *  FROM  AP_Location_ForCheck  where Locat_ID > 2  " & _
                                 "ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
            If txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
        Else
            txt_Place.Enabled = True
            txt_Place.Items.Clear()
            Call load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID <2   " & _
                                 "ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
            If txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0

        End If
        '=======================================================================================

        If EditActive = False Then
            '==================บ่ EDIT  ===================
            Call Addnew()
            '========================ເທຽມ=======================
            If FrmLogin.CheckBox1.Checked = True Then
                ' When CheckBox1 on the login form is ticked, the permission-based list is cleared
                ' and replaced with places above Locat_ID 2, for both new and edit mode.
                txt_Place.Enabled = True
                txt_Place.Items.Clear()
                Call load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   " & _
                                               "ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)


                If txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
            End If
            '================================================================================================================
        Else
            If FrmLogin.CheckBox1.Checked = True Then 'ປຸ່ມທຽມ
                txt_Place.Enabled = True
                txt_Place.Items.Clear()
                Call load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   " & _
                                               "ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)


                If txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
            End If
            ' In edit mode the staff fields still show the current user, but LoadData later
            ' overwrites txtStff_Id with the stored Stff_Id.
            Me.txtStff_Id.Text = MUserID
            Me.txtStff_NmL.Text = MUserName
            '==============================================
            Dim rs As New ADODB.Recordset
            ' Here Book_id is used as a plain book number to read the header row, filling the
            ' date, book, barcode and name before LoadData reads the detail row.
            MDConnection.LoadRs(" SELECT    * from AP_Mom_Treat  where   Book_id=N'" & SqlText(Book_id) & "' ", rs)
            If rs.RecordCount <> 0 Then
                txt_dt.Value = rs.Fields("Bill_Dt").Value
                txtBook_Id.Text = rs.Fields("Book_id").Value.ToString
                txtBar_Code.Text = rs.Fields("Bar_Code").Value.ToString
                txtName.Text = rs.Fields("M_Name").Value.ToString
            End If
            rs = Nothing
            '======================================
            Call LoadData()
        End If

    End Sub


    ''' <summary>
    ''' Reads one detail row by bill number (SaleID), joined to AP_Books where the detail's Book_id
    ''' equals the book's Bill_no, and keeps it only when AP_Books.Book_id equals MDST. If no row
    ''' matches, the fields keep whatever the load path already filled in.
    ''' </summary>
    Private Sub LoadData()
        Me.txtBill_no.Enabled = False
        Dim rs As New ADODB.Recordset
        MDConnection.LoadRs("SELECT     AP_Mom_Treat_list.Bill_no, AP_Mom_Treat_list.Bill_Dt, AP_Mom_Treat_list.Book_id, AP_Mom_Treat_list.Bar_Code, " & _
                                  "AP_Mom_Treat_list.M_Name, AP_Mom_Treat_list.Symptom," & _
                                  "        AP_Mom_Treat_list.Moving_Service_id,AP_Mom_Treat_list.Moving_Service," & _
                                   "AP_Mom_Treat_list.Recommend, AP_Mom_Treat_list.Place, AP_Mom_Treat_list.Health_Service,AP_Mom_Treat_list.Remark, " & _
                                   "AP_Mom_Treat_list.Stff_Id, AP_Mom_Treat_list.Get_date, AP_Mom_Treat_list.lst_usr, " & _
                                   "     AP_Mom_Treat_list.Pc_nm, AP_Mom_Treat_list.cnt, AP_Books.Mobile1   " & _
                                   " FROM         AP_Mom_Treat_list INNER JOIN  " & _
                                   "     AP_Books ON AP_Mom_Treat_list.Book_id = AP_Books.Bill_no" & _
                                   " WHERE    AP_Mom_Treat_list.Bill_no='" & SqlText(SaleID) & "' AND AP_Books.Book_id='" & SqlText(MDST) & "' ", rs)

        If rs.RecordCount <> 0 Then
            txtBill_no.Text = rs.Fields("Bill_no").Value.ToString


            txt_dt.Value = rs.Fields("Bill_Dt").Value
            txtBook_Id.Text = rs.Fields("Book_id").Value.ToString
            txtBar_Code.Text = rs.Fields("Bar_Code").Value.ToString
            txtName.Text = rs.Fields("M_Name").Value.ToString
            ' Setting the place text before the facility fields lets the place-change handler run
            ' first when the text selects a list item, so Cmb_Health and txtLocat are assigned
            ' afterwards.
            txt_Place.Text = rs.Fields("Place").Value.ToString
            txtSymptom.Text = rs.Fields("Symptom").Value.ToString
            txtRecommend.Text = rs.Fields("Recommend").Value.ToString
            txtrematk.Text = rs.Fields("Remark").Value.ToString
            txtStff_Id.Text = rs.Fields("Stff_Id").Value.ToString
            Cmb_Health.Text = rs.Fields("Health_Service").Value.ToString

            Me.txtLocat.Text = rs.Fields("Moving_Service").Value.ToString
            ' A Moving_Service_id of 1 ticks the moving-service box and keeps the stored text. Any
            ' other value unticks the box and blanks txtLocat, matching the 1/0 values that
            ' save_item writes.
            If rs.Fields("Moving_Service_id").Value.ToString = 1 Then
                Me.Chk_LBLocat.Checked = True
            Else
                Me.Chk_LBLocat.Checked = False
                Me.txtLocat.Text = ""
            End If

        End If
        rs = Nothing

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call RunBarcode()
    End Sub
    ''' <summary>
    ''' Builds a 13-digit barcode from 12 random digits plus a check digit, and draws again until
    ''' the code is not already used as a Bar_Code in AP_Books.
    ''' </summary>
    Private Sub RunBarcode()
        Dim Code As String
        Dim ChkNumber, Index As Integer
        Dim EvenSum, OddSum As Long
        Dim Total As Object
        Randomize()
        Code = Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10)
        ' Digits in even positions are weighted 3 and digits in odd positions 1. For 123456789012,
        ' the even digits 2,4,6,8,0,2 sum to 22, times 3 gives 66; the odd digits 1,3,5,7,9,1 sum
        ' to 26; the total 92 leaves 2, so the check digit is 8 and the code is 1234567890128.
        For Index = 2 To 12 Step 2
            EvenSum = EvenSum + Val(Mid$(Code, Index, 1))
        Next Index
        For Index = 1 To 11 Step 2
            OddSum = OddSum + Val(Mid$(Code, Index, 1))
        Next Index
        EvenSum = EvenSum * 3
        Total = OddSum + EvenSum
        ChkNumber = Total Mod 10
        ' A remainder of 0 keeps a check digit of 0 instead of 10, so the check is always a single
        ' digit.
        If ChkNumber > 0 Then ChkNumber = 10 - ChkNumber
        Code = Code & ChkNumber
        If ChkNumber <> Mid(Code, 13, 1) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
            Exit Sub
        End If
        Me.txtBar_Code.Text = Code
        If Code = "0" Then
            txtBar_Code.Text = ""
            RunBarcode()
        End If
        Dim rs As New ADODB.Recordset
        ' If the code already exists in AP_Books, the method calls itself to draw a fresh code.
        ' The inner call writes the new code to txtBar_Code, and the outer call then only releases
        ' its recordset.
        MDConnection.LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & Code & "'", rs)
        If rs.RecordCount <> 0 Then
            txtBar_Code.Text = ""
            RunBarcode()
        End If
        rs = Nothing
    End Sub


    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub txt_Age_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Pressing Enter turns the typed book number into an AND clause on AP_Books.Bill_no stored in
    ''' the shared Book_id, which LoadData_BK appends after WHERE 1=1.
    ''' </summary>
    Private Sub txtBook_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Book_id = " AND AP_Books.Bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
                Call LoadData_BK()

            Case Else

        End Select
    End Sub

    Private Sub loaddata_Cust()
        LoadData_BK()
        If Not CustID = "" Then
            LoadData_Count()
        Else

        End If
    End Sub

    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged

    End Sub
    ''' <summary>
    ''' Runs the book query with the shared Book_id fragment. The leading 1=1 lets the fragment
    ''' begin with AND; an empty fragment applies no filter, and the first row returned is shown.
    ''' Only the first row is read when several match.
    ''' </summary>
    Private Sub LoadData_BK()


        Dim rs As New ADODB.Recordset

        MDConnection.LoadRs(" SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm  " & _
                                                      "FROM         dbo.AP_Books INNER JOIN  " & _
                                                       "dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID " & _
                                                       " WHERE 1=1 " & Book_id & "   ", rs)

        If rs.RecordCount <> 0 Then
            txtBook_Id.Text = rs.Fields("Bill_no").Value.ToString
            txtName.Text = rs.Fields("Cust_nm").Value.ToString
            txtBar_Code.Text = rs.Fields("Bar_Code").Value.ToString
            ' CustID receives the customer name from Cust_nm, not an ID column.
            CustID = rs.Fields("Cust_nm").Value.ToString
            ' AutoNumber runs only after txtBook_Id holds the book number found, because the new
            ' bill number is built from it.
            AutoNumber()

        End If


        rs = Nothing

    End Sub


    Private Sub LoadData_Count()
        Dim rs As New ADODB.Recordset

        MDConnection.LoadRs(" SELECT Count(TimeTh) As TimeTh From AP_Check " & _
                                           " WHERE 1=1 AND  Cust_id=N'" & SqlText(CustID) & "' ", rs)

        If rs.RecordCount <> 0 Then
            Count_K = rs.Fields("TimeTh").Value.ToString + 1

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
                MsgBox("ກະລຸນາກວດສອບການສັກຢາຂອງທ່ານຄືນໃໝ່")
                Call Addnew()
                Exit Sub
            End If

        Else
        End If
        rs = Nothing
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
    ''' Refuses to save without a name or a book number, and moves focus to the missing field.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        '===== Check Frist ========
        If txtName.Text = "" Then
            MsgBox("ກະລຸນາເລືອກລູກຄ້າກ່ອນ !")
            txtName.Focus()
            Exit Sub

        ElseIf txtBook_Id.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !")
            txtBook_Id.Focus()
            Exit Sub
        End If
        '============================
        If txtBill_no.Text = "" Then Call AutoNumber()
        If EditActive = False Then Call AutoNumber()
        save()
        save_item()
        ' After the first save the form counts as editing, so later saves keep this bill number
        ' and replace the same rows instead of numbering a new visit.
        EditActive = True
        MsgBox("Save complete!")

    End Sub
    ''' <summary>
    ''' Finds the highest Bill_no for this office and book, and makes the next one as book number, a
    ''' hyphen and a five-digit counter. For book B12 whose last bill is B12-00007, Mid starts at
    ''' position 5 past "B12-", giving 7+1, so the result is B12-00008. With no rows, the counter
    ''' starts at 00001.
    ''' </summary>
    Private Sub AutoNumber()
        Dim rs As New ADODB.Recordset
        Dim Id As String
        MDConnection.LoadRs("SELECT top 1 Bill_no from AP_Mom_Treat_list  where office=N'" & SqlText(MDST) & "' and " & _
                              "Book_id=N'" & SqlText(txtBook_Id.Text) & "'  " & _
                               " Order by Bill_no DESC", rs)


        If rs.RecordCount <> 0 Then

            ' Val returns 0 for text that is not a number, so an unexpected suffix restarts the
            ' counter at 00001. Counts above 99999 simply print with more digits.
            Id = Format((Val(Mid(rs.Fields("Bill_no").Value, Len(txtBook_Id.Text) + 2)) + 1), "00000")
        Else
            Id = "00001"
        End If
        txtBill_no.Text = txtBook_Id.Text & "-" & Trim(Id.ToString)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes the detail row keyed by Bill_no, then sets its facility and moving-service columns
    ''' with separate UPDATE statements. The updates must follow the insert because they target the
    ''' row just written.
    ''' </summary>
    Private Sub save_item()

        Dim rs2 As New ADODB.Recordset
        '==============Save ================================
        MDConnection.LoadRs("SELECT Bill_no FROM AP_Mom_Treat_list WHERE Bill_no = '" & SqlText(txtBill_no.Text) & "'", rs)
        ' No row with this bill number means a plain insert. An existing row is deleted and
        ' inserted again, so every column is replaced and columns left out of the insert return to
        ' their database defaults.
        If rs.RecordCount = 0 Then
            MDConnection.Conn.Execute("INSERT INTO AP_Mom_Treat_list (" & _
                                 "  Bill_no, Bill_Dt, Book_id, Bar_Code, M_Name, Symptom, Recommend,Place_ID, Place, Remark, " & _
                                    "Stff_Id,office, Get_date, lst_usr, Pc_nm" & _
                                    ")  VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', " & _
                                    "N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place_ID.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', " & _
                                    "N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")

        Else
            MDConnection.Conn.Execute("delete from AP_Mom_Treat_list WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'")
            MDConnection.Conn.Execute("INSERT INTO AP_Mom_Treat_list (" & _
                                  "  Bill_no, Bill_Dt, Book_id, Bar_Code, M_Name, Symptom, Recommend,Place_ID, Place, Remark, " & _
                                     "Stff_Id,office, Get_date, lst_usr, Pc_nm" & _
                                     ")  VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', " & _
                                     "N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place_ID.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', " & _
                                     "N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")


        End If
        rs = Nothing

        ' Each known place name takes the facility ID and name from its own hidden ID box and
        ' combo. A place that matches none of these names leaves Health_Service unset.
        If Me.txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Health_Service_id=N'" & SqlText(txtcenter_ID.Text) & "', Health_Service=N'" & SqlText(Cmb_Center.Text) & "'" & _
                                   "WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf Me.txt_Place.Text = "ໂຮງໝໍເມືອງ" Then
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Health_Service_id=N'" & SqlText(txt_Dist_id.Text) & "', Health_Service=N'" & SqlText(Cmb_HDist.Text) & "'" & _
                                  "WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")

        ElseIf Me.txt_Place.Text = "ສຸກສາລາ" Then
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Health_Service_id=N'" & SqlText(txtHealth_ID.Text) & "', Health_Service=N'" & SqlText(Cmb_Health.Text) & "'" & _
                             "WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")

        ElseIf Me.txt_Place.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ" Then
            ' For this place only the free-text location is stored as Health_Service; no
            ' Health_Service_id is written.
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Health_Service=N'" & SqlText(Me.txtLocat.Text) & "'" & _
                             "WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")

        ElseIf Me.txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Health_Service_id=N'" & SqlText(txtProv_id.Text) & "', Health_Service=N'" & SqlText(Cmb_Prov.Text) & "'" & _
                           "WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        End If


        ' Stores 1 and the typed location when the moving-service box is ticked, or 0 and NULL
        ' otherwise. LoadData reads these same values back.
        If Me.Chk_LBLocat.Checked = True Then
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Moving_Service_id=1,Moving_Service=N'" & SqlText(Me.txtLocat.Text) & "'" & _
                              " WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        Else
            MDConnection.Conn.Execute(" UPDATE AP_Mom_Treat_list SET  Moving_Service_id=0,Moving_Service=NULL" & _
                              " WHERE bill_no= '" & SqlText(txtBill_no.Text) & "'")
        End If

    End Sub

    ''' <summary>
    ''' Writes the header row, keyed by book number, so each book keeps a single header. The
    ''' header's Bill_no is updated to the latest saved visit.
    ''' </summary>
    Private Sub save()
        Dim rs2 As New ADODB.Recordset
        '==============Save ================================
        MDConnection.LoadRs("SELECT Bill_no FROM AP_Mom_Treat WHERE Book_id = '" & SqlText(txtBook_Id.Text) & "'", rs)
        If rs.RecordCount = 0 Then
            MDConnection.Conn.Execute("INSERT INTO AP_Mom_Treat (" & _
                                     "  Bill_no, Bill_Dt, Book_id, Bar_Code, M_Name, Symptom, Recommend, Place, Remark, " & _
                                        "Stff_Id,office, Get_date, lst_usr, Pc_nm" & _
                                        ")  VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', " & _
                                        "N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', " & _
                                        "N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")

        Else
            ' An existing header for the book is deleted and inserted again instead of updated, so
            ' it always mirrors the current form fields.
            MDConnection.Conn.Execute("delete from AP_Mom_Treat WHERE Book_id= '" & SqlText(txtBook_Id.Text) & "'")
            MDConnection.Conn.Execute("INSERT INTO AP_Mom_Treat (" & _
                                 "  Bill_no, Bill_Dt, Book_id, Bar_Code, M_Name, Symptom, Recommend, Place, Remark, " & _
                                    "Stff_Id,office, Get_date, lst_usr, Pc_nm" & _
                                    ")  VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', " & _
                                    "N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', " & _
                                    "N'" & SqlText(MDST) & "', Getdate(), N'" & SqlText(MUserName) & "', '" & SqlText(MDServerName) & "')")


        End If
        rs = Nothing


    End Sub

    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub txtBar_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
                Call LoadData_BK()
            Case Else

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

    ''' <summary>
    ''' The next-day date can only be edited while its checkbox is ticked.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
        Else
            txt_Next_Day.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the customer picker as a modal dialog. An empty MDCusID afterwards means nothing was
    ''' picked. Otherwise the book number box shows MDCusID, and the AP_Books filter is built from
    ''' CustID before the lookup runs.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmCustomer_item.ShowDialog()
        If MDCusID = "" Then
            txtBook_Id.Focus()
            Exit Sub
        Else
            txtBook_Id.Text = MDCusID
            Book_id = " AND AP_Books.Bill_no=N'" & SqlText(CustID) & "'"
            Call LoadData_BK()
            txtBook_Id.Focus()

        End If

    End Sub

    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The birth date field can only be edited while its checkbox is ticked.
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
    Private Sub AutoNumbe_Baby()
        Dim rs As New ADODB.Recordset
        Dim Id As String
        MDConnection.LoadRs("SELECT top 1 Baby_ID from AP_Brith_Data where Book_id =N'" & SqlText(txtBook_Id.Text) & "' Order by Book_id DESC", rs)
        If rs.RecordCount <> 0 Then

            Id = Format((Val(Mid(rs.Fields("Baby_ID").Value, 9, 10)) + 1), "00")
        Else
            Id = "01"
        End If
        txtbaby_id.Text = txtBook_Id.Text & "." & Trim(Id.ToString)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Looks up the chosen place name in AP_Location_ForCheck and stores its Locat_ID in
    ''' txt_Place_ID, which save_item writes as Place_ID. If the name is not found, the previous ID
    ''' stays. The remaining branches reload the matching facility list, select its first item and
    ''' show only the controls for that kind of place.
    ''' </summary>
    Private Sub txtPlace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        MDConnection.LoadRs("Select *  From AP_Location_ForCheck Where   Locat_nm =N'" & SqlText(Trim(txt_Place.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txt_Place_ID.Text = Trim(rs.Fields("Locat_ID").Value)
        End If
        If Me.txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Cmb_Prov.Items.Clear()
            Call load_Cmb(" SELECT ProV_nm FROM AP_Users_Item  where Prov_Id=N'" & SqlText(Prov_Id) & "'  " & _
                                  "ORDER BY ProV_id ", "ProV_nm", Me.Cmb_Prov)
            If Cmb_Prov.Items.Count > 0 Then Me.Cmb_Prov.SelectedIndex = 0
            Cmb_Prov.Visible = True
            Me.Chk_LBLocat.Checked = False
            Me.Lab_Hdist.Visible = False
            Me.Cmb_HDist.Visible = False
            Me.Cmb_Health.Visible = False
            Me.LBHS.Visible = False
            Me.txtLocat.Visible = False
            Me.Chk_LBLocat.Visible = False
            Me.Cmb_Center.Visible = False
        ElseIf Me.txt_Place.Text = "ໂຮງໝໍເມືອງ" Then
            Cmb_HDist.Items.Clear()
            ' The district list is limited to the user's province, plus whatever extra filter the
            ' shared Dist fragment adds.
            Call load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlText(Trim(Prov_Id)) & "' " & Dist & "   " & _
                                  "ORDER BY Dt_id ", "Dt_nm", Me.Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then Me.Cmb_HDist.SelectedIndex = 0
            Me.Chk_LBLocat.Checked = False
            Me.Lab_Hdist.Visible = True
            Me.Cmb_HDist.Visible = True
            Me.LBHS.Visible = False
            Me.txtLocat.Visible = False
            Me.Chk_LBLocat.Visible = False
            Me.Cmb_Center.Visible = False
            Me.Cmb_Health.Visible = False
            Me.Cmb_Prov.Visible = False
        ElseIf Me.txt_Place.Text = "ສຸກສາລາ" Then
            Cmb_Health.Items.Clear()
            ' The shared Location_Dist_id fragment is appended after WHERE 1=1 to narrow the
            ' health service list, so it must be empty or begin with AND.
            Call load_Cmb(" SELECT *  FROM AP_Health_Service  Where 1=1 " & Location_Dist_id & " ORDER BY Heal_ID ", "Health_Name", Me.Cmb_Health)
            If Cmb_Health.Items.Count > 0 Then Me.Cmb_Health.SelectedIndex = 0

            ' This is the only place kind that shows the moving-service checkbox and free-text
            ' location.
            Me.Cmb_Health.Visible = True
            Me.LBHS.Visible = True
            Me.txtLocat.Visible = True
            Me.Chk_LBLocat.Visible = True
            Me.Lab_Hdist.Visible = False
            Me.Cmb_HDist.Visible = False
            Me.Cmb_Center.Visible = False
            Me.Cmb_Prov.Visible = False
        ElseIf Me.txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then
            Cmb_Center.Items.Clear()
            Call load_Cmb(" SELECT *  FROM AP_Location_Hos_Center where BK_ID='" & SqlText(MDST) & "'    " & _
                          "ORDER BY Hos_id ", "Bk_nm", Me.Cmb_Center)
            If Cmb_Center.Items.Count > 0 Then Me.Cmb_Center.SelectedIndex = 0

            Me.Chk_LBLocat.Checked = False

            Me.Cmb_Center.Visible = True
            Me.Cmb_Prov.Visible = False
            Me.Lab_Hdist.Visible = False
            Me.Cmb_HDist.Visible = False
            Me.Cmb_Health.Visible = False
            Me.LBHS.Visible = False
            Me.txtLocat.Visible = False
            Me.Chk_LBLocat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the location editor as a modal dialog. The place list is not reloaded afterwards.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Frm_Location_ForCheck.ShowDialog()
    End Sub

    Private Sub Cmb_Health_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Cmb_Prov_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cmb_Prov.Items.Clear()
        MDConnection.LoadRs("Select *  From AP_Province Where   PV_nm =N'" & SqlText(Trim(Cmb_Prov.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txtProv_id.Text = Trim(rs.Fields("PV_ID").Value)
        End If
    End Sub

    Private Sub Cmb_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MDConnection.LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlText(Trim(Cmb_Center.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txtcenter_ID.Text = Trim(rs.Fields("Hos_id").Value)
        End If
    End Sub

    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rs As New ADODB.Recordset

        MDConnection.LoadRs("Select *  From AP_District Where   Dt_nm =N'" & SqlText(Trim(Cmb_HDist.Text)) & "' and  PV_id =N'" & SqlText(Trim(Prov_Id)) & "' ", rs)
        If rs.RecordCount > 0 Then
            Me.txt_Dist_id.Text = Trim(rs.Fields("Dt_id").Value)
        End If
    End Sub

    Private Sub Cmb_Health_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MDConnection.LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & SqlText(Trim(Cmb_Health.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txtHealth_ID.Text = Trim(rs.Fields("Heal_ID").Value)
        End If

    End Sub
    ''' <summary>
    ''' The free-text location can only be edited while the moving-service box is ticked.
    ''' </summary>
    Private Sub Chk_LBLocat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_LBLocat.CheckedChanged
        If Chk_LBLocat.Checked = True Then
            Me.txtLocat.Enabled = True
        Else

            Me.txtLocat.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the selected province name into its PV_ID in txtProv_id, which save_item stores as
    ''' Health_Service_id.
    ''' </summary>
    Private Sub Cmb_Prov_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Prov.SelectedIndexChanged


        MDConnection.LoadRs("Select *  From AP_Province Where   PV_nm =N'" & SqlText(Trim(Cmb_Prov.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txtProv_id.Text = Trim(rs.Fields("PV_ID").Value)
        End If

    End Sub

    ''' <summary>
    ''' Turns the selected health service name into its Heal_ID in txtHealth_ID, which save_item
    ''' uses for that place.
    ''' </summary>
    Private Sub Cmb_Health_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health.SelectedIndexChanged

        MDConnection.LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & SqlText(Trim(Cmb_Health.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txtHealth_ID.Text = Trim(rs.Fields("Heal_ID").Value)
        End If

    End Sub
    ''' <summary>
    ''' Looks up the district by name within the user's province, because district names alone may
    ''' repeat across provinces. The result goes to txt_Dist_id.
    ''' </summary>
    Private Sub Cmb_HDist_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        Dim rs As New ADODB.Recordset

        MDConnection.LoadRs("Select *  From AP_District Where   Dt_nm =N'" & SqlText(Trim(Cmb_HDist.Text)) & "' and  PV_id =N'" & SqlText(Trim(Prov_Id)) & "' ", rs)
        If rs.RecordCount > 0 Then
            Me.txt_Dist_id.Text = Trim(rs.Fields("Dt_id").Value)
        End If

    End Sub

    ''' <summary>
    ''' Turns the selected central hospital name into its Hos_id in txtcenter_ID. If the name is not
    ''' found, the previous ID is kept.
    ''' </summary>
    Private Sub Cmb_Center_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Center.SelectedIndexChanged

        MDConnection.LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlText(Trim(Cmb_Center.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            Me.txtcenter_ID.Text = Trim(rs.Fields("Hos_id").Value)
        End If

    End Sub

    ''' <summary>
    ''' Makes text ready to embed between single quotes in the SQL strings above by doubling each
    ''' quote, so it's becomes it''s. Appending "" turns Nothing into an empty string first.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return (value & "").Replace("'", "''")
    End Function
End Class
