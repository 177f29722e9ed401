' Drives a baby check form: it lists birth records joined to the mother's book in grid FG2, finds
' one birth by baby ID or baby barcode when Enter is pressed, and turns combo choices into short
' codes and location IDs held in text boxes. The form-level Baby_id holds an SQL condition; the
' Enter handlers and grid clicks set it, and loaddata_FG2 appends it to its query. SaleID holds
' the baby ID picked in the grid. Several location lookups share the form-level recordset rs. A
' grid double click sets both values and then calls Button5_Click, which loads the chosen baby
' only if it differs from the one shown.
Option Strict Off
Imports System.Data.SqlClient

Partial Public Class Frm_baby_Check
    Inherits System.Windows.Forms.Form

    Private Sub loaddata_FG2()
        ' Setting Rows to 1 keeps only the first row and drops the rest, so each call rebuilds the
        ' list instead of appending to it.
        FG2.Rows = 1
        Dim Str As String
        Dim bRs As ADODB.Recordset
        ' The loop below moves and tests bRs but reads its fields from RSC, so it depends on both
        ' names referring to the same recordset after LoadRs fills RSC.
        bRs = RSC
        ' The filter is whatever condition Baby_id currently holds, pasted after "where 1=1".
        ' Every value put in Baby_id must therefore start with AND, or the SQL breaks.
        Str = "SELECT     AP_Brith_Data_list.Brith_no, AP_Brith_Data_list.B_Date, AP_Brith_Data_list.Book_id, AP_Brith_Data_list.Bar_Code, AP_Brith_Data_list.M_Name, AP_Brith_Data_list.Place, " & _
      "      AP_Brith_Data_list.B_Time, AP_Brith_Data_list.Doctor_Name, AP_Brith_Data_list.Deliver_Name, AP_Brith_Data_list.Birth_Tools, AP_Brith_Data_list.Birth_Type, AP_Brith_Data_list.Baby_ID, " & _
        "        AP_Brith_Data_list.Baby_Health, AP_Brith_Data_list.ABKA_1, AP_Brith_Data_list.ABKA_5, AP_Brith_Data_list.Innormal, AP_Brith_Data_list.Gender, AP_Brith_Data_list.Weight, " & _
         "  AP_Brith_Data_list.Height, AP_Brith_Data_list.Pregn_Age, AP_Brith_Data_list.Symptom, AP_Brith_Data_list.Remark, AP_Brith_Data_list.Stff_Id, AP_Books.Mobile1 " & _
      "     FROM         AP_Brith_Data_list INNER JOIN " & _
       "        AP_Books ON AP_Brith_Data_list.Book_id = AP_Books.Bill_no  where 1=1   " & Baby_id & "  ORDER BY  AP_Brith_Data_list.Brith_no "
        LoadRs(Str, RSC)
        If bRs.RecordCount <> 0 Then
            Do While Not bRs.EOF
                ' Column 0 is the record's position in the recordset, which is 1-based, so the
                ' first row shows 1. Columns 1 to 4 are birth number, book ID, bar code and baby
                ' ID. The click handlers read the baby ID back from column 4, so that order must
                ' not change.
                FG2.AddItem(CStr(bRs.AbsolutePosition) + vbTab + Trim(CStr(RSC.Fields("Brith_no").Value)) + vbTab + Trim((RSC.Fields("Book_id").Value).ToString) + _
                     vbTab + Trim((RSC.Fields("Bar_Code").Value).ToString) + _
                      vbTab + Trim((RSC.Fields("Baby_ID").Value).ToString) + vbTab + Trim((RSC.Fields("M_Name").Value).ToString) + _
                  vbTab + Trim((RSC.Fields("Mobile1").Value).ToString) + _
                   vbTab + Format(CDate(RSC.Fields("B_Date").Value), "dd/MM/yyyy") + vbTab + Trim((RSC.Fields("B_Time").Value).ToString) + _
                   vbTab + Trim((RSC.Fields("Place").Value).ToString) + vbTab + Trim((RSC.Fields("Remark").Value).ToString))
                bRs.MoveNext()
            Loop
        End If
        ' This only drops the local reference; RSC still holds the recordset.
        bRs = Nothing
    End Sub

    Private Sub txt_Pregn_Age_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True
        Else
            txt_Birth_Date.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter does the lookup; every other key falls through with nothing done.
    ''' </summary>
    Private Sub txtbaby_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbaby_id.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim rs As ADODB.Recordset
                Dim Where As String
                ' Single quotes are doubled before the text goes into the SQL, so O'Neil becomes
                ' N'O''Neil'. The condition stays in Baby_id afterwards, so a later grid reload
                ' lists only this baby.
                Baby_id = " AND AP_Brith_Data_list.Baby_ID=N'" + Replace(txtbaby_id.Text, "'", "''") + "'"
                rs = New ADODB.Recordset
                Where = " SELECT   * from AP_Brith_Data_list  WHERE 1=1 " & Baby_id & "  "
                LoadRs(Where, rs)
                With rs
                    ' On a match the form fills from the first record found and calls AutoNumber.
                    ' With no match only book ID, name and bar code are cleared. Other fields, and
                    ' the Baby_id condition, stay as they were.
                    If .RecordCount <> 0 Then
                        GroupBox1.Visible = False
                        txtBook_Id.Text = (.Fields("Book_id").Value).ToString
                        txtbaby_id.Text = (.Fields("Baby_ID").Value).ToString
                        txtName.Text = (.Fields("M_Name").Value).ToString
                        CustID = (.Fields("M_Name").Value).ToString
                        txtBar_Code.Text = (.Fields("Bar_Code").Value).ToString
                        txtBaby_Barcode.Text = (.Fields("Bar_Code_Baby").Value).ToString
                        txt_Baby_Name.Text = (.Fields("Baby_Name").Value).ToString

                        AutoNumber()
                    Else
                        txtBook_Id.Text = ""
                        txtName.Text = ""
                        txtBar_Code.Text = ""
                    End If
                End With
        End Select
    End Sub
    Private Sub txtbaby_id_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbaby_id.KeyPress

    End Sub
    ''' <summary>
    ''' Builds the next baby ID for the book in txtBook_Id by taking the highest stored Baby_ID,
    ''' ordered as text, and adding one to its suffix.
    ''' </summary>
    Private Sub AutoNumbe_Baby()
        Dim Str As String
        Dim Rs As New ADODB.Recordset
        LoadRs("SELECT top 1 Baby_ID from AP_Brith_Data where Book_id =N'" & Replace(txtBook_Id.Text, "'", "''") & "' Order by Baby_ID DESC", Rs)
        If Rs.RecordCount <> 0 Then
            ' Mid takes the characters from position 9 onward, and Val reads the number from them.
            ' If those characters are "07", Val gives 7 and Str becomes "08".
            Str = Format(Val(Mid(Rs.Fields("Baby_ID").Value, 9, 10)) + 1, "00")
        Else
            ' A book with no births yet starts at suffix "01".
            Str = "01"
        End If
        ' The result is the book ID, a dot, then the two-digit suffix.
        txtbaby_id.Text = txtBook_Id.Text + "." + Trim(Str.ToString)
    End Sub
    Private Sub txtbaby_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbaby_id.TextChanged
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    ''' <summary>
    ''' A single click only records the selection, as the baby ID and a matching Baby_id condition.
    ''' Loading waits for Button5 or a double click.
    ''' </summary>
    Private Sub FG2_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG2.ClickEvent
        SaleID = FG2.get_TextMatrix((FG2.Row), 4)
        Baby_id = " AND AP_Brith_Data_list.Baby_ID=N'" + Replace(FG2.get_TextMatrix((FG2.Row), 4), "'", "''") + "'"

    End Sub
    Private Sub FG2_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG2.DblClick
        SaleID = FG2.get_TextMatrix((FG2.Row), 4)
        Baby_id = " AND AP_Brith_Data_list.Baby_ID=N'" + Replace(FG2.get_TextMatrix((FG2.Row), 4), "'", "''") + "'"
        ' The selection has just been stored, so Button5_Click sees the clicked row's baby ID.
        Button5_Click(sender, e)
    End Sub
    Private Sub FG2_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles FG2.SelChange

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Returns when nothing has been picked, or when the picked baby is already the one on
        ' screen. This avoids reloading the same record.
        If SaleID = "" Then Exit Sub
        If txtbaby_id.Text = SaleID Then Exit Sub
        LoadData_Baby_from_FG2()

    End Sub

    ''' <summary>
    ''' Same lookup as the baby ID handler but keyed on the baby barcode. Baby_id is left holding a
    ''' Bar_Code_Baby condition, and the grid query reuses it as it stands.
    ''' </summary>
    Private Sub txtBaby_Barcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBaby_Barcode.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim Rs As ADODB.Recordset
                Dim Where As String
                Baby_id = " AND AP_Brith_Data_list.Bar_Code_Baby=N'" + Replace(txtBaby_Barcode.Text, "'", "''") + "'"
                Rs = New ADODB.Recordset
                Where = " SELECT   * from AP_Brith_Data_list  WHERE 1=1 " & Baby_id & "  "
                LoadRs(Where, Rs)
                With Rs
                    If .RecordCount <> 0 Then
                        GroupBox1.Visible = False
                        txtBook_Id.Text = (.Fields("Book_id").Value).ToString
                        txtbaby_id.Text = (.Fields("Baby_ID").Value).ToString
                        txtName.Text = (.Fields("M_Name").Value).ToString
                        CustID = (.Fields("M_Name").Value).ToString
                        txtBar_Code.Text = (.Fields("Bar_Code").Value).ToString
                        txtBaby_Barcode.Text = (.Fields("Bar_Code_Baby").Value).ToString
                        txt_Baby_Name.Text = (.Fields("Baby_Name").Value).ToString

                        AutoNumber()
                    Else
                        txtBook_Id.Text = ""
                        txtName.Text = ""
                        txtBar_Code.Text = ""
                    End If
                End With
        End Select
    End Sub

    Private Sub txtBaby_Barcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaby_Barcode.TextChanged

    End Sub
    Private Sub txtPlace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        ' Uses the shared rs. If no location has this name, txt_Place_ID keeps its previous value.
        LoadRs("Select *  From AP_Location_ForCheck Where   Locat_nm =N'" & Replace(Trim(txt_Place.Text), "'", "''") & "'", rs)
        If rs.RecordCount > 0 Then
            txt_Place_ID.Text = Trim(rs.Fields("Locat_ID").Value)
        End If
        ' Each of the four place names loads its own combo and shows only its matching controls.
        ' Any other text leaves the visibility and combos as they were.
        If txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Cmb_Prov.Items.Clear()
            ' The province list is limited to the user's Prov_Id. The first entry is selected,
            ' which raises Cmb_Prov's handler and fills txtProv_id.
            load_Cmb(" SELECT ProV_nm FROM AP_Users_Item  where Prov_Id=N'" & Prov_Id & "'  ORDER BY ProV_id ", "ProV_nm", Cmb_Prov)
            If Cmb_Prov.Items.Count > 0 Then Cmb_Prov.SelectedIndex = 0
            Cmb_Prov.Visible = True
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
            ' Districts are limited to the user's province, plus any extra condition held in Dist.
            load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & Trim(Prov_Id) & "' " & Dist & "   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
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
            ' Health services are filtered by the condition in Location_Dist_id, appended after
            ' "Where 1=1".
            load_Cmb(" SELECT *  FROM AP_Health_Service  Where 1=1 " & Location_Dist_id & " ORDER BY Heal_ID ", "Health_Name", Cmb_Health)
            If Cmb_Health.Items.Count > 0 Then Cmb_Health.SelectedIndex = 0
            ' Unlike the other three branches, this one does not uncheck Chk_LBLocat. Whatever
            ' state txtLocat was left in carries over.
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
            ' Central hospitals are filtered by MDST. Selecting the first one raises Cmb_Center's
            ' handler, which fills txtcenter_ID.
            load_Cmb(" SELECT *  FROM AP_Location_Hos_Center where BK_ID='" & MDST & "'    ORDER BY Hos_id ", "Bk_nm", Cmb_Center)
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
    Private Sub txtBaby_State_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaby_State.SelectedIndexChanged
        ' Index 1 maps to code "b" and shows the comment box. Any other index, including -1 when
        ' nothing is selected, maps to "a" and empties the comment. The eyes, navel, urine and
        ' excrements handlers below follow the same rule.
        If txtBaby_State.SelectedIndex = 1 Then
            txtBaby_State_Comment.Visible = True
            txtBaby_State_id.Text = "b"
        Else
            txtBaby_State_Comment.Visible = False
            txtBaby_State_Comment.Text = ""
            txtBaby_State_id.Text = "a"
        End If

    End Sub
    Private Sub txtEyes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEyes.SelectedIndexChanged
        If txtEyes.SelectedIndex = 1 Then
            txtEyes_ID.Text = "b"
            txtEyes_Comment.Visible = True
        Else
            txtEyes_Comment.Visible = False
            txtEyes_Comment.Text = ""
            txtEyes_ID.Text = "a"
        End If

    End Sub
    Private Sub txtNavel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNavel.SelectedIndexChanged
        If txtNavel.SelectedIndex = 1 Then
            txtNavel_id.Text = "b"
            txtNavel_Comment.Visible = True
        Else
            txtNavel_Comment.Visible = False
            txtNavel_Comment.Text = ""
            txtNavel_id.Text = "a"
        End If

    End Sub
    Private Sub txtUrine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUrine.SelectedIndexChanged
        If txtUrine.SelectedIndex = 1 Then
            txtUrine_id.Text = "b"

            txtUrine_Comment.Visible = True
        Else
            txtUrine_Comment.Visible = False
            txtUrine_Comment.Text = ""
            txtUrine_id.Text = "a"
        End If

    End Sub
    Private Sub txtExcrements_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExcrements.SelectedIndexChanged
        If txtExcrements.SelectedIndex = 1 Then
            txtExcrements_Id.Text = "b"
            txtExcrements_Comment.Visible = True
        Else
            txtExcrements_Comment.Visible = False
            txtExcrements_Comment.Text = ""
            txtExcrements_Id.Text = "a"
        End If

    End Sub

    Private Sub txtMother_Powdered_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMother_Powdered.SelectedIndexChanged
        ' Indexes 0, 1 and 2 map to "a", "b" and "c" and hide the comment. Anything else,
        ' including -1, maps to "d" and shows it. The comment text is not cleared when it is
        ' hidden.
        If txtMother_Powdered.SelectedIndex = 0 Then
            txtMother_Powdered_ID.Text = "a"
            txtMother_Powdered_Com.Visible = False
        ElseIf txtMother_Powdered.SelectedIndex = 1 Then
            txtMother_Powdered_ID.Text = "b"
            txtMother_Powdered_Com.Visible = False
        ElseIf txtMother_Powdered.SelectedIndex = 2 Then
            txtMother_Powdered_Com.Visible = False
            txtMother_Powdered_ID.Text = "c"
        Else
            txtMother_Powdered_Com.Visible = True
            txtMother_Powdered_ID.Text = "d"
        End If

    End Sub
    Private Sub Cmb_Health_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Cmb_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Center.SelectedIndexChanged
        ' Looks up the ID by the displayed name through the shared rs. If no row matches,
        ' txtcenter_ID keeps its old value. The health and province handlers below work the same
        ' way.
        LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & Replace(Trim(Cmb_Center.Text), "'", "''") & "'", rs)
        If rs.RecordCount > 0 Then
            txtcenter_ID.Text = Trim(rs.Fields("Hos_id").Value)
        End If
    End Sub
    Private Sub Cmb_Health_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health.SelectedIndexChanged
        LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & Replace(Trim(Cmb_Health.Text), "'", "''") & "'", rs)
        If rs.RecordCount > 0 Then
            txtHealth_ID.Text = Trim(rs.Fields("Heal_ID").Value)
        End If
    End Sub
    Private Sub Cmb_Prov_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Prov.SelectedIndexChanged
        LoadRs("Select *  From AP_Province Where   PV_nm =N'" & Replace(Trim(Cmb_Prov.Text), "'", "''") & "'", rs)
        If rs.RecordCount > 0 Then
            txtProv_id.Text = Trim(rs.Fields("PV_ID").Value)
        End If

    End Sub

    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        Dim rs As New ADODB.Recordset
        ' A local recordset is used here. The lookup also matches PV_id, so a district with the
        ' same name in another province is not picked.
        LoadRs("Select *  From AP_District Where   Dt_nm =N'" & Replace(Trim(Cmb_HDist.Text), "'", "''") & "' and  PV_id =N'" & Trim(Prov_Id) & "' ", rs)
        If rs.RecordCount > 0 Then
            txt_Dist_id.Text = Trim(rs.Fields("Dt_id").Value)
        End If

    End Sub

    Private Sub Chk_LBLocat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_LBLocat.CheckedChanged
        ' The free-text location box can be edited only while its check box is ticked.
        If Chk_LBLocat.Checked = True Then
            txtLocat.Enabled = True
        Else
            txtLocat.Enabled = False
        End If

    End Sub
    Private Sub txtLocat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocat.TextChanged

    End Sub
    Private Sub txtWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeight.TextChanged
        ' Text that is not numeric is left as typed, so no formatting is attempted on it.
        If Not IsNumeric(txtWeight.Text) Then Exit Sub
        ' Setting Text raises TextChanged again. The formatted text, such as "3,251" from
        ' "3250.6", is still numeric and formats to itself, so the second pass changes nothing.
        ' Weight is rounded to whole units, and the grouping mark follows the current culture.
        ' Setting Text puts the caret at the start, so it goes back to the end for the next key.
        txtWeight.Text = Format(CDbl(txtWeight.Text), "#,##0")
        txtWeight.SelectionStart = txtWeight.Text.Length

    End Sub
End Class
