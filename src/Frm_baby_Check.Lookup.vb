' Records a baby check entry on a form. It either clears the inputs for a new entry or, when
' EditActive is set, reloads the stored check whose Bill_no equals SaleID. The place list is
' filled according to the login choices and the permission level. Pressing Enter in the book field
' looks up the book and its baby data and sets CustID, which LoadData_Count uses to choose the
' visit number in txt_TimeTh. Saving needs a customer name and a book id, gets a number through
' AutoNumber, calls save and then save_item, and switches the form into edit mode.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_baby_Check
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub BtnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Addnew()
    End Sub


    ''' <summary>
    ''' Returns the form to a blank entry by clearing text fields and selecting the first item of
    ''' each list. Each SelectedIndex = 0 line raises ArgumentOutOfRangeException if that list is
    ''' empty, so the lists must be filled before this runs.
    ''' </summary>
    Private Sub Addnew()
        Me.GroupBox1.Visible = False
        txt_Baby_Name.Text = ""
        txtBaby_State.SelectedIndex = 0
        txtExcrements.SelectedIndex = 0
        txt_Place.SelectedIndex = 0
        txtbaby_id.Text = ""
        txtrematk.Text = ""
        txtWeight.Text = "0"
        txtNavel.SelectedIndex = 0
        txtMother_Powdered.SelectedIndex = 0
        txtEyes.SelectedIndex = 0
        txtUrine.SelectedIndex = 0


        txtBar_Code.Text = ""
        txtBaby_Barcode.Text = ""
        txtBook_Id.Text = ""
        txtName.Text = ""
        ' The staff fields always take the logged-in user, so a new entry is recorded under
        ' whoever is signed in.
        txtStff_Id.Text = MUserID
        txtStff_NmL.Text = MUserName
        txtBill_no.Enabled = False
        txtBill_no.Text = ""

        ' A non-empty MWorkSetting overrides today's date. It must be text that CDate can parse,
        ' or CDate throws InvalidCastException.
        If MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else
            txt_dt.Value = CDate(MWorkSetting)
        End If
    End Sub


    ''' <summary>
    ''' The place list is loaded before Addnew runs, because Addnew selects index 0 of txt_Place and
    ''' would fail on an empty list.
    ''' </summary>
    Private Sub Frm_baby_Check_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Choosing RadioButton2 at login forces permission level 2, which then takes the first
        ' branch below.
        If FrmLogin.RadioButton2.Checked = True Then
            Mpermiss_ID = 2
        End If
        ' Levels 2 and 3 list locations with Locat_ID above 1, levels 4 and 5 list those above 2,
        ' and any other level lists only those below 2. For example, level 4 with IDs 1 to 4 lists
        ' only 3 and 4.
        If Mpermiss_ID = 2 Or Mpermiss_ID = 3 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck where  Locat_ID > 1  ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
            If Me.txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
        ElseIf Mpermiss_ID = 4 Or Mpermiss_ID = 5 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck  where Locat_ID > 2  ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
            If Me.txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
        Else
            txt_Place.Enabled = True
            Me.txt_Place.Items.Clear()
            load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID <2   ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
            If Me.txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
        End If
        ' Column headers are separated by |, and a leading < or ^ sets that column's alignment.
        FG2.FormatString = "ລ/ດ |<ເລກທີ               |<ລະຫັດປື້ມ         |<ບາໂຄດປື້ມ         |<ລະຫັດຂອງເດັກ  |<ຊື່ ແລະນາມສະກຸນແມ່ |<ເບີໂທຕິດຕໍ່      |^ວັນທີເກີດ     |^ເວລາເກີດ|^ສະຖານທີ່ເກີດ  |<ໝາຍເຫດ"

        If Not EditActive Then
            Addnew()
            ' When CheckBox1 was ticked at login, the list is replaced with locations above 2
            ' whatever the permission level. This runs after Addnew, so the first item of the new
            ' list is selected.
            If FrmLogin.CheckBox1.Checked = True Then
                txt_Place.Enabled = True
                Me.txt_Place.Items.Clear()
                load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
                If Me.txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
            End If
        Else

            If FrmLogin.CheckBox1.Checked = True Then
                txt_Place.Enabled = True
                Me.txt_Place.Items.Clear()
                load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   ORDER BY Locat_ID ", "Locat_nm", Me.txt_Place)
                If Me.txt_Place.Items.Count > 0 Then Me.txt_Place.SelectedIndex = 0
            End If


            ' The current user fills the staff fields first, and LoadData then overwrites Stff_Id
            ' with the stored value when the record is found.
            txtStff_Id.Text = MUserID
            txtStff_NmL.Text = MUserName
            LoadData()
        End If
    End Sub


    ''' <summary>
    ''' Fetches the check row whose Bill_no equals SaleID and joins AP_Books on Book_id = Bill_no to
    ''' get the birth date and mobile number. Single quotes in SaleID are doubled before being
    ''' placed in the query. If no row matches, every field keeps its current value.
    ''' </summary>
    Private Sub LoadData()
        Dim Rs As New ADODB.Recordset
        txtBill_no.Enabled = False
        With Rs

            Call LoadRs("SELECT     AP_Baby_Check_list.Bill_no, AP_Baby_Check_list.Vaccin_Date, AP_Baby_Check_list.Book_id, AP_Baby_Check_list.Baby_ID, AP_Baby_Check_list.Bar_Code,AP_Baby_Check_list.Bar_Code_Baby,AP_Baby_Check_list.Baby_Name, AP_Baby_Check_list.M_Name, " & _
                        "     AP_Baby_Check_list.Moving_Service_id,AP_Baby_Check_list.Moving_Service,AP_Baby_Check_list.Baby_State, AP_Baby_Check_list.Weight, AP_Baby_Check_list.Eyes, AP_Baby_Check_list.Navel, AP_Baby_Check_list.Urine, AP_Baby_Check_list.Excrements,AP_Books.Birth_Date, " & _
                        "      AP_Baby_Check_list.Mother_Powdered, AP_Baby_Check_list.Place,AP_Baby_Check_list.Health_Service, AP_Baby_Check_list.Remark, AP_Baby_Check_list.Stff_Id, AP_Baby_Check_list.Get_date, AP_Baby_Check_list.lst_usr, " & _
                        "    AP_Baby_Check_list.Pc_nm, AP_Baby_Check_list.cnt, AP_Books.Mobile1 " & _
                        " FROM         AP_Baby_Check_list INNER JOIN     AP_Books ON AP_Baby_Check_list.Book_id = AP_Books.Bill_no" & _
                       " WHERE    AP_Baby_Check_list.Bill_no='" + Replace(SaleID, "'", "''") & "'  ", Rs)
            If .RecordCount <> 0 Then
                txtBill_no.Text = .Fields("Bill_no").Value.ToString
                ' Dates are written as day/month/year text, for example 05/03/2020.
                DT_Birth.Text = String.Format("{0:dd/MM/yyyy}", .Fields("Birth_Date").Value)

                txt_dt.Text = String.Format("{0:dd/MM/yyyy}", .Fields("Vaccin_Date").Value)
                txtBook_Id.Text = .Fields("Book_id").Value.ToString
                txtbaby_id.Text = .Fields("Baby_ID").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txtBaby_Barcode.Text = .Fields("Bar_Code_Baby").Value.ToString
                txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                txtName.Text = .Fields("M_Name").Value.ToString
                ' The combo boxes are set through Text, so the stored value is shown even when it
                ' is not one of the list items.
                txtBaby_State.Text = .Fields("Baby_State").Value.ToString
                txtWeight.Text = .Fields("Weight").Value.ToString
                txtEyes.Text = .Fields("Eyes").Value.ToString
                txtNavel.Text = .Fields("Navel").Value.ToString
                txtUrine.Text = .Fields("Urine").Value.ToString
                txtExcrements.Text = .Fields("Excrements").Value.ToString
                txtMother_Powdered.Text = .Fields("Mother_Powdered").Value.ToString
                txt_Place.Text = .Fields("Place").Value.ToString
                txtrematk.Text = .Fields("Remark").Value.ToString
                txtStff_Id.Text = .Fields("Stff_Id").Value.ToString
                Cmb_Health.Text = .Fields("Health_Service").Value.ToString
                txtLocat.Text = .Fields("Moving_Service").Value.ToString
                ' A Moving_Service_id of 1 ticks Chk_LBLocat and keeps the Moving_Service text.
                ' Any other value unticks it and clears txtLocat.
                If .Fields("Moving_Service_id").Value.ToString = 1 Then
                    Chk_LBLocat.Checked = True
                Else
                    Chk_LBLocat.Checked = False
                    txtLocat.Text = ""
                End If
            End If
        End With
    End Sub

   
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunBarcode()
    End Sub
