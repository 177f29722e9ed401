' Records one check visit in AP_Check for a book and drives the form's entry controls. save writes
' the row in stages. It first inserts the core fields, or deletes the book's rows and inserts
' afresh when the book already has rows. It then runs a series of UPDATEs for the count,
' health-service, next-day, expected-date and HIV/HepB columns. Choosing a place in txt_Place
' shows one matching combo box and fills it; that combo's own handler looks up an id into a text
' box, and save later reads that id and the combo's name back. The form-level recordset rs is
' reused by save and by several lookups, so each reader must finish with it before the next LoadRs
' call refills it.
Imports ADODB
Imports System
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class Frm_Check
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a '...' SQL literal without ending it
    ''' early; for example O'Neil becomes O''Neil. The text-box values spliced into SQL throughout
    ''' this file go through here.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub save()
        Dim rst As New ADODB.Recordset
        Dim SQL As String
        Dim sqlcount, SQLA, sql2, sql4 As String

        With rs
            ' The existence test is by book id, not bill number, so any AP_Check row for this book
            ' sends save down the delete-and-reinsert path. LoadRs refills the shared rs, so
            ' anything read from rs before this call is replaced.
            Call LoadRs("SELECT bill_no FROM AP_Check WHERE Book_id = '" & SqlQuote(txtBook_Id.Text) & "'", rs)
            If .RecordCount = 0 Then
                ' First visit for the book gets a plain INSERT. Because CDbl is evaluated while
                ' the string is built, an empty or non-numeric weight or pregnancy age throws
                ' before anything reaches the database. Dates go in as yyyy-MM-dd text, and
                ' Get_date takes the server clock via Getdate().
                Conn.Execute("INSERT INTO AP_Check ( Bill_no, Bill_Dt, Stff_Id, Book_id, Bar_Code, M_Name, Mobile, Weight, Blood_Pressure, Pregn_Age, Uterus_Heigth, Position, HearthBeat, Baby_Move, " & _
                     "     Anaemic, Other_State, Recomment,Doctor_Place_id, Doctor_Place, Remark,Office,  Get_date, lst_usr, Pc_nm) " & _
                     " VALUES('" & SqlQuote(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', '" & SqlQuote(txtStff_Id.Text) & "', N'" & SqlQuote(txtBook_Id.Text) & "', N'" & SqlQuote(txtBar_Code.Text) & "', N'" & SqlQuote(txtName.Text) & "', N'" & SqlQuote(txt_Mobile.Text) & "', " & CDbl(txt_Weight.Text) & ", N'" & SqlQuote(txt_Blood_Pressure.Text) & "', " & CDbl(txt_Pregn_Age.Text) & ", N'" & SqlQuote(txt_Uterus_Heigth.Text) & "', N'" & SqlQuote(txt_Position.Text) & "', N'" & SqlQuote(txt_HearthBeat.Text) & "', N'" & SqlQuote(txt_Baby_Move.Text) & "', N'" & SqlQuote(txt_Anaemic1.Text) & "', N'" & SqlQuote(txt_Other_State.Text) & "', N'" & SqlQuote(txt_Doc_Remark.Text) & "', N'" & SqlQuote(txt_Place_ID.Text) & "', N'" & SqlQuote(txt_Place.Text) & "', N'" & SqlQuote(txtrematk.Text) & "', N'" & SqlQuote(MDST) & "', Getdate(), N'" & SqlQuote(MUserName) & "', '" & SqlQuote(MDServerName) & "')")


            Else

                ' An existing visit for this book is replaced by deleting its row and inserting a
                ' new one. Each Execute runs on its own. Every column not named in the INSERT
                ' comes back NULL, so all the UPDATEs below must run after it to refill them.
                ' CDbl runs while this string is built, before the delete below, so an empty or
                ' non-numeric weight or pregnancy age throws with the old row still there. Both CDbl
                ' and the & concatenation follow the current culture's decimal separator.
                Dim sqlInsert As String = "INSERT INTO AP_Check ( Bill_no, Bill_Dt, Stff_Id, Book_id, Bar_Code, M_Name, Mobile, Weight, Blood_Pressure, Pregn_Age, Uterus_Heigth, Position, HearthBeat, Baby_Move, " & _
                     "     Anaemic, Other_State, Recomment, Doctor_Place_id,Doctor_Place, Remark,Office" & vbTab & ", Get_date, lst_usr, Pc_nm) " & _
                     " VALUES('" & SqlQuote(txtBill_no.Text) & "', '" & Format(txt_dt.Value, "yyyy-MM-dd") & "', '" & SqlQuote(txtStff_Id.Text) & "', N'" & SqlQuote(txtBook_Id.Text) & "', N'" & SqlQuote(txtBar_Code.Text) & "', N'" & SqlQuote(txtName.Text) & "', N'" & SqlQuote(txt_Mobile.Text) & "', " & CDbl(txt_Weight.Text) & ", N'" & SqlQuote(txt_Blood_Pressure.Text) & "', " & CDbl(txt_Pregn_Age.Text) & ", N'" & SqlQuote(txt_Uterus_Heigth.Text) & "', N'" & SqlQuote(txt_Position.Text) & "', N'" & SqlQuote(txt_HearthBeat.Text) & "', N'" & SqlQuote(txt_Baby_Move.Text) & "', N'" & SqlQuote(txt_Anaemic1.Text) & "', N'" & SqlQuote(txt_Other_State.Text) & "', N'" & SqlQuote(txt_Doc_Remark.Text) & "', N'" & SqlQuote(txt_Place_ID.Text) & "', N'" & SqlQuote(txt_Place.Text) & "', N'" & SqlQuote(txtrematk.Text) & "', N'" & SqlQuote(MDST) & "', Getdate(), N'" & SqlQuote(MUserName) & "', '" & SqlQuote(MDServerName) & "')"
                ' Removes every AP_Check row carrying this book id, so the insert on the next line
                ' leaves the book with exactly one row, under the bill number now in txtBill_no.
                Conn.Execute("delete from AP_Check WHERE Book_id= '" & SqlQuote(txtBook_Id.Text) & "'")
                Conn.Execute(sqlInsert)


            End If
        End With

        ' Count_Check is filled differently by mode. When editing, it is recounted from the
        ' AP_Check_list rows for the book; otherwise it is copied from txtcount. Either way the
        ' UPDATE targets the row by bill number, so it has to follow the insert above.
        If EditActive = True Then

            With rst

                sqlcount = " SELECT Count(Count_Check) As Count_Check From AP_Check_list  WHERE 1=1 AND  Book_id=N'" & SqlQuote(txtBook_Id.Text) & "' "
                Call LoadRs(sqlcount, rst)
                If .RecordCount <> 0 Then
                    ' A COUNT query returns one row even when nothing matches, with the value 0,
                    ' so this branch normally runs. If the recordset were empty, Count_K would
                    ' keep its earlier value, because it is shared state and not a local.
                    Count_K = rst.Fields("Count_Check").Value.ToString()
                End If
            End With
            SQL = " UPDATE AP_Check SET  Count_Check ='" & Count_K & "' WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'"

            Conn.Execute(SQL)
        Else

            SQLA = " UPDATE AP_Check SET  Count_Check ='" & SqlQuote(txtcount.Text) & "' WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'"

            Conn.Execute(SQLA)
        End If


        ' Picks which id/name pair fills Health_Service_id and Health_Service. It compares
        ' txt_Place to the same literal place names the place handler uses to show Cmb_Center,
        ' Cmb_HDist, Cmb_Health, txtLocat or Cmb_Prov. A place matching none of them leaves both
        ' columns NULL from the insert.
        If txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then

            Conn.Execute(" UPDATE AP_Check SET  Health_Service_id=N'" & SqlQuote(txtcenter_ID.Text) & "', Health_Service=N'" & SqlQuote(Cmb_Center.Text) & "'" & _
                        "WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")


        ElseIf txt_Place.Text = "ໂຮງໝໍເມືອງ" Then

            Conn.Execute(" UPDATE AP_Check SET  Health_Service_id=N'" & SqlQuote(txt_Dist_id.Text) & "', Health_Service=N'" & SqlQuote(Cmb_HDist.Text) & "'" & _
                        "WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")


        ElseIf txt_Place.Text = "ສຸກສາລາ" Then


            Conn.Execute(" UPDATE AP_Check SET  Health_Service_id=N'" & SqlQuote(txtHealth_ID.Text) & "', Health_Service=N'" & SqlQuote(Cmb_Health.Text) & "'" & _
                         "WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")


        ElseIf txt_Place.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ" Then

            ' For this place only the free text from txtLocat is stored, as Health_Service;
            ' Health_Service_id stays NULL from the insert.
            Conn.Execute(" UPDATE AP_Check SET  Health_Service=N'" & SqlQuote(txtLocat.Text) & "'" & _
                     "WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")


        ElseIf txt_Place.Text = "ໂຮງໝໍແຂວງ" Then

            Conn.Execute(" UPDATE AP_Check SET  Health_Service_id=N'" & SqlQuote(txtProv_id.Text) & "', Health_Service=N'" & SqlQuote(Cmb_Prov.Text) & "'" & _
                        "WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")
        End If
        ' Next_Day and Have_90_Unit are matched by Book_id, the other columns by bill number. Both
        ' insert paths leave the book with a single row, so either key reaches the same row.
        ' Unchecking writes NULL, so an earlier date does not survive a save.
        If chk_next_day.Checked = True Then
            Conn.Execute(" UPDATE AP_Check SET  Next_Day='" & Format(txt_Next_Day.Value, "yyyy-MM-dd") & "' WHERE Book_id= '" & SqlQuote(txtBook_Id.Text) & "'")
        Else
            SQL4 = " UPDATE AP_Check SET  Next_Day =NULL WHERE Book_id= N'" & SqlQuote(txtBook_Id.Text) & "'"
            Conn.Execute(SQL4)
        End If

        ' When checked, the date goes to two tables: Expect_Date on this visit and Birth_Date on
        ' the AP_Books row whose Bill_no equals the book id text. When unchecked, only the visit's
        ' Expect_Date is cleared and AP_Books keeps its last value.
        If chk_Birth_Date.Checked = True Then

            Conn.Execute(" UPDATE AP_Check SET  Expect_Date='" & Format(txt_Birth_Date.Value, "yyyy-MM-dd") & "' WHERE Bill_no= '" & SqlQuote(txtBill_no.Text) & "'")
            Conn.Execute(" UPDATE AP_Books SET  Birth_Date='" & Format(txt_Birth_Date.Value, "yyyy-MM-dd") & "' WHERE Bill_no= '" & SqlQuote(txtBook_Id.Text) & "'")

        Else

            sql2 = " UPDATE AP_Check SET  Expect_Date =NULL WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'"
            Conn.Execute(sql2)

        End If

        ' Each of these check boxes maps to a 1/0 flag. Every save rewrites all four flags in both
        ' branches, so the stored values follow the box states at save time.
        If Chk_90Unit.Checked = True Then
            Conn.Execute(" UPDATE AP_Check SET  Have_90_Unit=1 WHERE Book_id= '" & SqlQuote(txtBook_Id.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check SET  Have_90_Unit=0 WHERE Book_id= '" & SqlQuote(txtBook_Id.Text) & "'")
        End If

        If Chk_HIV.Checked = True Then
            Conn.Execute(" UPDATE AP_Check SET  HIV=1WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check SET  HIV=0WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")

        End If

        If chk_CheckHIV.Checked = True Then
            Conn.Execute(" UPDATE AP_Check SET  Check_HIV=1WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check SET  Check_HIV=0WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")

        End If
        If chk_HepB.Checked = True Then
            Conn.Execute(" UPDATE AP_Check SET  Check_HepB=1WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check SET  Check_HepB=0WHERE bill_no= '" & SqlQuote(txtBill_no.Text) & "'")

        End If


    End Sub

    ''' <summary>
    ''' Empty handler; despite its name it is attached to txtrematk.TextChanged.
    ''' </summary>
    Private Sub txt_Place_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrematk.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Enter builds the shared Book_id filter, an SQL fragment starting with AND that matches
    ''' AP_Books on the scanned bar code, and then loaddata_Cust loads the form from it. Other keys
    ''' are ignored here.
    ''' </summary>
    Private Sub txtBar_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBar_Code.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter
                Book_id = " AND AP_Books.Bar_Code=N'" & SqlQuote(txtBar_Code.Text) & "'"
                loaddata_Cust()
        End Select
    End Sub

    Private Sub txtBar_Code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBar_Code.TextChanged

    End Sub

    Private Sub txt_Mobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Mobile.TextChanged

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Position_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter

                txt_HearthBeat.Focus()
        End Select
    End Sub

    Private Sub txt_Position_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub txt_Baby_Move_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter

                txt_Anaemic1.Focus()
        End Select
    End Sub

    Private Sub txt_Baby_Move_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click

    End Sub

    Private Sub txt_Anaemic_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter

                txt_Other_State.Focus()
        End Select
    End Sub

    Private Sub txt_Anaemic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    ''' <summary>
    ''' Only toggles whether the date picker can be edited. save decides whether to write Next_Day
    ''' from chk_next_day.Checked, not from the picker's Enabled state.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
        Else
            txt_Next_Day.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' FrmCustomer_item runs modally, so MDCusID is read only after the dialog closes, and an empty
    ''' MDCusID is treated as no selection. Otherwise the Book_id filter is set to match
    ''' AP_Books.Bill_no against CustID, and LoadData_BK reloads the form with it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FrmCustomer_item.ShowDialog()
        If MDCusID = "" Then
            txtBook_Id.Focus()
        Else
            txtBook_Id.Text = MDCusID
            Book_id = " AND AP_Books.Bill_no=N'" & SqlQuote(CustID) & "'"
            Call LoadData_BK()

            txtBook_Id.Focus()
        End If
    End Sub

    Private Sub txt_Pregn_Age_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter
                txt_Uterus_Heigth.Focus()
        End Select
    End Sub

    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same pattern as chk_next_day: save reads chk_Birth_Date.Checked to decide between writing
    ''' the date to both tables and clearing Expect_Date.
    ''' </summary>
    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True
        Else
            txt_Birth_Date.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed entry order: weight, blood pressure, pregnancy age, uterus
    ''' height, position, heartbeat, baby move, anaemic, other state. Each KeyDown handler in this
    ''' file with a Keys.Enter case performs one step of it.
    ''' </summary>
    Private Sub txt_Weight_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Weight.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter

                txt_Blood_Pressure.Focus()
        End Select
    End Sub

    Private Sub txt_Weight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Weight.KeyPress

    End Sub

    Private Sub txt_Weight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Weight.TextChanged

    End Sub

    Private Sub txt_Blood_Pressure_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter
                txt_Pregn_Age.Focus()
        End Select
    End Sub

    Private Sub txt_Blood_Pressure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub txt_Uterus_Heigth_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter
                txt_Position.Focus()
        End Select
    End Sub

    Private Sub txt_Uterus_Heigth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub txt_HearthBeat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Enter

                txt_Baby_Move.Focus()
        End Select
    End Sub

    Private Sub txt_HearthBeat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_Other_State_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Other_State.KeyDown

    End Sub

    Private Sub txt_Other_State_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Other_State.TextChanged

    End Sub

    Private Sub txt_Doc_Remark_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Doc_Remark.KeyDown

    End Sub

    Private Sub txt_Doc_Remark_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Doc_Remark.TextChanged

    End Sub

    ''' <summary>
    ''' Does two jobs. It looks up the place's Locat_ID into txt_Place_ID, then shows and refills
    ''' only the combo for the chosen place. If the name is not found, txt_Place_ID keeps its
    ''' previous value.
    ''' </summary>
    Private Sub txtDoctor_Place_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        Dim sql As String

        sql = "Select *  From AP_Location_ForCheck Where   Locat_nm =N'" & SqlQuote(Trim(txt_Place.Text)) & "'"
        LoadRs(sql, rs)

        If rs.RecordCount > 0 Then
            ' rs is read here before the combos below are refilled, because setting SelectedIndex
            ' on those combos fires handlers that reload the same shared rs.
            txt_Place_ID.Text = Trim(rs.Fields("Locat_ID").Value)
        End If

        ' Worked path for this place: Cmb_Prov is filled with ProV_nm rows for the user's province
        ' and index 0 is selected. Cmb_Prov_SelectedIndexChanged then looks up PV_ID into
        ' txtProv_id, and save later writes txtProv_id and Cmb_Prov.Text. The free-text location
        ' place has no branch here, so picking it changes only txt_Place_ID.
        If txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Cmb_Prov.Visible = True

            Cmb_Prov.DropDownStyle = ComboBoxStyle.DropDown

            Cmb_Prov.Items.Clear()
            Call load_Cmb(" SELECT ProV_nm FROM AP_Users_Item  where Prov_Id=N'" & SqlQuote(AllUser.Prov_Id) & "'  ORDER BY ProV_id ", "ProV_nm", Cmb_Prov)

            ' Guarded because setting SelectedIndex to 0 on an empty combo throws
            ' ArgumentOutOfRangeException.
            If Cmb_Prov.Items.Count > 0 Then Cmb_Prov.SelectedIndex = 0
            ' Unchecking Chk_LBLocat fires its handler, which disables txtLocat.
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
            ' AllUser.Dist is appended verbatim as an extra SQL condition after the province
            ' match, so it must be empty or begin with AND.
            Call load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlQuote(Trim(AllUser.Prov_Id)) & "' " & AllUser.Dist & "   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then Cmb_HDist.SelectedIndex = 0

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


            Cmb_Health.Items.Clear()
            ' WHERE 1=1 lets AllUser.Location_Dist_id be appended as-is, whether it is empty or an
            ' AND condition.
            Call load_Cmb(" SELECT *  FROM AP_Health_Service  Where 1=1 " & AllUser.Location_Dist_id & " ORDER BY Heal_ID ", "Health_Name", Cmb_Health)
            If Cmb_Health.Items.Count > 0 Then Cmb_Health.SelectedIndex = 0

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
            Call load_Cmb(" SELECT *  FROM AP_Location_Hos_Center where BK_ID='" & SqlQuote(AllUser.MDST) & "'    ORDER BY Hos_id ", "Bk_nm", Cmb_Center)
            If Cmb_Center.Items.Count > 0 Then Cmb_Center.SelectedIndex = 0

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


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Frm_Location_ForCheck.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checking offers the next count, QtyCK plus one; for example, QtyCK 3 shows 4. Unchecking
    ''' disables the box and selects its first item, which needs txt_TimeTh to have at least one
    ''' item.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            txt_TimeTh.Text = Format(QtyCK + 1.0, "")
            txt_TimeTh.Enabled = True
        Else
            txt_TimeTh.Enabled = False
            txt_TimeTh.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Maps the chosen health-service name to its Heal_ID in txtHealth_ID, which save writes when
    ''' the matching place is chosen. A name with no match leaves the previous id in place.
    ''' </summary>
    Private Sub Cmb_Health_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health.SelectedIndexChanged
        Dim sql As String

        sql = "Select *  From AP_Health_Service Where   Health_Name =N'" & SqlQuote(Trim(Cmb_Health.Text)) & "'"
        LoadRs(sql, rs)

        If rs.RecordCount > 0 Then
            txtHealth_ID.Text = Trim(rs.Fields("Heal_ID").Value)
        End If
    End Sub
    ''' <summary>
    ''' Index 0, 1 and 2 give the codes a, b and c. Any other index, including -1 when nothing is
    ''' selected, gives d and shows txt_Position_Other for free text; for example, index 3 yields d
    ''' with the extra box visible.
    ''' </summary>
    Private Sub txt_Position_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Position.SelectedIndexChanged
        If txt_Position.SelectedIndex = 0 Then
            txt_Position_Other.Visible = False
            txt_Position_ID.Text = "a"
        ElseIf txt_Position.SelectedIndex = 1 Then
            txt_Position_ID.Text = "b"
            txt_Position_Other.Visible = False
        ElseIf txt_Position.SelectedIndex = 2 Then
            txt_Position_ID.Text = "c"
            txt_Position_Other.Visible = False
        Else
            txt_Position_ID.Text = "d"
            txt_Position_Other.Visible = True

        End If
    End Sub

    Private Sub txt_HearthBeat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Anaemic2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same scheme with three codes: 0 gives a, 1 gives b, and every other index, -1 included,
    ''' gives c.
    ''' </summary>
    Private Sub txt_Baby_Move_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Baby_Move.SelectedIndexChanged
        If txt_Baby_Move.SelectedIndex = 0 Then
            txt_Baby_Move_ID.Text = "a"
        ElseIf txt_Baby_Move.SelectedIndex = 1 Then
            txt_Baby_Move_ID.Text = "b"
        Else
            txt_Baby_Move_ID.Text = "c"
        End If
    End Sub

    Private Sub txt_TimeTh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_TimeTh.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Uses a local recordset, so rs is left alone. The lookup also filters on the user's province,
    ''' so a district name that repeats elsewhere resolves to this province's Dt_id.
    ''' </summary>
    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        Dim rst As New ADODB.Recordset
        Dim sql As String

        sql = "Select *  From AP_District Where   Dt_nm =N'" & SqlQuote(Trim(Cmb_HDist.Text)) & "' and  PV_id =N'" & SqlQuote(Trim(AllUser.Prov_Id)) & "' "
        LoadRs(sql, rst)
        If rst.RecordCount > 0 Then
            txt_Dist_id.Text = Trim(rst.Fields("Dt_id").Value)
        End If

    End Sub

    ''' <summary>
    ''' Fills txtcenter_ID, which save writes as Health_Service_id for the matching place. An
    ''' unmatched name keeps the old id.
    ''' </summary>
    Private Sub Cmb_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Center.SelectedIndexChanged
        Dim sql As String

        sql = "Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlQuote(Trim(Cmb_Center.Text)) & "'"
        LoadRs(sql, rs)

        If rs.RecordCount > 0 Then
            txtcenter_ID.Text = Trim(rs.Fields("Hos_id").Value)

        End If
    End Sub

    ''' <summary>
    ''' Fills txtProv_id from the chosen province name for save to write. As with the other lookups,
    ''' no match leaves the previous id.
    ''' </summary>
    Private Sub Cmb_Prov_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Prov.SelectedIndexChanged
        Dim sql As String

        sql = "Select *  From AP_Province Where   PV_nm=N'" & SqlQuote(Trim(Cmb_Prov.Text)) & "'"
        LoadRs(sql, rs)

        If rs.RecordCount > 0 Then
            txtProv_id.Text = Trim(rs.Fields("PV_ID").Value)

        End If
    End Sub

    ''' <summary>
    ''' Enables typing into txtLocat, whose text save stores as Health_Service for the free-text
    ''' place.
    ''' </summary>
    Private Sub Chk_LBLocat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_LBLocat.CheckedChanged
        If Chk_LBLocat.Checked = True Then
            txtLocat.Enabled = True
        Else
            txtLocat.Enabled = False
        End If
    End Sub


    Private Sub txt_Birth_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Birth_Date.ValueChanged

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' These radio handlers only enable their control; nothing in this file disables txt_Anaemic1
    ''' or txt_Anaemic2 again, and save stores txt_Anaemic1 only.
    ''' </summary>
    Private Sub Radio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio1.CheckedChanged
        If Radio1.Checked = True Then
            txt_Anaemic1.Enabled = True

        End If

    End Sub

    Private Sub Radio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio2.CheckedChanged
        If Radio2.Checked = True Then
            txt_Anaemic2.Enabled = True
        End If
    End Sub
End Class
