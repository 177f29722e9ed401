''' <summary>
''' Records a baby's chart entry (weight, height, remark) for a date against a book and a baby. The
''' baby is found by book number, book barcode, baby ID, baby barcode or a pick dialog. Lookups
''' share state through AllUser: key handlers build SQL filter fragments in AllUser.Book_id and
''' AllUser.Baby_id, and LoadData_BK, LoadData_Baby, loaddata_FG2 and LoadData_Baby_from_FG2 splice
''' them into their queries, so a fragment must be set before the loader that reads it runs. When a
''' book holds several babies, GroupBox1 lists them in the FG2 grid, and a click there picks one by
''' its Baby_ID column. Saving keeps one AP_Baby_Chart row per baby and date by replacing any
''' earlier row for that pair, with text escaped by SqlText.
''' </summary>
Public Class Frm_baby_Chart
    ''' <summary>
    ''' Form-level recordset shared by txt_Place_SelectedIndexChanged and the save routines; methods
    ''' that declare their own local rs use that one instead.
    ''' </summary>
    Dim rs As New ADODB.Recordset

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal, for example it's
    ''' becomes it''s; empty text stays empty.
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
    ''' Puts the form back to a blank entry: hides the baby picker, clears the identifying and text
    ''' boxes, fills the staff boxes from the logged-in user, and locks the bill number so that only
    ''' AutoNumber sets it. Weight, height and symptom boxes keep whatever they held.
    ''' </summary>
    Private Sub Addnew()

        GroupBox1.Visible = False
        txt_Baby_Name.Text = ""
        txtBaby_Barcode.Text = ""
        txtbaby_id.Text = ""
        txtrematk.Text = ""
        txtRecommend.Text = ""
        txtBar_Code.Text = ""
        txtBook_Id.Text = ""
        txtName.Text = ""
        txtStff_Id.Text = AllUser.MUserID
        txtStff_NmL.Text = AllUser.MUserName
        txtBill_no.Enabled = False
        txtBill_no.Text = ""
        ' The entry date is the user's work-setting date when one is set, else today; the setting
        ' is assigned straight to the picker, so it must be text the picker accepts as a date.
        If AllUser.MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else
            txt_dt.Value = AllUser.MWorkSetting
        End If
    End Sub
    Private Sub Frm_baby_Check_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clearing the list and then selecting item 0 changes the selected index, which raises
        ' txt_Place_SelectedIndexChanged and sets the health-service and location controls for the
        ' first place.
        txt_Place.Items.Clear()
        Call load_Cmb(" SELECT *  FROM AP_Location_ForCheck  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
        If txt_Place.Items.Count > 0 Then
            txt_Place.SelectedIndex = 0
        End If

        ' Eleven grid columns; loaddata_FG2 adds rows of eleven tab-separated cells in the same
        ' order, and grid clicks read column 4 as the Baby_ID.
        FG2.FormatString = "ລ/ດ |<ເລກທີ    |<ລະຫັດປື້ມ    |<ບາໂຄດສຳຮອງ |<ລະຫັດຂອງເດັກ  |<ຊື່ ແລະນາມສະກຸນແມ່ |<ເບີໂທຕິດຕໍ່      |^ວັນທີເກີດ     |^ເວລາເກີດ|^ສະຖານທີ່ເກີດ  |<ໝາຍເຫດ"
        ' In edit mode the form reopens an existing chart row identified by AllUser.SaleID and
        ' AllUser.Vaccin_Date; otherwise it starts blank.
        If AllUser.EditActive = False Then
            Addnew()
        Else
            txtStff_Id.Text = AllUser.MUserID
            txtStff_NmL.Text = AllUser.MUserName
            LoadData()
        End If
    End Sub
    ''' <summary>
    ''' Loads the chart row whose Baby_ID is AllUser.SaleID and whose DT_in is AllUser.Vaccin_Date,
    ''' joined to its book for the mother and baby names. Vaccin_Date must convert with CDate and is
    ''' sent as yyyy-MM-dd. Only the first row is read, and when none matches the boxes keep their
    ''' current values.
    ''' </summary>
    Private Sub LoadData()
        Dim strSql As String
        txtBill_no.Enabled = False
        Dim RS1 As New ADODB.Recordset
        With RS1
            strSql = "SELECT     AP_Baby_Chart .*,AP_Books.Cust_nm,AP_Books.Baby_Name, AP_Books.Mobile1  " & _
                     "FROM         AP_Baby_Chart INNER JOIN       AP_Books ON AP_Baby_Chart.Book_id = AP_Books.Bill_no  " & _
                     " WHERE    AP_Baby_Chart.Baby_ID='" & SqlText(AllUser.SaleID) & "'   and  DT_in='" & Format$(CDate(AllUser.Vaccin_Date), "yyyy-MM-dd") & "' "
            Call LoadRs(strSql, RS1)
            If .RecordCount <> 0 Then
                ' Values reach the date pickers as text, so Birth_Date and DT_in must parse as
                ' dates; a null field turns into an empty string through ToString.
                Birth_DT.Value = .Fields("Birth_Date").Value.ToString
                txt_dt.Value = .Fields("DT_in").Value.ToString
                txtBook_Id.Text = .Fields("Book_id").Value.ToString
                txtbaby_id.Text = .Fields("Baby_ID").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txtBaby_Barcode.Text = .Fields("Bar_Code_Baby").Value.ToString
                txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                txtName.Text = .Fields("Cust_nm").Value.ToString
                txtHeight.Text = .Fields("Height").Value.ToString
                txtWeight.Text = .Fields("Weight").Value.ToString
                txtrematk.Text = .Fields("Remark").Value.ToString
            End If
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunBarcode()
    End Sub
    ''' <summary>
    ''' Generates a random 13-digit barcode for the book: twelve random digits plus a check digit in
    ''' which the digits in even positions are weighted by 3.
    ''' </summary>
    Private Sub RunBarcode()
        Dim i, j As Integer
        Dim sTmp As String
        Dim tmp1, tmp2 As Long
        Dim result As Object
        Dim rs As ADODB.Recordset
        ' Seeds the random generator from the system timer so each run gives a different sequence.
        Randomize()
        'Start with 12 digit number
        sTmp = Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10) & Int(Rnd() * 10)
        tmp1 = 0
        ' Positions are 1-based as Mid counts them, so j walks 2, 4 … 12 here and 1, 3 … 11 in the
        ' next loop.
        For j = 2 To 12 Step 2
            tmp1 = tmp1 + Val(Mid(sTmp, j, 1))
        Next
        tmp2 = 0
        For j = 1 To 11 Step 2
            tmp2 = tmp2 + Val(Mid(sTmp, j, 1))
        Next
        'add even digits together, multiply by 3
        tmp1 = tmp1 * 3
        'add odd to even
        'pull right-most digit only
        result = tmp2 + tmp1
        ' For 123456789012 the even-position digits 2,4,6,8,0,2 sum to 22, times 3 is 66; the odd
        ' ones 1,3,5,7,9,1 sum to 26; 66 + 26 is 92, so i is 2 and the check digit is 10 − 2 = 8,
        ' giving 1234567890128.
        i = CInt(result Mod 10)
        'if the check digit isn't already 0 , subtract from 10 to get check digit
        If i > 0 Then i = 10 - i
        'concatenate the check digit for a "full" code
        sTmp = sTmp & i

        If i <> Mid$(sTmp, 13, 1) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
        Else
            ' Shows the 13-digit code, then looks for the same Bar_Code in AP_Books; a match
            ' clears the box and calls RunBarcode again for a fresh random code, repeating until
            ' an unused one comes up.
            txtBar_Code.Text = sTmp
            If sTmp = "0" Then
                txtBar_Code.Text = ""
                RunBarcode()
            End If
            'ແກ້tກການກົດຊໍ້າ
            rs = New ADODB.Recordset
            With rs
                Call LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & sTmp & "'", rs)
                If .RecordCount <> 0 Then
                    txtBar_Code.Text = ""
                    RunBarcode()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits 0 to 9 (codes 48 to 57) and backspace (8); any other key is marked
    ''' handled so it is not typed.
    ''' </summary>
    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub
    Private Sub txt_Age_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enter looks up the book by its Bill_no and then the babies registered in that book. The book
    ''' lookup may rewrite txtBook_Id, so the baby filter is built only afterwards from the box's
    ''' current text.
    ''' </summary>
    Private Sub txtBook_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                AllUser.Book_id = " AND AP_Books.bill_no=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_BK()
                AllUser.Baby_id = " AND AP_Brith_Data_List.Book_id=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_Baby()
        End Select
    End Sub
    ''' <summary>
    ''' Loads the book, then counts earlier check rows only when AllUser.CustID is not empty; the
    ''' book lookup sets it from Cust_nm when a book is found and leaves it unchanged otherwise.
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
    ''' Finds a book through the AllUser.Book_id fragment, limited to books whose Book_id equals
    ''' AllUser.MDST, the value the save routines write to the office column. The first match fills
    ''' the book number, mother name, barcode, baby name and birth date, and stores the mother name
    ''' in AllUser.CustID. AutoNumber then runs against the book number just written. With no match
    ''' nothing on the form changes.
    ''' </summary>
    Private Sub LoadData_BK()

        Dim rs As New ADODB.Recordset
        With rs
            Dim strSql As String

            strSql = " SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm " & _
                     " FROM         dbo.AP_Books INNER JOIN  dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID " & _
                     " WHERE 1=1 " & AllUser.Book_id & " AND Book_id='" & AllUser.MDST & "' "
            Call LoadRs(strSql, rs)
            If .RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Bill_no").Value.ToString
                txtName.Text = .Fields("Cust_nm").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                AllUser.CustID = .Fields("Cust_nm").Value.ToString
                txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                ' A null Birth_Date gives an empty string, so the picker keeps its previous date
                ' instead of receiving text it cannot parse.
                If .Fields("Birth_Date").Value.ToString <> "" Then Birth_DT.Value = .Fields("Birth_Date").Value.ToString
                AutoNumber()

            End If
        End With
    End Sub
    ''' <summary>
    ''' Counts AP_Check rows for AllUser.CustID and selects the next check number: 2 earlier rows
    ''' give Count_K 3 and select item 3 of txt_TimeTh. Counts 1 to 5 select the item with the same
    ''' index, so item 0 is never chosen here.
    ''' </summary>
    Private Sub LoadData_Count()
        Dim rs As New ADODB.Recordset
        With rs
            Dim strSql As String

            strSql = " SELECT Count(TimeTh) As TimeTh From AP_Check " & _
            " WHERE 1=1 AND  Cust_id=N'" & SqlText(AllUser.CustID) & "' "
            Call LoadRs(strSql, rs)
            If .RecordCount <> 0 Then
                ' A COUNT with no GROUP BY returns a single row. Five or more earlier rows give a
                ' Count_K of 6 or more, which shows a message and resets the form through Addnew.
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
    ''' Requires a mother name and a book number. An empty bill number is generated by AutoNumber; a
    ''' filled one blocks saving only while txtBill_no is enabled, and Addnew and LoadData both
    ''' disable it. The save itself writes only the chart row, through save_baby.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If txtName.Text = "" Then
            MsgBox("ກະລຸນາເລືອກລູກຄ້າກ່ອນ !")
            txtName.Focus()
            Exit Sub
        End If
        If txtBook_Id.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !")
            txtBook_Id.Focus()
            Exit Sub
        End If

        If txtBill_no.Text = "" Then
            AutoNumber()
        ElseIf txtBill_no.Text <> "" And txtBill_no.Enabled = True Then
            MsgBox("ເລກບີນນີ້ມີແລ້ວ")
            Exit Sub
        End If
        save_baby()
        MsgBox("Save complete!")
    End Sub
    ''' <summary>
    ''' Keeps one AP_Baby_Chart row per Baby_ID and DT_in: with no existing row it inserts one,
    ''' otherwise it deletes the row for that pair and inserts the current values.
    ''' </summary>
    Private Sub save_baby()
        Dim RS1 As New ADODB.Recordset
        Dim rs9 As ADODB.Recordset = rs
        ' The lookup uses the entry date as yyyy-MM-dd, the same text the insert writes to DT_in
        ' and the delete matches, so all three address the same row.
        LoadRs("SELECT Book_id FROM AP_Baby_Chart WHERE Baby_ID= '" & SqlText(txtbaby_id.Text) & "' and  DT_in='" & Format$(txt_dt.Value, "yyyy-MM-dd") & "'", rs)

        If rs9.RecordCount = 0 Then

            ' Weight and height go in unquoted through CDbl, so an empty or non-numeric box throws
            ' before anything is written.
            Conn.Execute("INSERT INTO  AP_Baby_Chart  (DT_in,Birth_Date, Book_id, Baby_ID, Bar_Code, Bar_Code_Baby , Weight,Height,Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                "VALUES('" & Format$(txt_dt.Value, "yyyy-MM-dd") & "', '" & Format$(Birth_DT.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtbaby_id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtBaby_Barcode.Text) & "', " & _
            CDbl(txtWeight.Text) & ", " & CDbl(txtHeight.Text) & ", N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', N'" & AllUser.MDST & "', Getdate(), N'" & AllUser.MUserName & "', '" & AllUser.MDServerName & "')")

        Else
            ' The insert text is built before the delete runs, so a weight or height that CDbl
            ' cannot convert throws while the old row is still in place.
            Dim sqlInsert As String = "INSERT INTO  AP_Baby_Chart ( DT_in,Birth_Date, Book_id, Baby_ID, Bar_Code, Bar_Code_Baby, Weight,Height,Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                "VALUES('" & Format$(txt_dt.Value, "yyyy-MM-dd") & "', '" & Format$(Birth_DT.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtbaby_id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtBaby_Barcode.Text) & "', " & _
            CDbl(txtWeight.Text) & ", " & CDbl(txtHeight.Text) & ", N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', N'" & AllUser.MDST & "', Getdate(), N'" & AllUser.MUserName & "', '" & AllUser.MDServerName & "')"
            Conn.Execute("delete from  AP_Baby_Chart WHERE  Baby_ID= '" & SqlText(txtbaby_id.Text) & "' and  DT_in='" & Format$(txt_dt.Value, "yyyy-MM-dd") & "'")
            Conn.Execute(sqlInsert)

        End If
        rs9 = Nothing
    End Sub
    ''' <summary>
    ''' Builds the next follow-up bill number as the book number, a hyphen and a five-digit counter,
    ''' taken from the highest Bill_no for this office and book in AP_Baby_Follow_Up_List.
    ''' </summary>
    Private Sub AutoNumber()
        Dim RS1 As New ADODB.Recordset
        Dim Str As String

        LoadRs("SELECT top 1 Bill_no from AP_Baby_Follow_Up_List  where office=N'" & AllUser.MDST & "' and Book_Id=N'" & SqlText(txtBook_Id.Text) & "'  Order by Bill_no DESC", RS1)
        If RS1.RecordCount <> 0 Then
            ' The counter is read from character 10 on, which lines up when the book number has 8
            ' characters: a last bill of 12345678-00007 gives 7, plus 1, formatted as 00008, so
            ' the new number is 12345678-00008. Text that Val cannot read as a number gives 0, and
            ' so 00001.
            Str = Format$((Val(Mid$(RS1("Bill_no").Value, 10, 14)) + 1), "00000")
        Else
            Str = "00001"
        End If
        txtBill_no.Text = txtBook_Id.Text & "-" & Trim$(Str.ToString)
    End Sub
    ''' <summary>
    ''' Writes the follow-up row keyed by Bill_no in AP_Baby_Follow_Up_List, replacing any row with
    ''' that number, and then sets its Health_Service from the place choice.
    ''' </summary>
    Private Sub save_Item()
        Dim RS1 As New ADODB.Recordset
        Dim RS11 As ADODB.Recordset = rs
        LoadRs("SELECT Bill_no FROM    AP_Baby_Follow_Up_List WHERE Bill_no = '" & SqlText(txtBill_no.Text) & "'", rs)

        If RS11.RecordCount = 0 Then

            Conn.Execute("INSERT INTO   AP_Baby_Follow_Up_List (Bill_no, Check_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby,Baby_Name, M_Name, Symptom, Recommend, Place,Weight,Height, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                        "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format$(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtbaby_id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtBaby_Barcode.Text) & "', N'" & SqlText(txt_Baby_Name.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place.Text) & "', " & _
                    CDbl(txtWeight.Text) & ", " & CDbl(txtHeight.Text) & ", N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', N'" & AllUser.MDST & "', Getdate(), N'" & AllUser.MUserName & "', '" & AllUser.MDServerName & "')")
        Else
            ' As in save_baby, the text is built before the delete, so a failed CDbl leaves the
            ' existing row undeleted.
            Dim sqlInsert As String = "INSERT INTO   AP_Baby_Follow_Up_List (Bill_no, Check_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby,Baby_Name, M_Name, Symptom, Recommend, Place,Weight,Height, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                          "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format$(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtbaby_id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtBaby_Barcode.Text) & "', N'" & SqlText(txt_Baby_Name.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place.Text) & "', " & _
                      CDbl(txtWeight.Text) & ", " & CDbl(txtHeight.Text) & ", N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', N'" & AllUser.MDST & "', Getdate(), N'" & AllUser.MUserName & "', '" & AllUser.MDServerName & "')"
            Conn.Execute("delete from AP_Baby_Follow_Up_List WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'")
            Conn.Execute(sqlInsert)

        End If
        RS11 = Nothing

        ' Runs after the insert so the row exists to update. Place index 2 stores the chosen
        ' health service, index 3 the typed location, and any other place sets the column to NULL.
        If txt_Place.SelectedIndex = 2 Then
            Conn.Execute(" UPDATE AP_Baby_Follow_Up_List SET  Health_Service=N'" & SqlText(Cmb_Health.Text) & "'WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'")
        ElseIf txt_Place.SelectedIndex = 3 Then
            Conn.Execute(" UPDATE AP_Baby_Follow_Up_List SET  Health_Service=N'" & SqlText(txtLocat.Text) & "'WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'")
        Else
            Dim strsql As String
            strsql = " UPDATE AP_Baby_Follow_Up_List SET  Health_Service =NULL WHERE Bill_no= '" & SqlText(txtBill_no.Text) & "'"
            Conn.Execute(strsql)
        End If
    End Sub
    ''' <summary>
    ''' Keeps one AP_Baby_Follow_Up row per book and baby: an existing pair is deleted and
    ''' reinserted with the current bill number, date, symptom, recommendation, place and remark.
    ''' This table gets no weight or height, so no CDbl conversion runs here.
    ''' </summary>
    Private Sub save()
        Dim RS1 As New ADODB.Recordset
        Dim RS11 As ADODB.Recordset = rs
        LoadRs("SELECT Bill_no FROM    AP_Baby_Follow_Up WHERE Book_Id =N'" & SqlText(txtBook_Id.Text) & "'and Baby_ID=N'" & SqlText(txtbaby_id.Text) & "'", rs)

        If RS11.RecordCount = 0 Then

            Conn.Execute("INSERT INTO   AP_Baby_Follow_Up (Bill_no, Check_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby,Baby_Name, M_Name, Symptom, Recommend, Place, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format$(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtbaby_id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtBaby_Barcode.Text) & "', N'" & SqlText(txt_Baby_Name.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', N'" & AllUser.MDST & "', Getdate(), N'" & AllUser.MUserName & "', '" & AllUser.MDServerName & "')")
        Else
            Conn.Execute("delete from AP_Baby_Follow_Up WHERE Book_Id =N'" & SqlText(txtBook_Id.Text) & "' and Baby_ID=N'" & SqlText(txtbaby_id.Text) & "' ")
            Conn.Execute("INSERT INTO   AP_Baby_Follow_Up (Bill_no, Check_Date, Book_id, Baby_ID, Bar_Code,Bar_Code_Baby,Baby_Name, M_Name, Symptom, Recommend, Place, Remark, Stff_Id,office, Get_date, lst_usr, Pc_nm)  " & _
                         "VALUES('" & SqlText(txtBill_no.Text) & "', '" & Format$(txt_dt.Value, "yyyy-MM-dd") & "', N'" & SqlText(txtBook_Id.Text) & "', N'" & SqlText(txtbaby_id.Text) & "', N'" & SqlText(txtBar_Code.Text) & "', N'" & SqlText(txtBaby_Barcode.Text) & "', N'" & SqlText(txt_Baby_Name.Text) & "', N'" & SqlText(txtName.Text) & "', N'" & SqlText(txtSymptom.Text) & "', N'" & SqlText(txtRecommend.Text) & "', N'" & SqlText(txt_Place.Text) & "', N'" & SqlText(txtrematk.Text) & "', '" & SqlText(txtStff_Id.Text) & "', N'" & AllUser.MDST & "', Getdate(), N'" & AllUser.MUserName & "', '" & AllUser.MDServerName & "')")

        End If
        RS11 = Nothing
    End Sub
    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub txtBar_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Filters the book by its barcode. txtBook_Id is cleared first so that a failed
                ' lookup leaves it empty rather than holding the previous book.
                AllUser.Book_id = " AND AP_Books.Bar_Code=N'" & SqlText(txtBar_Code.Text) & "'"
                txtBook_Id.Text = ""
                LoadData_BK()
                ' Must run after LoadData_BK. The baby filter is built from txtBook_Id, which the
                ' barcode lookup has just filled with the book's Bill_no, or left empty when no
                ' book has the code.
                AllUser.Baby_id = " AND AP_Brith_Data_List.Book_id=N'" & SqlText(txtBook_Id.Text) & "'"
                LoadData_Baby()
                ' Selecting the barcode text lets the next scan replace it.
                txtBar_Code.SelectAll()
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
    ''' The next-day picker is editable only while its checkbox is ticked.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
        Else
            txt_Next_Day.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the book picker modally and then loads the chosen book and its babies. An empty
    ''' AllUser.CustID after the dialog means nothing was chosen, so focus returns to the book box.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmBaby_item.ShowDialog()
        If AllUser.CustID = "" Then
            txtBook_Id.Focus()
            Exit Sub
        End If
        ' The dialog hands back its choice through AllUser: MDCusID fills the book box and CustID
        ' is used as the Bill_no filter.
        txtBook_Id.Text = AllUser.MDCusID
        AllUser.Book_id = " AND AP_Books.Bill_no=N'" & SqlText(AllUser.CustID) & "'"
        LoadData_BK()

        AllUser.Baby_id = " AND AP_Brith_Data_List.Book_id=N'" & SqlText(txtBook_Id.Text) & "'"
        LoadData_Baby()

    End Sub

    ''' <summary>
    ''' Loads the babies that match the AllUser.Baby_id fragment.
    ''' </summary>
    Private Sub LoadData_Baby()
        Dim rs As New ADODB.Recordset
        With rs
            Dim strSql As String

            strSql = " SELECT   * from AP_Brith_Data_List  WHERE 1=1 " & AllUser.Baby_id & "  "
            Call LoadRs(strSql, rs)
            ' Exactly one baby fills the form directly. Several show GroupBox1 with the FG2 list
            ' and clear the baby fields until one is picked; none just hides the list.
            If .RecordCount = 1 Then
                GroupBox1.Visible = False
                txtBook_Id.Text = .Fields("Book_id").Value.ToString
                txtbaby_id.Text = .Fields("Baby_ID").Value.ToString
                txtName.Text = .Fields("M_Name").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txtBaby_Barcode.Text = .Fields("Bar_Code_Baby").Value.ToString
                txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                AllUser.CustID = .Fields("M_Name").Value.ToString
            ElseIf .RecordCount > 1 Then
                GroupBox1.Visible = True
                txtbaby_id.Text = ""
                txt_Baby_Name.Text = ""
                txtBaby_Barcode.Text = ""
                loaddata_FG2()
            Else
                GroupBox1.Visible = False
            End If
            ' Runs whatever the count, using the book number in txtBook_Id at this point.
            AutoNumber()
        End With
    End Sub
    ''' <summary>
    ''' Reloads the baby chosen in FG2 through the AllUser.Baby_id filter set by the grid click,
    ''' taking the first matching row. Unlike the baby ID and baby barcode handlers, it leaves the
    ''' birth date and the bill number unchanged.
    ''' </summary>
    Private Sub LoadData_Baby_from_FG2()
        Dim rs As New ADODB.Recordset
        With rs
            Dim strSql As String

            strSql = " SELECT   * from AP_Brith_Data_List  WHERE 1=1 " & AllUser.Baby_id & "  "
            Call LoadRs(strSql, rs)
            If .RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Book_id").Value.ToString
                txtbaby_id.Text = .Fields("Baby_ID").Value.ToString
                txtName.Text = .Fields("M_Name").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                AllUser.CustID = .Fields("M_Name").Value.ToString
                txtBaby_Barcode.Text = .Fields("Bar_Code_Baby").Value.ToString
                txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
            End If
        End With
    End Sub
    ''' <summary>
    ''' Lists the babies matching AllUser.Baby_id in books of this office, ordered by Brith_no, into
    ''' FG2 through the shared AllUser.RSC recordset.
    ''' </summary>
    Private Sub loaddata_FG2()
        Dim sqlstr As String
        ' Rows = 1 keeps only the header row, so each reload replaces the list instead of
        ' appending to it.
        FG2.Rows = 1
        With AllUser.RSC

            sqlstr = "SELECT     AP_Brith_Data_List.Brith_no, AP_Brith_Data_List.B_Date, AP_Brith_Data_List.Book_id, AP_Brith_Data_List.Bar_Code, " & _
                     "AP_Brith_Data_List.M_Name, AP_Brith_Data_List.Place,       AP_Brith_Data_List.B_Time, AP_Brith_Data_List.Doctor_Name, " & _
                     "AP_Brith_Data_List.Deliver_Name, AP_Brith_Data_List.Birth_Tools, AP_Brith_Data_List.Birth_Type, AP_Brith_Data_List.Baby_ID, " & _
                       "        AP_Brith_Data_List.Baby_Health, AP_Brith_Data_List.ABKA_1, AP_Brith_Data_List.ABKA_5, AP_Brith_Data_List.Innormal, " & _
                     "AP_Brith_Data_List.Gender, AP_Brith_Data_List.Weight,   AP_Brith_Data_List.Height, AP_Brith_Data_List.Pregn_Age, " & _
                     "AP_Brith_Data_List.Symptom, AP_Brith_Data_List.Remark, AP_Brith_Data_List.Stff_Id, AP_Books.Mobile1   " & _
                     "   FROM         AP_Brith_Data_List INNER JOIN         AP_Books ON AP_Brith_Data_List.Book_id = AP_Books.Bill_no  " & _
                     "where 1=1   " & AllUser.Baby_id & " AND  AP_Books.Book_id=N'" & AllUser.MDST & "' " & _
                     "ORDER BY  AP_Brith_Data_List.Brith_no "
            Call LoadRs(sqlstr, AllUser.RSC)
            If .RecordCount <> 0 Then

                Do While Not .EOF
                    ' AbsolutePosition gives the 1-based record number for the first cell. B_Date
                    ' is shown as dd/MM/yyyy, and the fifth cell, index 4, holds the Baby_ID that
                    ' grid clicks read.
                    FG2.AddItem(CStr(.AbsolutePosition) & vbTab & Trim$(AllUser.RSC("Brith_no").Value) & vbTab & Trim$(AllUser.RSC("Book_id").Value.ToString) & vbTab & Trim$(AllUser.RSC("Bar_Code").Value.ToString) & vbTab & Trim$(AllUser.RSC("Baby_ID").Value.ToString) & vbTab & Trim$(AllUser.RSC("M_Name").Value.ToString) & vbTab & Trim$(AllUser.RSC("Mobile1").Value.ToString) & vbTab & Format(CDate(AllUser.RSC("B_Date").Value), "dd/MM/yyyy") & vbTab & Trim$(AllUser.RSC("B_Time").Value.ToString) & vbTab & Trim$(AllUser.RSC("Place").Value.ToString) & vbTab & Trim$(AllUser.RSC("Remark").Value.ToString))

                    .MoveNext()
                Loop
            End If
        End With

    End Sub

    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The birth-date box is editable only while its checkbox is ticked.
    ''' </summary>
    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True
        Else
            txt_Birth_Date.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter looks the baby up by exact Baby_ID. A hit fills the book, mother, barcodes, name and
    ''' birth date, then renumbers the bill; a miss clears those boxes but keeps the typed ID so it
    ''' can be corrected.
    ''' </summary>
    Private Sub txtbaby_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbaby_id.KeyDown
        Dim strSql As String
        Select Case e.KeyCode

            Case Keys.Enter

                AllUser.Baby_id = " AND AP_Brith_Data_List.Baby_ID=N'" & SqlText(txtbaby_id.Text) & "'"
                Dim rs As New ADODB.Recordset
                With rs

                    strSql = " SELECT   * from AP_Brith_Data_List  WHERE 1=1 " & AllUser.Baby_id & "  "
                    Call LoadRs(strSql, rs)

                    If .RecordCount <> 0 Then
                        GroupBox1.Visible = False
                        txtBook_Id.Text = .Fields("Book_id").Value.ToString
                        txtbaby_id.Text = .Fields("Baby_ID").Value.ToString
                        txtName.Text = .Fields("M_Name").Value.ToString
                        AllUser.CustID = .Fields("M_Name").Value.ToString
                        txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                        txtBaby_Barcode.Text = .Fields("Bar_Code_Baby").Value.ToString
                        txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                        Birth_DT.Value = .Fields("B_Date").Value.ToString
                        AutoNumber()
                    Else
                        txtBook_Id.Text = ""
                        txtName.Text = ""
                        txtBar_Code.Text = ""
                        txtBaby_Barcode.Text = ""
                        txt_Baby_Name.Text = ""
                    End If
                End With
        End Select
    End Sub
    Private Sub txtbaby_id_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbaby_id.KeyPress
    End Sub
    Private Sub txtbaby_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbaby_id.TextChanged

    End Sub
    ''' <summary>
    ''' Builds a baby ID as the book number, a dot and a two-digit counter. The counter is read from
    ''' character 9, so with a 7-character book number 1234567.03 gives 3, plus 1, and the new ID is
    ''' 1234567.04; a book with no babies gets 1234567.01.
    ''' </summary>
    Private Sub AutoNumbe_Baby()
        Dim RS1 As New ADODB.Recordset
        Dim Str As String

        LoadRs("SELECT top 1 Baby_ID from AP_Brith_Data_List where Book_id =N'" & SqlText(txtBook_Id.Text) & "' Order by Book_id DESC", RS1)
        If RS1.RecordCount <> 0 Then
            Str = Format$((Val(Mid$(RS1("Baby_ID").Value, 9, 10)) + 1), "00")
        Else
            Str = "01"
        End If
        txtbaby_id.Text = txtBook_Id.Text & "." & Trim$(Str.ToString)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Hides the baby list without loading a baby.
        GroupBox1.Visible = False
    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    ''' <summary>
    ''' A single click only records the chosen Baby_ID (column 4) in AllUser.SaleID and as the baby
    ''' filter; nothing loads until Button5 or a double-click.
    ''' </summary>
    Private Sub FG2_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG2.ClickEvent
        AllUser.SaleID = FG2.get_TextMatrix(FG2.Row, 4)
        AllUser.Baby_id = " AND AP_Brith_Data_List.Baby_ID=N'" & SqlText(FG2.get_TextMatrix(FG2.Row, 4)) & "'"

    End Sub

    ''' <summary>
    ''' Records the same selection as a single click and then loads it at once through Button5's
    ''' handler.
    ''' </summary>
    Private Sub FG2_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG2.DblClick
        AllUser.SaleID = FG2.get_TextMatrix(FG2.Row, 4)
        AllUser.Baby_id = " AND AP_Brith_Data_List.Baby_ID=N'" & SqlText(FG2.get_TextMatrix(FG2.Row, 4)) & "'"
        Call Button5_Click(sender, e)
    End Sub

    Private Sub FG2_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG2.SelChange
    End Sub

    ''' <summary>
    ''' Loads the baby picked in the grid, skipping when nothing has been picked or when the picked
    ''' Baby_ID is already shown.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If AllUser.SaleID = "" Then
            Exit Sub
        End If
        If txtbaby_id.Text = AllUser.SaleID Then
            Exit Sub
        End If

        LoadData_Baby_from_FG2()

    End Sub

    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        ' Looks up the ID of the chosen place by its name; with no match, txt_Place_ID keeps its
        ' previous text.
        Call LoadRs("Select *  From AP_Location_ForCheck Where   Locat_nm =N'" & SqlText(Trim(txt_Place.Text)) & "'", rs)
        If rs.RecordCount > 0 Then
            txt_Place_ID.Text = Trim(rs.Fields("Locat_ID").Value)
        End If
        ' Index meanings follow the row order of AP_Location_ForCheck sorted by Locat_ID. Index 2
        ' shows the health services narrowed by the AllUser.Location_Dist_id fragment, and index 3 shows a
        ' free-text location box. Any other index hides both.
        If txt_Place.SelectedIndex = 2 Then
            Cmb_Health.Items.Clear()
            Call load_Cmb(" SELECT *  FROM AP_Health_Service  Where 1=1 " & AllUser.Location_Dist_id & " ORDER BY Heal_ID ", "Health_Name", Cmb_Health)
            If Cmb_Health.Items.Count > 0 Then
                Cmb_Health.SelectedIndex = 0
            End If
            Cmb_Health.Visible = True
            LBHS.Visible = True
            txtLocat.Visible = False
            LBLocat.Visible = False
        ElseIf txt_Place.SelectedIndex = 3 Then
            Cmb_Health.Visible = False
            LBHS.Visible = False
            txtLocat.Visible = True
            LBLocat.Visible = True
        Else
            Cmb_Health.Visible = False
            LBHS.Visible = False
            txtLocat.Visible = False
            LBLocat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same lookup as the baby ID box but by Bar_Code_Baby. A miss also clears the baby ID and
    ''' keeps the typed barcode.
    ''' </summary>
    Private Sub txtBaby_Barcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBaby_Barcode.KeyDown
        Dim rs As ADODB.Recordset
        Dim strSql As String
        Select Case e.KeyCode

            Case Keys.Enter
                AllUser.Baby_id = " AND AP_Brith_Data_List.Bar_Code_Baby=N'" & SqlText(txtBaby_Barcode.Text) & "'"
                rs = New ADODB.Recordset
                With rs
                    strSql = " SELECT   * from AP_Brith_Data_List  WHERE 1=1 " & AllUser.Baby_id & "  "
                    Call LoadRs(strSql, rs)

                    If .RecordCount <> 0 Then
                        GroupBox1.Visible = False
                        txtBook_Id.Text = .Fields("Book_id").Value.ToString
                        txtbaby_id.Text = .Fields("Baby_ID").Value.ToString
                        txtName.Text = .Fields("M_Name").Value.ToString
                        AllUser.CustID = .Fields("M_Name").Value.ToString
                        txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                        txtBaby_Barcode.Text = .Fields("Bar_Code_Baby").Value.ToString
                        txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                        Birth_DT.Value = .Fields("B_Date").Value.ToString
                        AutoNumber()

                    Else
                        txtBook_Id.Text = ""
                        txtbaby_id.Text = ""
                        txtName.Text = ""
                        txtBar_Code.Text = ""
                        txt_Baby_Name.Text = ""
                    End If
                End With
        End Select
    End Sub

    Private Sub txtBaby_Barcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaby_Barcode.TextChanged

    End Sub

    Private Sub txtWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeight.TextChanged
        If IsNumeric(txtWeight.Text) Then
            ' Shows weight as a whole number with thousands separators, for example 3200 becomes
            ' 3,200 and 3.5 becomes 4. The formatted text formats to itself, so the reformat does
            ' not loop. CDbl still reads the separated value back when saving. The caret goes back
            ' to the end, where the next key types.
            txtWeight.Text = Format(CDbl(txtWeight.Text), "#,##0")
            txtWeight.SelectionStart = txtWeight.Text.Length
        End If
    End Sub
End Class