#Region "Barcode"
    ''' <summary>
    ''' Builds a 13-digit code from 12 random digits plus a check digit. The check digit is the
    ''' digits in even positions times 3, plus the digits in odd positions, subtracted from the next
    ''' multiple of ten. For 123456789012, the even digits sum to 22 (66 after tripling) and the odd
    ''' digits to 26, giving 92 and a check digit of 8, so the result is 1234567890128.
    ''' </summary>
    Private Sub RunBarcode()
        Dim CheckD As Integer
        Dim Bar As String
        Dim BarCode As Long
        Dim Bar1 As Long
        Dim RsTemp As ADODB.Recordset

        Dim Test As Object

        ' Seeds Rnd from the system timer so that successive runs produce different digits.
        Randomize()

        Bar = Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10) & _
        Int(Rnd() * 10)


        BarCode = 0
        For i = 2 To 12 Step 2
            BarCode = BarCode + Val(Mid(Bar, i, 1))
        Next


        Bar1 = 0
        For i = 1 To 11 Step 2
            Bar1 = Bar1 + Val(Mid(Bar, i, 1))
        Next
        BarCode = BarCode * 3
        Test = Bar1 + BarCode


        CheckD = Test Mod 10
        ' A remainder of 0 keeps the check digit at 0 instead of making it 10, so the code stays
        ' at 13 digits.
        If CheckD > 0 Then CheckD = 10 - CheckD
        Bar = Bar & CheckD


        ' Compares the check digit with the 13th character that was just appended.
        If CheckD <> Mid(Bar, 13, 1) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
        Else
            txtBar_Code.Text = Bar

            If Bar = "0" Then
                txtBar_Code.Text = ""
                RunBarcode()
            End If

            ' If AP_Books already holds the same Bar_Code, the field is cleared and a new code is
            ' drawn recursively, repeating until no existing book matches.
            RsTemp = New ADODB.Recordset
            With RsTemp
                Call LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & Bar & "'", RsTemp)
                If .RecordCount <> 0 Then
                    txtBar_Code.Text = ""
                    RunBarcode()
                End If
            End With
        End If
    End Sub
