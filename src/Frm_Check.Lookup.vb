' Loads, numbers and saves check-list records for the form Frm_Check. LoadData fills the controls
' from one AP_Check_list row, joined to its AP_Books row and selected by SaleID. Pressing Enter in
' txtBook_Id runs LoadData_BK, which fills the book fields and sets CustID and QtyCK, then calls
' AutoNumber and LoadData_Count to prepare the next check number. Button5 picks a customer through
' FrmCustomer_item and then makes a new 13-digit barcode with RunBarcode. BtnSave checks that the
' name and book id are filled, calls save, AutoNumber and save_item in that order, and then sets
' EditActive. The values SaleID, Book_id, CustID, CustNm, QtyCK, Count_K and EditActive hold the
' state these methods share.
Imports ADODB
Partial Public Class Frm_Check
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the single check row whose Bill_no equals SaleID into the form's controls. txtBill_no
    ''' is disabled first, so a loaded number cannot be edited. When no row matches, no control
    ''' changes except that one.
    ''' </summary>
    Private Sub LoadData()
        Dim rs As New Recordset
        txtBill_no.Enabled = False
        Dim strSql As String
        With rs
            ' Because of the inner join, a check row whose Book_id has no matching
            ' AP_Books.Bill_no is not returned. Quotes in SaleID are doubled so the literal stays
            ' well formed.
            strSql = " SELECT    AP_Check_list.Docter,AP_Check_list.Bill_no, AP_Check_list.Bill_Dt, AP_Check_list.Stff_Id, AP_Check_list.Book_id, AP_Check_list.Bar_Code," _
            & " AP_Check_list.M_Name, AP_Check_list.Mobile, AP_Check_list.Weight,AP_Check_list.Check_HepB, " _
            & "    AP_Check_list.Moving_Service_id,AP_Check_list.Moving_Service,AP_Check_list.Blood_Pressure, AP_Check_list.Pregn_Age, AP_Check_list.Uterus_Heigth," _
            & "AP_Check_list.Position_ID, AP_Check_list.Position, AP_Check_list.HearthBeat,AP_Check_list.Baby_Move_ID, AP_Check_list.Baby_Move, AP_Check_list.Anaemic, " _
            & "  AP_Check_list.Health_Service_id,  AP_Check_list.Other_State, AP_Check_list.Recomment,AP_Check_list.Doctor_Place_id, AP_Check_list.Doctor_Place," _
            & " AP_Check_list.Next_Day,AP_Check_list.Blood_Pressure2,AP_Check_list.Anaemic_id,AP_Check_list.Anaemic_Nm,AP_Check_list.Anaemic_id2,AP_Check_list.Anaemic_Nm2,AP_Check_list.Anaemic_id3,AP_Check_list.Anaemic_Nm3, " _
            & " AP_Check_list.Expect_Date, AP_Check_list.Remark, AP_Check_list.Get_date, AP_Check_list.TimeTh,AP_Check_List.Health_Service,AP_Check_List.Position_Other,AP_Check_list.Have_90_Unit,AP_Check_list.HIV,AP_Check_list.Check_HIV,AP_Check_list.Count_Check, " _
            & "   AP_Check_list.lst_usr, AP_Check_list.Pc_nm, AP_Books.Book_id AS Place " _
            & "    FROM         AP_Check_list INNER JOIN   AP_Books ON AP_Check_list.Book_id = AP_Books.Bill_no " _
            & " WHERE  AP_Check_list.Bill_no='" & Replace(SaleID, "'", "''") & "'  "

            LoadRs(strSql, rs)
            If .RecordCount <> 0 Then
                txtBill_no.Text = .Fields("Bill_no").Value.ToString
                txt_dt.Value = .Fields("Bill_Dt").Value.ToString
                txtStff_Id.Text = .Fields("Stff_Id").Value.ToString
                txtBook_Id.Text = .Fields("Book_id").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txtName.Text = .Fields("M_Name").Value.ToString
                txt_Mobile.Text = .Fields("Mobile").Value.ToString
                txt_Weight.Text = .Fields("Weight").Value.ToString
                txt_Blood_Pressure.Text = .Fields("Blood_Pressure").Value.ToString
                txt_Blood_Pressure2.Text = .Fields("Blood_Pressure2").Value.ToString
                txt_Pregn_Age.Text = .Fields("Pregn_Age").Value.ToString
                txt_Uterus_Heigth.Text = .Fields("Uterus_Heigth").Value.ToString
                txt_Position.Text = .Fields("Position").Value.ToString
                txt_Position_Other.Text = .Fields("Position_Other").Value.ToString
                txt_HearthBeat.Text = .Fields("HearthBeat").Value.ToString
                txt_Baby_Move.Text = .Fields("Baby_Move").Value.ToString
                txt_Other_State.Text = .Fields("Other_State").Value.ToString
                txt_Place_ID.Text = .Fields("Doctor_Place_id").Value.ToString
                txt_Place.Text = .Fields("Doctor_Place").Value.ToString
                txt_Doc_Remark.Text = .Fields("Recomment").Value.ToString
                txtrematk.Text = .Fields("Remark").Value.ToString
                txtdocter.Text = .Fields("Docter").Value.ToString
                txtcount.Text = .Fields("Count_Check").Value.ToString
                txtHealth_ID.Text = .Fields("Health_Service_id").Value.ToString
                ' The health-service id and name fill two pairs of controls,
                ' txtHealth_ID/Cmb_Health and txt_Dist_id/Cmb_HDist, from the same two columns.
                Cmb_Health.Text = .Fields("Health_Service").Value.ToString
                txt_Dist_id.Text = .Fields("Health_Service_id").Value.ToString
                Cmb_HDist.Text = .Fields("Health_Service").Value.ToString


                ' Each flag column is read as text and converted with CDbl. A null field gives ""
                ' and CDbl("") throws, so these columns must hold a number.
                If CDbl(.Fields("Anaemic_id").Value.ToString) = 1 Then
                    txt_Anaemic1.Text = .Fields("Anaemic").Value.ToString
                Else
                    txt_Anaemic1.Text = ""
                End If


                txtLocat.Text = .Fields("Moving_Service").Value.ToString
                ' txtLocat is filled before this test and cleared when the flag is not 1, so a
                ' location shows only when moving service is set.
                If CDbl(.Fields("Moving_Service_id").Value.ToString) = 1 Then
                    Chk_LBLocat.Checked = True
                Else
                    Chk_LBLocat.Checked = False
                    txtLocat.Text = ""
                End If


                ' These flags only ever set their check boxes; when a flag is 0 the box keeps
                ' whatever state it already had.
                If CDbl(.Fields("Have_90_Unit").Value.ToString) = 1 Then
                    Chk_90Unit.Checked = True
                End If

                If CDbl(.Fields("HIV").Value.ToString) = 1 Then
                    Chk_HIV.Checked = True
                End If

                If CDbl(.Fields("Check_HIV").Value.ToString) = 1 Then
                    chk_CheckHIV.Checked = True
                End If

                If CDbl(.Fields("Check_HepB").Value.ToString) = 1 Then
                    chk_HepB.Checked = True
                End If


                ' When Anaemic_id is 1, this replaces the Anaemic text set earlier, so
                ' txt_Anaemic1 ends up showing Anaemic_Nm.
                If CDbl(.Fields("Anaemic_id").Value.ToString) = 1 Then
                    txt_Anaemic1.Text = .Fields("Anaemic_Nm").Value.ToString
                    Radio1.Checked = True
                End If


                If CDbl(.Fields("Anaemic_id2").Value.ToString) = 1 Then
                    txt_Anaemic2.Text = .Fields("Anaemic_Nm2").Value.ToString
                    Radio2.Checked = True
                End If


                If CDbl(.Fields("Anaemic_id3").Value.ToString) = 1 Then
                    txt_Anaemic3.Text = .Fields("Anaemic_Nm3").Value.ToString
                    Radio3.Checked = True
                End If


                ' A null date converts to "", so it counts as absent. The date picker is enabled
                ' only when a date is stored.
                If .Fields("Next_Day").Value.ToString <> "" Then
                    txt_Next_Day.Value = .Fields("Next_Day").Value.ToString
                    chk_next_day.Checked = True
                    txt_Next_Day.Enabled = True
                Else
                    chk_next_day.Checked = False
                    txt_Next_Day.Enabled = False
                End If

                If .Fields("Expect_Date").Value.ToString <> "" Then
                    txt_Birth_Date.Value = .Fields("Expect_Date").Value
                    chk_Birth_Date.Checked = True
                    txt_Birth_Date.Enabled = True
                Else
                    chk_Birth_Date.Checked = False
                    txt_Birth_Date.Enabled = False
                End If

                ' A TimeTh of 5 locks CheckBox2 and shows the count, the same rule LoadData_BK
                ' applies to Vaccin_No.
                If .Fields("TimeTh").Value.ToString = "" Then
                    CheckBox2.Checked = False
                Else
                    QtyCK = CDbl(.Fields("TimeTh").Value.ToString)
                    If QtyCK = 5 Then
                        CheckBox2.Enabled = False
                        txt_TimeTh.Text = .Fields("TimeTh").Value.ToString
                    Else
                        CheckBox2.Enabled = True
                    End If
                End If
            End If
            .Close()
        End With
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        FrmCustomer_item.ShowDialog()

        If CustID = "" Then
            txtName.Focus()
        Else

            txtName.Text = CustID
            txtCust_Nm.Text = CustNm
            ' Calling the Button4 handler makes a new barcode for the chosen customer, which
            ' replaces any barcode already shown.
            Button4_Click(sender, e)
            txtBook_Id.Focus()
        End If
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RunBarcode()
    End Sub
    ''' <summary>
    ''' Builds 12 random digits and appends a mod-10 check digit. Example: for 123456789012 the even
    ''' positions sum to 22, times 3 gives 66; the odd positions sum to 26; the total is 92; 92 Mod
    ''' 10 is 2, so the check digit is 8 and the code is 1234567890128.
    ''' </summary>
    Private Sub RunBarcode()

        Dim CheckSum As Integer
        Dim message As String
        Dim index As Integer
        Dim Odd, Even As Long
        ' Randomize seeds Rnd from the system timer, so each run draws a different sequence.
        Randomize()
        Dim Dg1, Dg2, Dg3, Dg4, Dg5, Dg6, Dg7, Dg8, Dg9, Dg10, Dg11, Dg12 As String
        ' Int(Rnd() * 10) gives 0 to 9, so each Dg is one character and message is exactly 12
        ' characters. The fixed positions the loops below read depend on that length.
        Dg1 = Int(Rnd() * 10)
        Dg2 = Int(Rnd() * 10)
        Dg3 = Int(Rnd() * 10)
        Dg4 = Int(Rnd() * 10)
        Dg5 = Int(Rnd() * 10)
        Dg6 = Int(Rnd() * 10)
        Dg7 = Int(Rnd() * 10)
        Dg8 = Int(Rnd() * 10)
        Dg9 = Int(Rnd() * 10)
        Dg10 = Int(Rnd() * 10)
        Dg11 = Int(Rnd() * 10)
        Dg12 = Int(Rnd() * 10)
        message = Dg1 & Dg2 & Dg3 & Dg4 & Dg5 & Dg6 & Dg7 & Dg8 & Dg9 & Dg10 & Dg11 & Dg12

        'Calculating Checksum by MOD10 method
        'Step 1: Addition of even numbers
        index = 2

        ' Mid is 1-based, so this loop adds the six digits at positions 2, 4, 6, 8, 10 and 12.
        Do
            Even = Even + Val(Mid(message, index, 1))
            index = index + 2
        Loop Until index > 12
        'Step 2: Addition of odd numbers
        index = 1

        ' Adds the six digits at positions 1, 3, 5, 7, 9 and 11; the loop stops once index passes
        ' 11.
        Do
            Odd = Odd + Val(Mid(message, index, 1))
            index = index + 2
        Loop Until index > 11
        'Step 3:Evens Multiply 3
        Even = Even * 3

        'Setp 4: CheckSum=Odd+ Even
        Dim Tsum
        Tsum = Odd + Even
        'Step 5: Checksum = 10 - (Tsum Mod 10) 
        CheckSum = Tsum Mod 10
        ' A remainder of 0 is left as 0, so the appended check digit always stays a single
        ' character from 0 to 9. For example, a total of 90 gives 0, not 10.
        If CheckSum > 0 Then CheckSum = 10 - CheckSum
        message = message + CStr(CheckSum)

        '************************* Calculation over
        If CheckSum <> CDbl(Mid(message, 13, 1)) Then
            MsgBox("ລະຫັດບາໂຄດທີ່ທ່າ¬ສັ່ງປະຕິບັດບໍ່ສາມາດ¬ນຳໃຊ້ໄດ້, ກະລຸ¬າສັ່ງໃໝ່ !")
            Exit Sub
        End If
        txtBar_Code.Text = message
        If message = "0" Then
            txtBar_Code.Text = ""
            RunBarcode()
        End If

        Dim rs As New Recordset
        With rs
            ' Barcodes must be unique in AP_Books. When the code already exists, the box is
            ' cleared and RunBarcode calls itself, repeating until it draws an unused code.
            LoadRs("Select Top 1  Bar_Code From AP_Books WHERE Bar_Code=N'" & message & "'", rs)
            If .RecordCount <> 0 Then
                txtBar_Code.Text = ""
                RunBarcode()

            End If
        End With
    End Sub

    Private Sub txt_Age_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only the digits 0 to 9 (48 to 57) and backspace (8) get through; any other key is marked
        ' handled and dropped.
        Select Case Asc(e.KeyChar)
            Case 48 To 57
            Case 8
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
            Case Keys.Enter
                ' Book_id holds a SQL fragment that LoadData_BK appends after WHERE 1=1. The N
                ' prefix makes it a Unicode literal, and doubled quotes keep it well formed.
                Book_id = " AND AP_Books.Bill_no=N'" & Replace(txtBook_Id.Text, "'", "''") & "'"
                LoadData_BK()

        End Select
    End Sub
    Private Sub loaddata_Cust()
        LoadData_BK()
        If CustID <> "" Then

        End If
    End Sub

    Private Sub txtBook_Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook_Id.TextChanged
    End Sub
    Private Sub LoadData_BK()
        Dim rs As New Recordset
        Dim strSql As String
        With rs
            ' With Book_id empty, the filter is only 1=1, so all joined rows come back and the
            ' first one is used. The inner join with AP_Village leaves out any book whose Vl_Id
            ' has no village row.
            strSql = " SELECT     dbo.AP_Books.*, dbo.AP_Village.Vl_nm " _
           & " FROM         dbo.AP_Books INNER JOIN " _
           & " dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID " _
           & " WHERE 1=1 " & Book_id & " "
            LoadRs(strSql, rs)
            If .RecordCount <> 0 Then
                txtBook_Id.Text = .Fields("Bill_no").Value.ToString
                txtName.Text = .Fields("Cust_nm").Value.ToString
                txtBar_Code.Text = .Fields("Bar_Code").Value.ToString
                txt_Mobile.Text = .Fields("Mobile1").Value.ToString
                ' CustID takes the customer name from the book, so later tests of CustID <> "" see
                ' a customer as chosen.
                CustID = .Fields("Cust_nm").Value.ToString
                ' Vaccin_No must be numeric; an empty value makes CDbl throw here.
                QtyCK = CDbl(.Fields("Vaccin_No").Value.ToString)
                If .Fields("Expect_Date").Value.ToString <> "" Then
                    txt_Birth_Date.Value = .Fields("Expect_Date").Value
                End If
                ' A count of 5 disables both CheckBox2 and txt_TimeTh; any other value enables
                ' both again.
                If QtyCK = 5 Then
                    CheckBox2.Enabled = False
                    txt_TimeTh.Enabled = False
                Else
                    CheckBox2.Enabled = True
                    txt_TimeTh.Enabled = True
                End If
            End If
        End With
        ' Runs even when no book matched. In that case LoadData_Count counts against txtBook_Id
        ' exactly as typed.
        AutoNumber()
        LoadData_Count()

    End Sub
    Private Sub LoadData_Count()
        Dim rs As New Recordset
        Dim strSql As String
        With rs
            ' COUNT skips null Count_Check values. The result plus 1 is the next check number, so
            ' a book with 2 earlier checks gets 3.
            strSql = " SELECT Count(Count_Check) As Count_Check From AP_Check_list " _
          & " WHERE 1=1 AND  Book_id=N'" & Replace(txtBook_Id.Text, "'", "''") & "' "
            LoadRs(strSql, rs)
            If .RecordCount <> 0 Then
                Count_K = CDbl(.Fields("Count_Check").Value.ToString) + 1
                txtcount.Text = Count_K
            Else
                MsgBox("ກະລຸນາກວດສອບການສັກຢາຂອງທ່ານຄືນໃໝ່")
                Addnew()
                Exit Sub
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
    ''' Stops with a message and moves focus unless both the customer name and the book id are
    ''' filled.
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

        Dim rs As New Recordset
        With rs
            LoadRs("SELECT Book_id FROM AP_Check WHERE Book_id = '" & Replace(txtBook_Id.Text, "'", "''") & "'", rs)

            ' save runs first. AutoNumber then runs when there is no bill number or the form is
            ' not in edit mode, and save_item runs last.
            save()
            If txtBill_no.Text = "" Then
                AutoNumber()
            End If
            If EditActive = False Then
                AutoNumber()
            End If
            save_item()
            ' After the first save EditActive is True, so later saves call AutoNumber only when
            ' txtBill_no is empty.
            EditActive = True
            MsgBox("Save complete!")
        End With


    End Sub

End Class
