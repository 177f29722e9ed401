''' <summary>
''' Builds and shows a baby check report. Checkbox, radio button and combo box handlers each rewrite
''' one SQL fragment held in a form field, and Button3 appends all of them after WHERE 1=1 in one
''' query over AP_Baby_Check_list joined to book, location and office tables. Sql holds the period
''' filter, Place the location filter, and the other string fields one condition each; the handler
''' that ran last decides each value. Location lookups keep ids in hidden text boxes, so province is
''' picked before district and district before health service.
''' </summary>
Public Class Frm_Report_Baby_Check
    ''' <summary>
    ''' Period filter. The date, month and year handlers each replace it whole, and Button3 appends
    ''' it once, so only one period condition reaches the query.
    ''' </summary>
    Dim Sql As String
    ''' <summary>
    ''' Location filter. The load code and every place-related handler write it, so the latest
    ''' selection replaces any earlier one rather than narrowing it.
    ''' </summary>
    Dim Place As String
    ''' <summary>
    ''' Each fragment from here down is either empty or begins with " and". Button3 can therefore
    ''' join them in any combination after WHERE 1=1, even where no space separates them, and an
    ''' empty one drops its condition.
    ''' </summary>
    Dim Baby_but As String
    Dim vacin_1 As String
    Dim vacin_2 As String
    Dim vitamin As String
    Dim Milk_1H As String
    Dim Mom_Milk As String
    Dim check_in7 As String

    Private Sub Frm_Report_MomCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Resetting these checks can run their CheckedChanged handlers, which may clear Place or
        ' Sql. The login-based Place below is assigned afterwards, so it is the value left in
        ' force.
        Chk_Place.Checked = False
        RadioButton3.Checked = False
        chk_Center.Checked = False
        Chk_HPro.Checked = False
        Chk_HDist.Checked = False
        txt_Place.Text = ""
        Place = ""
        txtFdate.Value = Today
        txtTdate.Value = Today
        DT_Month.Value = Today
        DT_year.Value = Today
        Cmb_group.SelectedIndex = 0
        Chk_Place.Checked = False
        RadioButton3.Checked = False
        chk_Center.Checked = False
        Chk_HPro.Checked = False
        Chk_HDist.Checked = False
        ' Checking Chk_Dt runs Chk_Dt_CheckedChanged when the state changes. That handler builds
        ' the opening date-range filter in Sql from the two pickers just set to today.
        Chk_Dt.Checked = True
        Place = ""
        txtFdate.Value = Today
        txtTdate.Value = Today
        DT_Month.Value = Today
        DT_year.Value = Today


        ' The four login options are tested one after another without ElseIf, so if more than one
        ' is set the later test overwrites Place. Doubling each ' keeps the value inside its SQL
        ' literal.
        If FrmLogin.RadioButton1.Checked = True Then
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(FrmLogin.txtHost_id.Text, "'", "''") & "' and AP_Baby_Check_list.office='" & Replace(FrmLogin.txt_Bk_ID.Text, "'", "''") & "' "
        End If
        If FrmLogin.RadioButton2.Checked = True Then
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(AllUser.Prov_Id, "'", "''") & "' and AP_Baby_Check_list.office='" & Replace(FrmLogin.txt_Bk_ID.Text, "'", "''") & "'"
        End If
        If FrmLogin.CheckBox1.Checked = True Then
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(FrmLogin.txtDis_id.Text, "'", "''") & "'"
        End If
        If FrmLogin.CheckBox2.Checked = True Then
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(FrmLogin.txtHSV_id.Text, "'", "''") & "'"
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim MD_RSTEMP As ADODB.Recordset = AllUser.RSC
        ' AP_Office is cross joined, so every check row carries the office name, phone and logo
        ' used by the report. AP_LocationBk is a left join, so a book without a location row is
        ' still listed.
        MDConnection.LoadRs(" SELECT   dbo.AP_Baby_Check_list.*,AP_Books.Mobile1, dbo.AP_Books.Cust_nm,dbo.AP_Books.Vaccin_Check,AP_Books.Expect_Date,AP_Books.Birth_Date, " & _
                          "    dbo.AP_Province.PV_nm, dbo.AP_Village.Vl_nm, dbo.AP_District.Dt_nm, dbo.AP_LocationBk.Bk_nm, dbo.AP_Office.off_nm, dbo.AP_Office.Tel, " & _
                          "   dbo.AP_Office.com_logo  FROM         dbo.AP_Baby_Check_list INNER JOIN  " & _
                          "    dbo.AP_Books ON dbo.AP_Books.bill_no = dbo.AP_Baby_Check_list.Book_id INNER JOIN  " & _
                          "   dbo.AP_Province ON dbo.AP_Books.PV_id = dbo.AP_Province.PV_ID INNER JOIN  " & _
                          "   dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID INNER JOIN  " & _
                          " dbo.AP_District ON dbo.AP_Books.Dt_ID = dbo.AP_District.Dt_id LEFT OUTER  " & _
                          " JOIN   dbo.AP_LocationBk ON dbo.AP_Books.Book_id = dbo.AP_LocationBk.BK_ID CROSS JOIN  " & _
                          "          dbo.AP_Office  WHERE 1=1  " & _
                        Sql & " " & AllUser.longset & " " & Place & "  " & Baby_but & "  " & vacin_1 & "  " & vacin_2 & " " & vitamin & "" & Milk_1H & "" & Mom_Milk & " " & check_in7 & "   order by AP_Baby_Check_list.Bill_no ", AllUser.RSC)
        ' An empty result shows a message and returns before any report object is created.
        If MD_RSTEMP.RecordCount = 0 Then
            MsgBox("Data empty", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Check")
            Return
        End If
        Dim Frm As FrmPreview = New FrmPreview
        ' Cmb_group index 0 picks the by-date layout; any other index uses Report_Baby_Check. Both
        ' branches look up the header objects Text13 and T1 by name, so each report must keep text
        ' objects with those names.
        If Cmb_group.SelectedIndex = 0 Then
            Dim RPName As New Report_Baby_Check_by_date
            Dim txtName As CrystalDecisions.CrystalReports.Engine.TextObject

            txtName = RPName.ReportDefinition.ReportObjects("Text13")
            txtName.Text = FrmWelleDor.Label1.Text

            ' The period label follows Chk_Dt first, then Chk_Month, and otherwise falls back to
            ' the year. For example, with Chk_Month checked and DT_Month in month 3, the label
            ' ends in 3/ followed by the year.
            If Chk_Dt.Checked = True Then
                txtName = RPName.ReportDefinition.ReportObjects("T1")
                txtName.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            ElseIf Chk_Month.Checked = True Then
                txtName = RPName.ReportDefinition.ReportObjects("T1")
                txtName.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
            Else
                txtName = RPName.ReportDefinition.ReportObjects("T1")
                txtName.Text = "ປະຈຳປີ " & DT_year.Value.Year
            End If
            ' The report is bound to AllUser.RSC, the recordset that the query above was loaded
            ' into.
            RPName.SetDataSource(AllUser.RSC)
            RPName.Refresh()
            Frm.ReportViewer.ReportSource = RPName
            Frm.ReportViewer.Zoom(100)
            Frm.ReportViewer.DisplayGroupTree = False
            Frm.WindowState = FormWindowState.Maximized
            Frm.Show()

        Else
            Dim RPName As New Report_Baby_Check
            Dim txtName As CrystalDecisions.CrystalReports.Engine.TextObject

            txtName = RPName.ReportDefinition.ReportObjects("Text13")
            txtName.Text = FrmWelleDor.Label1.Text

            If Chk_Dt.Checked = True Then
                txtName = RPName.ReportDefinition.ReportObjects("T1")
                txtName.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            ElseIf Chk_Month.Checked = True Then
                txtName = RPName.ReportDefinition.ReportObjects("T1")
                txtName.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
            Else
                txtName = RPName.ReportDefinition.ReportObjects("T1")
                txtName.Text = "ປະຈຳປີ " & DT_year.Value.Year
            End If
            RPName.SetDataSource(AllUser.RSC)
            RPName.Refresh()
            Frm.ReportViewer.ReportSource = RPName
            Frm.ReportViewer.Zoom(100)
            Frm.ReportViewer.DisplayGroupTree = False
            Frm.WindowState = FormWindowState.Maximized
            Frm.Show()
        End If

        MD_RSTEMP = Nothing

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged

        ' Index 0 clears the location filter and disables the finer choices, so the report is not
        ' limited by place.
        If txt_Place.SelectedIndex = 0 Then
            AllUser.Office_NM = " AND dbo.AP_Brith_Data_List.office='" & Replace(AllUser.MDST, "'", "''") & "'"
            Place = ""

            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
            chk_Center.Checked = False
            chk_Center.Enabled = False
            cmb_Hcenter.Enabled = False
            Chk_HPro.Checked = False
            Chk_HPro.Enabled = False
        Else
            ' Index 1 keeps rows whose Place_id is above 3 (4 passes, 3 does not). Any other index
            ' clears Place and enables the finer choices, and checking RadioButton3 runs its
            ' handler, which enables the province, district and health service checks.
            If txt_Place.SelectedIndex = 1 Then
                Place = " and AP_Baby_Check_list.Place_id>3"
                RadioButton3.Enabled = False
                RadioButton4.Enabled = False
            Else

                Place = ""
                RadioButton3.Enabled = True
                RadioButton4.Enabled = True
                RadioButton3.Checked = True
                chk_Center.Enabled = True
                cmb_Hcenter.Enabled = True
                Chk_HPro.Enabled = True
            End If
        End If
    End Sub

    Private Sub txtFdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFdate.ValueChanged
        ' The range is rebuilt whenever either picker changes, even while the month or year option
        ' is chosen, so moving a date replaces that filter in Sql. Dates go in as MM/dd/yyyy text,
        ' and BETWEEN includes both ends.
        Sql = " AND AP_Baby_Check_list.Vaccin_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & _
            "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub txtTdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTdate.ValueChanged
        ' Uses the same text as txtFdate_ValueChanged, so both pickers produce one identical
        ' range.
        Sql = " AND AP_Baby_Check_list.Vaccin_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & _
           "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub Chk_Place_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Place.CheckedChanged
        ' Selecting the first entry runs txt_Place_SelectedIndexChanged when the index changes,
        ' and that handler also empties Place.
        If Chk_Place.Checked = True Then
            txt_Place.SelectedIndex = 0
            txt_Place.Enabled = True
            AllUser.Office_NM = " AND dbo.AP_Brith_Data_List.office='" & Replace(AllUser.MDST, "'", "''") & "'"
            Place = ""

        Else
            ' Unchecking clears Place and unchecks RadioButton3, so no location filter is left
            ' over from earlier choices.
            txt_Place.Enabled = False

            Place = ""
            AllUser.Office_NM = " AND dbo.AP_Brith_Data_List.office='" & Replace(AllUser.MDST, "'", "''") & "'"
            txt_Place.Text = ""
            RadioButton3.Checked = False
            RadioButton3.Enabled = False

        End If
    End Sub

    Private Sub Chk_90Unit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_90Unit.CheckedChanged
        ' Each checkbox handler from here adds one equality test on its column, and unchecking
        ' empties the fragment so the test disappears.
        If Chk_90Unit.Checked = True Then
            vitamin = " and AP_Baby_Check_list.Excrements_Id='b'"
        Else
            vitamin = ""
        End If
    End Sub

    Private Sub chk_but_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_but.CheckedChanged
        If chk_but.Checked = True Then
            Baby_but = " and AP_Baby_Check_list.Baby_State_id='b'"
        Else
            Baby_but = ""
        End If
    End Sub

    Private Sub chk_Vaccin2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Vaccin2.CheckedChanged
        If chk_Vaccin2.Checked = True Then
            vacin_2 = " and AP_Baby_Check_list.Navel_id='b'"
        Else
            vacin_2 = ""
        End If
    End Sub

    Private Sub chk_Vaccin1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Vaccin1.CheckedChanged
        If chk_Vaccin1.Checked = True Then
            vacin_1 = " and AP_Baby_Check_list.Eyes_id='b'"
        Else
            vacin_1 = ""
        End If
    End Sub

    Private Sub chk_EatMil1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EatMil1.CheckedChanged
        If chk_EatMil1.Checked = True Then
            Milk_1H = " and AP_Baby_Check_list.Urine_id='b'"
        Else
            Milk_1H = ""
        End If
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Milk_1H = " and AP_Baby_Check_list.Baby_Eat_Mailk=1"

        Else
            Milk_1H = ""
        End If
    End Sub

    Private Sub Chk_Mother_Powdered_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Mother_Powdered.CheckedChanged
        ' Selecting the first option runs txtMother_Powdered_SelectedIndexChanged when the index
        ' changes; the matching 'a' filter is also set directly here.
        If Chk_Mother_Powdered.Checked = True Then
            txtMother_Powdered.SelectedIndex = 0
            Mom_Milk = " and AP_Baby_Check_list.Mother_Powdered_id='a'"
            txtMother_Powdered.Enabled = True


        Else
            ' Mom_Milk is cleared after the text reset, so a selection handler run by that reset
            ' cannot leave a condition behind.
            txtMother_Powdered.Text = ""
            txtMother_Powdered.Enabled = False
            Mom_Milk = ""
        End If
    End Sub

    Private Sub txtMother_Powdered_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMother_Powdered.SelectedIndexChanged
        ' The option index maps to a code: 0 gives 'a', 1 gives 'b', 2 gives 'c', and any other
        ' index, including -1, gives 'd'.
        If txtMother_Powdered.SelectedIndex = 0 Then
            Mom_Milk = " and AP_Baby_Check_list.Mother_Powdered_id='a'"
        Else
            If txtMother_Powdered.SelectedIndex = 1 Then
                Mom_Milk = " and AP_Baby_Check_list.Mother_Powdered_id='b'"
            Else
                If txtMother_Powdered.SelectedIndex = 2 Then
                    Mom_Milk = " and AP_Baby_Check_list.Mother_Powdered_id='c'"
                Else
                    Mom_Milk = " and AP_Baby_Check_list.Mother_Powdered_id='d'"
                End If

            End If

        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            ' Keeps checks made from the birth day through seven days after it. A check 7 days
            ' after birth passes and one 8 days after fails; a check dated before birth gives a
            ' negative DATEDIFF and also fails.
            check_in7 = " and   DATEDIFF(day,AP_Books.Birth_Date,AP_Baby_Check_list.Vaccin_Date) >=0 and DATEDIFF(day,AP_Books.Birth_Date,AP_Baby_Check_list.Vaccin_Date) <=7"

        Else
            check_in7 = ""
        End If
    End Sub

    Private Sub Chk_Dt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Dt.CheckedChanged
        If Chk_Dt.Checked = True Then
            ' Checking builds the same range as the picker handlers and enables the pickers.
            ' Unchecking empties Sql, which drops the period filter whichever option had set it.
            Sql = " AND  AP_Baby_Check_list.Vaccin_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            txtFdate.Enabled = True
            txtTdate.Enabled = True
        Else

            txtFdate.Enabled = False
            txtTdate.Enabled = False
            Sql = ""
        End If
    End Sub

    Private Sub Chk_Month_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Month.CheckedChanged
        If Chk_Month.Checked = True Then
            ' Month and year are compared as quoted numbers. For example, a DT_Month value in
            ' month 3 adds month(...)='3' plus a test against that picker's year.
            Sql = " and  month( AP_Baby_Check_list.Vaccin_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Baby_Check_list.Vaccin_Date) ='" _
            & Year(DT_Month.Value) & "' "
            DT_Month.Enabled = True
        Else
            DT_Month.Enabled = False
            Sql = ""

        End If

    End Sub

    Private Sub DT_Month_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_Month.ValueChanged
        ' Runs on every change to DT_Month, even when the month option is not checked, and
        ' replaces whatever period filter Sql held.
        Sql = " and  month( AP_Baby_Check_list.Vaccin_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Baby_Check_list.Vaccin_Date) ='" _
            & Year(DT_Month.Value) & "' "

    End Sub

    Private Sub Chk_year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_year.CheckedChanged
        If Chk_year.Checked = True Then
            ' Only the year part of DT_year is used; its month and day are ignored.
            Sql = " and    year(AP_Baby_Check_list.Vaccin_Date) ='" & Year(DT_year.Value) & "' "
            DT_year.Enabled = True
        Else
            DT_year.Enabled = False
            Sql = ""

        End If
    End Sub

    Private Sub DT_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_year.ValueChanged
        Sql = " and    year(AP_Baby_Check_list.Vaccin_Date) ='" & Year(DT_year.Value) & "' "

    End Sub


    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' RadioButton3 only enables the three finer location checks and leaves Place unchanged.
        ' The filter then comes from those checks or their combo boxes.
        If RadioButton3.Checked = True Then
            Chk_HPro.Enabled = True
            Chk_HDist.Enabled = True
            Chk_Health_Service.Enabled = True

        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' RadioButton4 disables the finer choices and keeps rows with Place_id below 4 (3 passes,
        ' 4 does not).
        If RadioButton4.Checked = True Then
            Chk_HPro.Enabled = False
            Chk_HDist.Enabled = False
            Chk_Health_Service.Enabled = False
            Place = " and AP_Baby_Check_list.Place_id<4"
        End If
    End Sub

    Private Sub chk_Center_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Center.CheckedChanged
        If chk_Center.Checked = True Then
            cmb_Hcenter.Enabled = True
            ' The list is cleared and gets a fixed first item before load_Cmb adds the centre
            ' names, so index 0 stands for that item and the loaded names follow it.
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Items.Add("ທັງໝົດ")
            Functions.load_Cmb(" SELECT * FROM AP_Location_Hos_Center   ", "Bk_nm", cmb_Hcenter)
            If cmb_Hcenter.Items.Count > 0 Then
                ' Setting index 0 runs cmb_Hcenter_SelectedIndexChanged, which already sets the
                ' Place_id=1 filter; the test below assigns the same value.
                cmb_Hcenter.SelectedIndex = 0
            End If
            If cmb_Hcenter.SelectedIndex = 0 Then
                Place = " and AP_Baby_Check_list.Place_id=1"

            Else
                Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(txtHcenter_id.Text, "'", "''") & "'"

            End If
        Else
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Enabled = False
        End If
    End Sub
    Private Sub cmb_Hcenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Hcenter.SelectedIndexChanged
        If cmb_Hcenter.SelectedIndex = 0 Then
            Place = " and AP_Baby_Check_list.Place_id=1"
        Else
            ' Looks up the chosen centre by name and copies Hos_ID and Bk_id into the hidden text
            ' boxes used to build the filter. If no row matches, those boxes keep their earlier
            ' values.
            Dim Md_Rs As ADODB.Recordset = New ADODB.Recordset
            MDConnection.LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & Replace(Trim(cmb_Hcenter.Text), "'", "''") & "'", Md_Rs)
            If Md_Rs.RecordCount > 0 Then
                txtHcenter_id.Text = Trim(Md_Rs.Fields("Hos_ID").Value)
                txtHcenter_Sym.Text = Trim(Md_Rs.Fields("Bk_id").Value)
            End If
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(txtHcenter_id.Text, "'", "''") & "' and AP_Baby_Check_list.office='" & Replace(txtHcenter_Sym.Text, "'", "''") & "'"
        End If
    End Sub

    Private Sub Chk_HPro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HPro.CheckedChanged
        If Chk_HPro.Checked = True Then
            ' After the fixed first item and the province names load, index 0 selects the
            ' Place_id=2 filter. Unchecking clears the list and Place.
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Items.Add("ທັງໝົດ")
            Functions.load_Cmb(" SELECT PV_nm FROM AP_Province ORDER BY PV_ID ", "PV_nm", TxtPV_NM)
            If TxtPV_NM.Items.Count > 0 Then
                TxtPV_NM.SelectedIndex = 0
            End If
            If TxtPV_NM.SelectedIndex = 0 Then
                Place = " and AP_Baby_Check_list.Place_id=2"
            Else
                Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(TxtPV_ID.Text, "'", "''") & "'"
            End If
        Else

            TxtPV_NM.Items.Clear()
            TxtPV_NM.Text = ""
            Place = ""
        End If

    End Sub

    Private Sub TxtPV_NM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPV_NM.SelectedIndexChanged
        If TxtPV_NM.SelectedIndex = 0 Then
            Place = " and  AP_Baby_Check_list.Place_id=2"
        Else
            ' Looks up the chosen province by name to fill TxtPV_ID. Chk_HDist and Cmb_HDist later
            ' read that id to load and match districts, so the province must be picked before the
            ' district.
            Dim Md_Rs As ADODB.Recordset = New ADODB.Recordset
            MDConnection.LoadRs("Select *  From AP_Province Where   PV_nm =N'" & Replace(Trim(TxtPV_NM.Text), "'", "''") & "'", Md_Rs)
            If Md_Rs.RecordCount > 0 Then
                TxtPV_ID.Text = Trim(Md_Rs.Fields("PV_ID").Value)
                txtHcenter_Sym.Text = Trim(Md_Rs.Fields("Prov_Sym").Value)
            End If
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(TxtPV_ID.Text, "'", "''") & "' and AP_Baby_Check_list.office='" & Replace(txtHcenter_Sym.Text, "'", "''") & "'"
        End If
        ' This test runs after the branch above, so index 1 replaces that filter with a test on
        ' the first two characters of Bill_no. For example, a bill number starting with 01 passes.
        If TxtPV_NM.SelectedIndex = 1 Then
            Place = "  and substring(AP_Baby_Check_list.Bill_no,1,2)='01' "
        End If
    End Sub

    Private Sub Chk_HDist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HDist.CheckedChanged
        If Chk_HDist.Checked = True Then
            Cmb_HDist.Enabled = True
            ' Districts load only for the province id currently in TxtPV_ID. Setting index 0 runs
            ' Cmb_HDist_SelectedIndexChanged, and Place ends as the Place_id=3 group filter.
            Cmb_HDist.Items.Clear()
            Cmb_HDist.Items.Add("ທັງໝົດ")
            Functions.load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & Replace(Trim(TxtPV_ID.Text), "'", "''") & "'   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then
                Cmb_HDist.SelectedIndex = 0
            End If

            Place = " and AP_Baby_Check_list.Place_id=3"
        Else
            Cmb_HDist.Enabled = False
            Cmb_HDist.SelectedIndex = 0
        End If
    End Sub

    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        If Cmb_HDist.SelectedIndex = 0 Then
            ' Index 0 clears txt_Dist_id, so a later health service load is not tied to a
            ' previously chosen district.
            txt_Dist_id.Text = ""
            Place = " and AP_Baby_Check_list.Place_id=3"
        Else

            Dim Md_Rs As ADODB.Recordset = New ADODB.Recordset
            ' The district is matched by its name together with TxtPV_ID, so this lookup depends
            ' on the province chosen earlier.
            MDConnection.LoadRs("Select *  From AP_District Where   Dt_nm =N'" & Replace(Trim(Cmb_HDist.Text), "'", "''") & "' and  PV_id =N'" & Replace(Trim(TxtPV_ID.Text), "'", "''") & "' ", Md_Rs)
            If Md_Rs.RecordCount > 0 Then
                txt_Dist_id.Text = Trim(Md_Rs.Fields("Dt_id").Value)
            End If
            Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(txt_Dist_id.Text, "'", "''") & "'"

            ' The health service list is reloaded for the new district. Setting index 0 runs
            ' Cmb_Health_Service_SelectedIndexChanged, which replaces the district filter with
            ' Place_id=4 when Chk_Health_Service is checked.
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            Functions.load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & Replace(Trim(txt_Dist_id.Text), "'", "''") & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub Chk_Health_Service_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Health_Service.CheckedChanged
        If Chk_Health_Service.Checked = True Then
            Cmb_Health_Service.Enabled = True
            Cmb_Health_Service.SelectedIndex = 0
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            ' Health services load for txt_Dist_id, so a district must already be chosen in
            ' Cmb_HDist.
            Functions.load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & Replace(Trim(txt_Dist_id.Text), "'", "''") & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
            Place = " and AP_Baby_Check_list.Place_id=4"
        Else
            Cmb_Health_Service.Enabled = False
            Cmb_Health_Service.SelectedIndex = 0
        End If
    End Sub

    Private Sub Cmb_Health_Service_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health_Service.SelectedIndexChanged
        ' Acts only while Chk_Health_Service is checked. Otherwise, a list reload triggered from
        ' Cmb_HDist leaves the district filter in Place untouched.
        If Chk_Health_Service.Checked = True Then
            If Cmb_Health_Service.SelectedIndex = 0 Then

                txt_Health_Service_id.Text = ""
                Place = " and AP_Baby_Check_list.Place_id=4"
            Else


                Dim Md_Rs As ADODB.Recordset = New ADODB.Recordset
                ' The service is matched by name and district id. If no row matches,
                ' txt_Health_Service_id keeps its previous value, and the filter below uses that
                ' value.
                MDConnection.LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & Replace(Trim(Cmb_Health_Service.Text), "'", "''") & "' and  Dist_ID =N'" & Replace(Trim(txt_Dist_id.Text), "'", "''") & "' ", Md_Rs)
                If Md_Rs.RecordCount > 0 Then
                    txt_Health_Service_id.Text = Trim(Md_Rs.Fields("Heal_ID").Value)
                End If
                Place = " and AP_Baby_Check_list.Health_Service_id='" & Replace(txt_Health_Service_id.Text, "'", "''") & "'"
            End If

        End If
    End Sub
End Class