#End Region

    Private Sub txt_Age_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only the digits 0 to 9 and backspace (code 8) get through. Any other key is swallowed by
        ' setting Handled.
        Select Case Asc(e.KeyChar)
            Case Asc("0") To Asc("9"), 8
            Case Else
                e.Handled = True
        End Select
    End Sub
    Private Sub txt_Age_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_Age_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtBook_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBook_Id.KeyDown
        Select Case e.KeyCode
            ' Builds the filter fragments that LoadData_BK and LoadData_Baby append after their
            ' WHERE clause, with quotes doubled. Baby_id is built after LoadData_BK has run, so it
            ' uses the book number as rewritten from the database when a book was found.
            Case Keys.Enter
                Book_id = " AND AP_Books.bill_no=N'" & Replace(txtBook_Id.Text, "'", "''") & "'"
                LoadData_BK()
                Baby_id = " AND AP_Brith_Data_list.Book_id=N'" & Replace(txtBook_Id.Text, "'", "''") & "'"
                LoadData_Baby()
        End Select
    End Sub
    ''' <summary>
    ''' Loads the book, and looks up the visit count only when CustID is not empty. If no book is
    ''' found, CustID keeps its earlier value.
    ''' </summary>
    Private Sub loaddata_Cust()
        LoadData_BK()
        If Not CustID = "" Then LoadData_Count()
    End Sub
    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged
    End Sub
    Private Sub LoadData_BK()
        Dim Rs As New ADODB.Recordset
        With Rs
            ' WHERE 1=1 lets Book_id be empty or start with AND. When Book_id is empty every book
            ' qualifies and the first row is used. The inner join leaves out books with no
            ' matching village.
            Call LoadRs(" SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm  FROM         dbo.AP_Books INNER JOIN  dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID  WHERE 1=1 " & Book_id & "   ", Rs)
            If .RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Bill_no").Value.ToString
                txtName.Text = .Fields("Cust_nm").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                ' CustID takes the customer name, not an id column, and LoadData_Count filters
                ' AP_Check by that value.
                CustID = .Fields("Cust_nm").Value.ToString
                txt_Baby_Name.Text = .Fields("Baby_Name").Value.ToString
                ' A book with a null birth date leaves DT_Birth as it was.
                If .Fields("Birth_Date").Value.ToString <> "" Then DT_Birth.Value = CDate(.Fields("Birth_Date").Value.ToString)
                ' A number is assigned as soon as a book is found.
                Call AutoNumber()
            End If
        End With
    End Sub

    Private Sub LoadData_Count()
        Dim Rs As New ADODB.Recordset
        With Rs
            ' In SQL, Count(TimeTh) counts only non-null TimeTh values, so rows where TimeTh is
            ' null are not included in the total.
            Call LoadRs(" SELECT Count(TimeTh) As TimeTh From AP_Check  WHERE 1=1 AND  Cust_id=N'" & Replace(CustID, "'", "''") & "' ", Rs)
            If .RecordCount <> 0 Then
                ' The next visit number is the count plus one. For example, two earlier checks
                ' give 3, which selects index 3. Index 0 is never chosen here.
                Count_K = CDbl(.Fields("TimeTh").Value.ToString) + 1
                ' Five or more earlier checks make Count_K at least 6, which shows the message and
                ' resets the form through Addnew.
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

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        ' The name is checked before the book id, so only the first missing field is reported and
        ' focused.
        If txtName.Text = "" Then
            MsgBox("ກະລຸນາເລືອກລູກຄ້າກ່ອນ !")
            txtName.Focus()

        ElseIf txtBook_Id.Text = "" Then
            MsgBox("ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !")
            txtBook_Id.Focus()

        Else
            ' An empty bill number gets one here. A new entry then calls AutoNumber again on the
            ' next line, even if a number was just assigned.
            If txtBill_no.Text = "" Then
                AutoNumber()
            End If

            If Not EditActive Then AutoNumber()
            Call save()
            Call save_item()
            ' Once EditActive is set, later saves skip the AutoNumber call unless the bill number
            ' is empty.
            EditActive = True

            MsgBox("Save complete!")

        End If


    End Sub
End Class
