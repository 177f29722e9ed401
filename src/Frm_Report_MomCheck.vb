' Builds and shows the mother-check reports. Handlers on the filter controls write SQL condition
' fragments into the form's string fields. Button3_Click then appends those fragments after WHERE
' 1=1 to query AP_Check_List, AP_Check and their lookup tables. Place and Place2 carry the
' location scope for AP_Check_List and AP_Check, and Sql and DT carry the period; the login mode,
' the Panel2 boxes and the period controls all rewrite them, so the handler that ran last decides
' their value. For the summary and money reports, count_chk or MomCheck_Money first rewrites the
' shared table AP_Count_MomCheck or RPT_Momcheck, which is then read back and bound to a Crystal
' Reports document shown in a new FrmPreview.
Imports ADODB
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class Frm_Report_MomCheck

    ''' <summary>
    ''' Each field holds an SQL condition starting with " and" (or is empty) and is appended
    ''' verbatim after WHERE 1=1; a field never assigned stays Nothing, which &amp; treats as an
    ''' empty string. Sql and Place filter AP_Check_List, while DT and Place2 filter AP_Check.
    ''' Next_Day, vacin, vitamin, HIV, Check_HIV, Birth_Date, MomChk and HepB are used only in the
    ''' detail report query in Button3_Click.
    ''' </summary>
    Dim DT, Sql, Place, Place2, Next_Day, vacin, vitamin, HIV, Check_HIV, Birth_Date, MomChk, HepB As String

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal; for example it's
    ''' becomes it''s. It adds no quotes itself, so callers wrap the result in quotes.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Puts every filter control into its starting state, then derives the login scope from the
    ''' options on FrmLogin, so that form's controls must still hold the user's login choice.
    ''' </summary>
    Private Sub Frm_Report_MomCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the name already held in Location_nm, which is declared outside this form; the
        ' login checks below may replace Location_nm, but not this header text.
        txt_header.Text = Location_nm
        Cmb_group.SelectedIndex = 0
        Chk_Place.Checked = False
        RadioButton3.Checked = False
        chk_Center.Checked = False
        Chk_HPro.Checked = False
        Chk_HDist.Checked = False
        ' Setting the picker may raise its ValueChanged handler, which writes Birth_Date.
        ' Birth_Date is cleared a few statements later, after this assignment, so the
        ' expected-date filter starts off even if that handler ran.
        txt_Birth_Date.Value = Today
        ' Ticking Chk_Dt runs RadioButton5_CheckedChanged, which builds Sql and DT from the from
        ' and to pickers; Load never sets those two fields itself.
        Chk_Dt.Checked = True
        Place = ""
        Birth_Date = ""
        MomChk = ""
        Chk_Dt.Checked = True
        ' Checking this option raises RadioButton1_CheckedChanged, which sets Place from the login
        ' mode before the same rules run again below.
        RadioButton1.Checked = True
        DT_Month.Value = Today
        DT_year.Value = Today
        ' If the value changes, the from and to pickers' ValueChanged handlers rebuild Sql and DT
        ' as a range from today to today.
        txtFdate.Value = Today
        txtTdate.Value = Today
        txt_Next_Day.Value = Today
        ' Cleared after txt_Next_Day is set, for the same reason as Birth_Date: the picker's
        ' handler would otherwise leave a next-visit filter active.
        Next_Day = ""
        Office_NM = " AND dbo.AP_Check_List.office=" & "'" & SqlText(MDST) & "'"

        ' The four login tests are independent, so when more than one is set the last matching
        ' block wins. The RadioButton1 and RadioButton2 modes filter on both Health_Service_id and
        ' office; CheckBox1 and CheckBox2 filter on Health_Service_id alone.
        If FrmLogin.RadioButton1.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHost_id.Text) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            Location_nm = FrmWelleDor.Label1.Text
        End If
        If FrmLogin.RadioButton2.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(Prov_Id) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            Location_nm = FrmWelleDor.Label1.Text
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(Prov_Id) & "'" & " and AP_Check.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "

        End If
        If FrmLogin.CheckBox1.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

        End If
        If FrmLogin.CheckBox2.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

        End If
        ' Only Admin and Sub-Admin users get Chk_Place and the Panel2 location picker; everyone
        ' else stays limited to the login scope.
        If Mpermiss = "Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True

        ElseIf Mpermiss = "Sub-Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True
        Else
            Chk_Place.Enabled = False
            Panel2.Enabled = False
        End If
        ' Chk_Place was unchecked above, so Panel2 starts disabled even for administrators until
        ' they tick Chk_Place.
        If Chk_Place.Checked = True Then
            Panel2.Enabled = True
        Else
            Panel2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Picks the report header text from which of the four Panel2 level boxes are ticked. Only the
    ''' exact combinations below get a composed name; any other combination falls back to the login
    ''' form's two labels. The level and selection handlers call it so that txt_header follows their
    ''' changes to Place.
    ''' </summary>
    Private Sub Load_Header()

        ' Province only: a fixed prefix plus the province name. Adding the district also uses the
        ' district combo text, and adding health service joins the service, district and province
        ' names, each with its own prefix.
        If chk_Center.Checked = False And Chk_HPro.Checked = True And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            txt_header.Text = "ໂຮງໝໍ " & TxtPV_NM.Text
        ElseIf chk_Center.Checked = False And Chk_HPro.Checked = True And Chk_HDist.Checked = True And Chk_Health_Service.Checked = False Then
            txt_header.Text = "ໂຮງໝໍ ເມືອງ" & Cmb_HDist.Text & " " & TxtPV_NM.Text
        ElseIf Chk_HPro.Checked = True And chk_Center.Checked = False And Chk_HDist.Checked = True And Chk_Health_Service.Checked = True Then
            txt_header.Text = Cmb_Health_Service.Text & " " & "ເມືອງ " & Cmb_HDist.Text & " " & "ແຂວງ " & TxtPV_NM.Text
        ElseIf Chk_HPro.Checked = False And chk_Center.Checked = True And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            txt_header.Text = cmb_Hcenter.Text
        Else
            txt_header.Text = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Place and Place2 before querying. When Chk_Place is clear they come from the login
    ''' mode. Otherwise they come from the Panel2 boxes, where a later ticked box overrides an
    ''' earlier one: health service over district over province over central. The handler then
    ''' runs one of four reports, chosen by RadioButton1, RadioButton2, RadioButton5, or otherwise
    ''' RadioButton6.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Chk_Place.Checked = False Then
            If FrmLogin.RadioButton1.Checked = True Then

                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHost_id.Text) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
                Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHost_id.Text) & "'" & " and AP_Check.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
                Location_nm = FrmWelleDor.Label1.Text
            End If
            If FrmLogin.RadioButton2.Checked = True Then
                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(Prov_Id) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
                Location_nm = FrmWelleDor.Label1.Text
                Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(Prov_Id) & "'" & " and AP_Check.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            End If
            If FrmLogin.CheckBox1.Checked = True Then
                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
                Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
                Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

            End If
            If FrmLogin.CheckBox2.Checked = True Then
                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
                Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
                Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

            End If
        Else
            ' The Panel2 tests run in the order central, province, district, health service, and
            ' each ticked box overwrites Place. When Chk_Place is ticked but no box is, Place and
            ' Place2 keep whatever a control handler such as txt_Place's or RadioButton4's last
            ' stored.
            If chk_Center.Checked = True Then


                ' Index 0 is the 'all' entry added by chk_Center_CheckedChanged, so it filters by
                ' level only. A named center filters by the Hos_ID held in txtHcenter_id and keeps
                ' the level-1 test; Place2 is not changed in that case.
                If cmb_Hcenter.SelectedIndex = 0 Then
                    Place = " and AP_Check_List.Doctor_Place_id=1"
                    Place2 = " and AP_Check.Doctor_Place_id=1"
                Else


                    Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txtHcenter_id.Text) & "' and " & _
                            "   AP_Check_List.Doctor_Place_id=" & "'1' "

                    Location_nm = cmb_Hcenter.Text
                End If
            End If
            If Chk_HPro.Checked = True Then


                ' For all provinces, Place and Place2 both filter on level 2. For a named
                ' province, Place narrows to its PV_ID while Place2 stays at the level-2 test.
                If TxtPV_NM.SelectedIndex = 0 Then
                    Place = " and AP_Check_List.Doctor_Place_id=2"
                    Place2 = " and AP_Check.Doctor_Place_id=2"

                Else
                    Place2 = " and AP_Check.Doctor_Place_id=2"

                    Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(TxtPV_ID.Text) & "'"


                    Location_nm = "ໂຮງໝໍແຂວງ " & Cmb_HDist.Text


                End If
            End If
            If Chk_HDist.Checked = True Then

                ' Index 0 means all districts; txt_Dist_id is cleared, so later lookups that read
                ' it, such as the health-service list, see no district.
                If Cmb_HDist.SelectedIndex = 0 Then
                    txt_Dist_id.Text = ""
                    Place = " and AP_Check_List.Doctor_Place_id=3"
                    Place2 = " and AP_Check.Doctor_Place_id=3"

                Else

                    ' txt_Dist_id was filled by Cmb_HDist_SelectedIndexChanged from the chosen
                    ' district name.
                    Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txt_Dist_id.Text) & "'"
                    Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(txt_Dist_id.Text) & "'"
                    Location_nm = "ໂຮງໝໍເມືອງ " & Cmb_HDist.Text


                End If
            End If
            If Chk_Health_Service.Checked = True Then
                ' txt_Health_Service_id is set by Cmb_Health_Service_SelectedIndexChanged; if its
                ' name lookup found no row, the box keeps its previous value.
                If Cmb_Health_Service.SelectedIndex = 0 Then
                    Place = " and AP_Check_List.Doctor_Place_id=4"
                    Place2 = " and AP_Check.Doctor_Place_id=4"
                Else
                    Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txt_Health_Service_id.Text) & "'"
                    Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(txt_Health_Service_id.Text) & "'"
                End If
            End If
        End If

        ' LoadRs fills Rs, which is bound to the report class the chosen option needs. Rs is set
        ' to Nothing once the preview is open, after the report has received the data through
        ' SetDataSource.
        Dim Rs As New Recordset
        If RadioButton1.Checked = True Then


            ' Detail report: one row per AP_Check_List visit, joined to its book, address and
            ' office data. The CROSS JOIN with AP_Office copies the office name, phone and logo
            ' onto every row and repeats the rows once per AP_Office row. WHERE 1=1 lets every
            ' optional fragment begin with 'and', and an empty fragment adds nothing.
            Call LoadRs(" SELECT   dbo.AP_Check_List.*, AP_Books.Birth_Date, dbo.AP_Books.Cust_nm,dbo.AP_Books.Vaccin_Check,AP_Books.Expect_Date, " & _
                    "    dbo.AP_Province.PV_nm, dbo.AP_Village.Vl_nm, dbo.AP_District.Dt_nm, dbo.AP_LocationBk.Bk_nm, dbo.AP_Office.off_nm, dbo.AP_Office.Tel,  " & _
                    "  dbo.AP_Office.com_logo  FROM         dbo.AP_Check_List INNER JOIN " & _
                    "     dbo.AP_Books ON dbo.AP_Books.bill_no = dbo.AP_Check_List.Book_id INNER JOIN " & _
                    "    dbo.AP_Province ON dbo.AP_Books.PV_id = dbo.AP_Province.PV_ID INNER JOIN " & _
                    "    dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID INNER JOIN " & _
                    "  dbo.AP_District ON dbo.AP_Books.Dt_ID = dbo.AP_District.Dt_id LEFT OUTER JOIN " & _
                    "  dbo.AP_LocationBk ON dbo.AP_Books.Book_id = dbo.AP_LocationBk.BK_ID CROSS JOIN          " & _
                    " dbo.AP_Office  WHERE 1=1  " & Sql & " " & Place & "   " & Next_Day & "  " & vacin & "  " & vitamin & _
                    "" & Birth_Date & "" & MomChk & " " & HIV & "" & Check_HIV & "" & HepB & " order by AP_Check_List.Bill_Dt ", Rs)
            ' The row count is checked before any report object is made, so an empty result shows
            ' a message and no preview opens.
            If Rs.RecordCount = 0 Then
                MsgBox("Data empty", vbInformation, "Check")
                Exit Sub
            End If
            Dim Frm As New FrmPreview

            ' Cmb_group index 0 picks the date-grouped layout Report_MomCheck_by_date; any other
            ' index picks Report_MomCheck. Both get the same title and period text.
            If Cmb_group.SelectedIndex = 0 Then
                Dim rpt As New Report_MomCheck_by_date()

                Dim Pro As TextObject
                ' Text13 is the title: the Panel2 header built by Load_Header when Chk_Place is
                ' ticked, otherwise the login-scope Location_nm.
                If Chk_Place.Checked = True Then

                    Pro = rpt.ReportDefinition.ReportObjects("Text13")
                    Pro.Text = txt_header.Text
                Else
                    Pro = rpt.ReportDefinition.ReportObjects("Text13")
                    Pro.Text = Location_nm
                End If
                ' T1 is the period caption, chosen by Chk_Dt, then Chk_Month. Chk_year is never
                ' tested, so any state with neither of the first two ticked gets the year caption
                ' from DT_year. The date range uses the pickers' default Date-to-String
                ' conversion, not the MM/dd/yyyy format used in the SQL.
                If Chk_Dt.Checked = True Then
                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
                Else
                    If Chk_Month.Checked = True Then


                        Pro = rpt.ReportDefinition.ReportObjects("T1")
                        ' For a DT_Month value in March, this shows the prefix, then 3/ and the
                        ' four-digit year; the month is not zero-padded.
                        Pro.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year


                    Else

                        Pro = rpt.ReportDefinition.ReportObjects("T1")
                        Pro.Text = "ປະຈຳປີ " & DT_year.Value.Year
                    End If
                End If
                ' SetDataSource binds the recordset. The viewer opens in a new, maximized
                ' FrmPreview at 100% zoom with the group tree hidden.
                rpt.SetDataSource(Rs)
                rpt.Refresh()
                Frm.ReportViewer.ReportSource = rpt
                Frm.ReportViewer.Zoom(100)
                Frm.ReportViewer.DisplayGroupTree = False
                Frm.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else

                Dim rpt As New Report_MomCheck()

                Dim Pro As TextObject
                ' The If just below replaces this text, choosing the same way as the date-grouped
                ' layout does.
                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = Location_nm
                If Chk_Place.Checked = True Then

                    Pro = rpt.ReportDefinition.ReportObjects("Text13")
                    Pro.Text = txt_header.Text
                Else
                    Pro = rpt.ReportDefinition.ReportObjects("Text13")
                    Pro.Text = Location_nm
                End If
                If Chk_Dt.Checked = True Then
                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
                Else
                    If Chk_Month.Checked = True Then


                        Pro = rpt.ReportDefinition.ReportObjects("T1")
                        Pro.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year


                    Else

                        Pro = rpt.ReportDefinition.ReportObjects("T1")
                        Pro.Text = "ປະຈຳປີ " & DT_year.Value.Year
                    End If
                End If
                rpt.SetDataSource(Rs)
                rpt.Refresh()
                Frm.ReportViewer.ReportSource = rpt
                Frm.ReportViewer.Zoom(100)
                Frm.ReportViewer.DisplayGroupTree = False
                Frm.WindowState = FormWindowState.Maximized
                Frm.Show()
            End If
            Rs = Nothing
        ElseIf RadioButton2.Checked = True Then
            ' count_chk must run first. It zeroes the counters of every AP_Count_MomCheck row and
            ' refills row id 1, and this query reads all rows back with the office columns.
            Call count_chk()
            Call LoadRs(" SELECT   dbo.AP_Count_MomCheck.*, dbo.AP_Office.off_nm, dbo.AP_Office.Tel,  " & _
                    "  dbo.AP_Office.com_logo  FROM         dbo.AP_Count_MomCheck  CROSS JOIN          " & _
                    " dbo.AP_Office  ", Rs)
            ' With the CROSS JOIN, the result is empty only if AP_Count_MomCheck or AP_Office has
            ' no rows; all-zero counts still produce a report.
            If Rs.RecordCount = 0 Then
                MsgBox("Data empty", vbInformation, "Check")
                Exit Sub
            End If
            Dim Frm As New FrmPreview

            Dim rpt As New Report_MomCheck_sum()

            Dim Pro As TextObject
            Pro = rpt.ReportDefinition.ReportObjects("Text13")
            Pro.Text = Location_nm
            If Chk_Place.Checked = True Then

                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = txt_header.Text
            Else
                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = Location_nm
            End If
            If Chk_Dt.Checked = True Then
                Pro = rpt.ReportDefinition.ReportObjects("T1")
                Pro.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            Else
                If Chk_Month.Checked = True Then


                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year


                Else

                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If
            End If
            rpt.SetDataSource(Rs)
            rpt.Refresh()
            Frm.ReportViewer.ReportSource = rpt
            Frm.ReportViewer.Zoom(100)
            Frm.ReportViewer.DisplayGroupTree = False
            Frm.WindowState = FormWindowState.Maximized
            Frm.Show()
            Rs = Nothing
        ElseIf RadioButton5.Checked = True Then
            ' MomCheck_Money empties RPT_Momcheck and refills it with blank Health_service names.
            ' The updates below fill those names from the table that matches the current scope, so
            ' they must run after it.
            Call MomCheck_Money()

            ' Without Chk_Place, the name table follows the login option: AP_Location_Hos_Center
            ' for RadioButton1, AP_Province for RadioButton2, AP_District for CheckBox1. A login
            ' with only FrmLogin.CheckBox2 matches none of these, so its rows keep the empty name.
            ' Each update changes only rows whose Health_service_id is found in that table.
            If Chk_Place.Checked = False Then
                If FrmLogin.RadioButton1.Checked = True Then
                    Dim upp As String = "update RPT_Momcheck set Health_service=AP_Location_Hos_Center.BK_nm from AP_Location_Hos_Center where   " & _
                      " RPT_Momcheck.Health_service_id= AP_Location_Hos_Center.Hos_id "
                    Conn.Execute(upp)
                End If

                If FrmLogin.RadioButton2.Checked = True Then
                    Dim uppp As String = "update RPT_Momcheck set Health_service=AP_Province.pv_nm from AP_Province where  " & _
                      " RPT_Momcheck.Health_service_id= AP_Province.pv_id "
                    Conn.Execute(uppp)
                End If

                If FrmLogin.CheckBox1.Checked = True Then
                    Dim uppp As String = " update RPT_Momcheck set Health_service=AP_District.dt_nm from AP_District where   " & _
                      " RPT_Momcheck.Health_service_id= AP_District.dt_id "
                    Conn.Execute(uppp)
                End If
            Else
                ' With Chk_Place, the name table follows the ticked Panel2 boxes. When several are
                ' ticked, all matching updates run in turn, and a later one overwrites the names
                ' for ids found in both tables. Chk_Health_Service on its own runs none of them.
                If chk_Center.Checked = True Then
                    Dim upp As String = "update RPT_Momcheck set Health_service=AP_Location_Hos_Center.BK_nm from AP_Location_Hos_Center where   " & _
                      " RPT_Momcheck.Health_service_id= AP_Location_Hos_Center.Hos_id "
                    Conn.Execute(upp)
                End If
                If Chk_HPro.Checked = True Then
                    Dim uppp As String = "update RPT_Momcheck set Health_service=AP_Province.pv_nm from AP_Province where  " & _
                      " RPT_Momcheck.Health_service_id= AP_Province.pv_id "
                    Conn.Execute(uppp)
                End If
                If Chk_HDist.Checked = True Then
                    Dim uppp As String = " update RPT_Momcheck set Health_service=AP_District.dt_nm from AP_District where   " & _
                      " RPT_Momcheck.Health_service_id= AP_District.dt_id "
                    Conn.Execute(uppp)
                End If
            End If
            ' MomCheck_Money deleted all rows before inserting, so reading the whole table returns
            ' the rows just built for this run.
            Call LoadRs(" SELECT   dbo.RPT_Momcheck.*, dbo.AP_Office.off_nm, dbo.AP_Office.Tel,  " & _
                    "  dbo.AP_Office.com_logo  FROM         dbo.RPT_Momcheck  CROSS JOIN          " & _
                    " dbo.AP_Office  where   1=1  ", Rs)
            If Rs.RecordCount = 0 Then
                MsgBox("Data empty", vbInformation, "Check")
                Exit Sub
            End If
            Dim Frm As New FrmPreview

            Dim rpt As New Report_MomCheck_Money()

            Dim Pro As TextObject
            Pro = rpt.ReportDefinition.ReportObjects("Text13")
            Pro.Text = Location_nm
            If Chk_Place.Checked = True Then

                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = txt_header.Text
            Else
                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = Location_nm
            End If
            If Chk_Dt.Checked = True Then
                Pro = rpt.ReportDefinition.ReportObjects("T1")
                Pro.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            Else
                If Chk_Month.Checked = True Then


                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year


                Else

                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If
            End If
            rpt.SetDataSource(Rs)
            rpt.Refresh()
            Frm.ReportViewer.ReportSource = rpt
            Frm.ReportViewer.Zoom(100)
            Frm.ReportViewer.DisplayGroupTree = False
            Frm.WindowState = FormWindowState.Maximized
            Frm.Show()
            Rs = Nothing
        Else

            ' Same preparation as the money report above; only the final query and the report
            ' class differ.
            Call MomCheck_Money()

            If Chk_Place.Checked = False Then
                If FrmLogin.RadioButton1.Checked = True Then
                    Dim upp As String = "update RPT_Momcheck set Health_service=AP_Location_Hos_Center.BK_nm from AP_Location_Hos_Center where   " & _
                      " RPT_Momcheck.Health_service_id= AP_Location_Hos_Center.Hos_id "
                    Conn.Execute(upp)
                End If

                If FrmLogin.RadioButton2.Checked = True Then
                    Dim uppp As String = "update RPT_Momcheck set Health_service=AP_Province.pv_nm from AP_Province where  " & _
                      " RPT_Momcheck.Health_service_id= AP_Province.pv_id "
                    Conn.Execute(uppp)
                End If

                If FrmLogin.CheckBox1.Checked = True Then
                    Dim uppp As String = " update RPT_Momcheck set Health_service=AP_District.dt_nm from AP_District where   " & _
                      " RPT_Momcheck.Health_service_id= AP_District.dt_id "
                    Conn.Execute(uppp)
                End If
            Else
                If chk_Center.Checked = True Then
                    Dim upp As String = "update RPT_Momcheck set Health_service=AP_Location_Hos_Center.BK_nm from AP_Location_Hos_Center where   " & _
                      " RPT_Momcheck.Health_service_id= AP_Location_Hos_Center.Hos_id "
                    Conn.Execute(upp)
                End If
                If Chk_HPro.Checked = True Then
                    Dim uppp As String = "update RPT_Momcheck set Health_service=AP_Province.pv_nm from AP_Province where  " & _
                      " RPT_Momcheck.Health_service_id= AP_Province.pv_id "
                    Conn.Execute(uppp)
                End If
                If Chk_HDist.Checked = True Then
                    Dim uppp As String = " update RPT_Momcheck set Health_service=AP_District.dt_nm from AP_District where   " & _
                      " RPT_Momcheck.Health_service_id= AP_District.dt_id "
                    Conn.Execute(uppp)
                End If
            End If
            ' Unlike the previous report, this keeps only rows written under MUserName (quotes
            ' doubled for the N'...' literal) whose QTY_Mom is above '0'. Services with no
            ' AP_Check row past the third check therefore drop out.
            Call LoadRs(" SELECT   dbo.RPT_Momcheck.*, dbo.AP_Office.off_nm, dbo.AP_Office.Tel,  " & _
                    "  dbo.AP_Office.com_logo  FROM         dbo.RPT_Momcheck  CROSS JOIN          " & _
                    " dbo.AP_Office  where   lst_usr=N'" & Replace(MUserName, "'", "''") & "' and RPT_Momcheck.QTY_Mom>'0' ", Rs)
            If Rs.RecordCount = 0 Then
                MsgBox("Data empty", vbInformation, "Check")
                Exit Sub
            End If
            Dim Frm As New FrmPreview

            Dim rpt As New Report_Mom_Money()

            Dim Pro As TextObject
            Pro = rpt.ReportDefinition.ReportObjects("Text13")
            Pro.Text = Location_nm
            If Chk_Place.Checked = True Then

                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = txt_header.Text
            Else
                Pro = rpt.ReportDefinition.ReportObjects("Text13")
                Pro.Text = Location_nm
            End If
            If Chk_Dt.Checked = True Then
                Pro = rpt.ReportDefinition.ReportObjects("T1")
                Pro.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            Else
                If Chk_Month.Checked = True Then


                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year


                Else

                    Pro = rpt.ReportDefinition.ReportObjects("T1")
                    Pro.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If
            End If
            rpt.SetDataSource(Rs)
            rpt.Refresh()
            Frm.ReportViewer.ReportSource = rpt
            Frm.ReportViewer.Zoom(100)
            Frm.ReportViewer.DisplayGroupTree = False
            Frm.WindowState = FormWindowState.Maximized
            Frm.Show()
            Rs = Nothing
        End If
    End Sub
    'momcheck Money
    Private Sub MomCheck_Money()
        ' Deletes every row, not just this user's, before rebuilding; only the insert below writes
        ' lst_usr.
        Conn.Execute("delete from RPT_Momcheck where  1=1 ")
        If Chk_Place.Checked = True Then
            If chk_Center.Checked = True Then
                ' Place, Health_Service and office are inserted as empty text; lst_usr records
                ' MUserName with its quotes doubled.
                Conn.Execute("  insert into RPT_Momcheck(Place_id,Place,Health_Service_id,Health_Service,Moving_Service_id,Moving_Service,lst_usr,office) " & _
                    " select Doctor_Place_id,'',Health_Service_id,  " & _
                    " '',Moving_Service_id,Moving_Service ,N'" & Replace(MUserName, "'", "''") & "',''  from AP_Check_List where 1=1 and " & _
                    " Doctor_Place_id='1'  " & " " & Sql & " " & Place & " " & _
                    "group by  Doctor_Place_id,Health_Service_id,   " & _
                    " Moving_Service_id,Moving_Service  ")
            Else
                ' Any Panel2 selection other than chk_Center reads the level of its most specific
                ' ticked box: health service 4, district 3, otherwise province 2.
                Conn.Execute("  insert into RPT_Momcheck(Place_id,Place,Health_Service_id,Health_Service,Moving_Service_id,Moving_Service,lst_usr,office) " & _
                     "  select Doctor_Place_id,'',Health_Service_id,  " & _
                     " '',Moving_Service_id,Moving_Service ,N'" & Replace(MUserName, "'", "''") & "',''  from AP_Check_List where 1=1 and " & _
                     " Doctor_Place_id='" & IIf(Chk_Health_Service.Checked, 4, IIf(Chk_HDist.Checked, 3, 2)) & "'  " & " " & Sql & " " & Place & " " & _
                     "group by  Doctor_Place_id,Health_Service_id,   " & _
                     " Moving_Service_id,Moving_Service  ")
            End If
        Else

            ' Without Chk_Place, login RadioButton1 reads level '1'. The other login modes read
            ' the level of their scope: health service 4, district 3, province 2.
            If FrmLogin.RadioButton1.Checked = True Then

                Conn.Execute("  insert into RPT_Momcheck(Place_id,Place,Health_Service_id,Health_Service,Moving_Service_id,Moving_Service,lst_usr,office) " & _
                "  select Doctor_Place_id,'',Health_Service_id,  " & _
                " '',Moving_Service_id,Moving_Service ,N'" & Replace(MUserName, "'", "''") & "',''  from AP_Check_List where 1=1 and " & _
                " Doctor_Place_id='1'  " & " " & Sql & " " & Place & " " & _
                "group by  Doctor_Place_id,Health_Service_id,   " & _
                " Moving_Service_id,Moving_Service  ")

            Else
                Conn.Execute("  insert into RPT_Momcheck(Place_id,Place,Health_Service_id,Health_Service,Moving_Service_id,Moving_Service,lst_usr,office) " & _
                     "  select Doctor_Place_id,'',Health_Service_id,  " & _
                     " '',Moving_Service_id,Moving_Service ,N'" & Replace(MUserName, "'", "''") & "',''  from AP_Check_List where 1=1 and " & _
                     " Doctor_Place_id='" & IIf(FrmLogin.CheckBox2.Checked, 4, IIf(FrmLogin.CheckBox1.Checked, 3, 2)) & "'  " & " " & Sql & " " & Place & " " & _
                     "group by  Doctor_Place_id,Health_Service_id,   " & _
                     " Moving_Service_id,Moving_Service  ")
            End If

        End If
        ' Three updates in one batch: money_check becomes 5000 where Moving_Service_id is '1' and
        ' 10000 where it is '0', and rows with other ids keep their inserted value. Money_Mom
        ' becomes 30000 on every row.
        Conn.Execute(" update RPT_Momcheck set money_check='5000' where Moving_Service_id='1'  update RPT_Momcheck set money_check='10000' where Moving_Service_id='0' " & _
             "  update RPT_Momcheck set Money_Mom='30000' ")


        ' QTY_Check counts the AP_Check_List rows with the same Health_Service_id under Sql and
        ' Place, ignoring Moving_Service, so two rows for one service with different
        ' Moving_Service values get the same count. With Sql empty, the count covers all dates.
        Conn.Execute(" update RPT_Momcheck  set QTY_Check=(select count(*) from AP_Check_List " & _
        "        where RPT_Momcheck.Health_Service_id = AP_Check_List.Health_Service_id  " & Sql & " " & Place & "    )")
        ' QTY_Mom counts the service's AP_Check rows whose Count_Check is above 3, under DT and
        ' Place2 rather than Sql and Place. A row with Count_Check 3 is not counted; one with 4
        ' is.
        Conn.Execute(" update RPT_Momcheck  set QTY_Mom=(select count(*) from AP_Check " & _
        "    where AP_Check.Count_Check >3 and  RPT_Momcheck.Health_Service_id = AP_Check.Health_Service_id  " & DT & " " & Place2 & "    )")
    End Sub

    ''' <summary>
    ''' Recomputes the summary counters in AP_Count_MomCheck: all rows are zeroed, then one UPDATE
    ''' per counter fills row id 1. Facility counters test Doctor_Place_id below 4 and the _vill
    ''' counters test above 3. If a statement raises an error, the sub stops, and the counters not
    ''' yet reached keep the zero from the first statement.
    ''' </summary>
    Private Sub count_chk()

        ' This reset has no WHERE, so every row is zeroed although only row id 1 is refilled.
        Conn.Execute(" update AP_Count_MomCheck set  chk1=0,chk2=0, chk3=0,chk4=0,chk5=0,  TT2=0,Have90Unit=0,HIV=0, Chk_HIV=0, " & _
                     " chk1_vill=0,chk2_vill=0,chk3_vill=0 ,chk4_vill=0,chk5_vill=0,TT2_vill=0,Have90Unit_vill=0,HIV_vill=0,Chk_HIV_vill=0")
        ' chk1 counts every facility visit in AP_Check_List with no Count_Check test; chk2 to chk5
        ' count the visits whose Count_Check equals 2, 3, 4 or 5. All of them use Sql and Place.
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk1= (SELECT COUNT(AP_Check_List.Bill_no) FROM " & _
                    "  AP_Check_List  where 1=1  and    AP_Check_List.Doctor_Place_id<4    " & Sql & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk2= (SELECT COUNT(AP_Check_List.Bill_no) FROM " & _
                    "  AP_Check_List  where 1=1  and    AP_Check_List.Doctor_Place_id<4    and AP_Check_List.Count_Check =2  " & Sql & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk3= (SELECT COUNT(AP_Check_List.Bill_no) FROM " & _
                    "  AP_Check_List  where 1=1  and    AP_Check_List.Doctor_Place_id<4    and AP_Check_List.Count_Check =3  " & Sql & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk4= (SELECT COUNT(AP_Check_List.Bill_no) FROM " & _
                    "  AP_Check_List  where 1=1  and    AP_Check_List.Doctor_Place_id<4    and AP_Check_List.Count_Check =4  " & Sql & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk5= (SELECT COUNT(AP_Check_List.Bill_no) FROM " & _
                    "  AP_Check_List  where 1=1  and    AP_Check_List.Doctor_Place_id<4    and AP_Check_List.Count_Check =5  " & Sql & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        ' TT2, Have90Unit, HIV and Chk_HIV count AP_Check rows by the period in DT but the scope
        ' in Place, whose conditions name AP_Check_List columns that the LEFT OUTER JOIN supplies.
        ' When Place is not empty, AP_Check rows with no matching AP_Check_List row have NULLs
        ' there and drop out. A row matching several AP_Check_List rows is counted once per match.
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.TT2= (SELECT COUNT(AP_Check.book_id) " & _
                    "FROM         AP_Check INNER JOIN         AP_Books ON AP_Check.Book_id = AP_Books.Bill_no  LEFT OUTER JOIN  " & _
                    " AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id where 1=1 and AP_Check.Doctor_Place_id<4   and AP_Books.Vaccin_Check=1 " & DT & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.Have90Unit= (SELECT COUNT(AP_Check.book_id)  FROM " & _
                    " AP_Check LEFT OUTER JOIN  AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id  " & _
                    " where 1=1 and AP_Check.Doctor_Place_id<4   and AP_Check.Have_90_Unit=1 " & DT & "" & Place & ")  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.HIV= (SELECT COUNT(AP_Check.book_id) FROM " & _
                    " AP_Check LEFT OUTER JOIN  AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id  " & _
                    " where 1=1 and AP_Check.Doctor_Place_id<4   and AP_Check.HIV=1 " & DT & "" & Place & "  )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.Chk_HIV= (SELECT COUNT(AP_Check.book_id) FROM " & _
                    " AP_Check LEFT OUTER JOIN  AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id " & _
                    "  where 1=1 and AP_Check.Doctor_Place_id<4   and AP_Check.Check_HIV=1 " & DT & "" & Place & ")  where AP_Count_MomCheck.id = 1 ")

        ' The village counters read AP_Check alone, with DT and Place2. chk1_vill to chk4_vill
        ' test the exact Count_Check values 1 to 4, while chk5_vill counts Count_Check above 4, so
        ' a sixth visit is counted there too.
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk1_vill= (SELECT COUNT(AP_Check.book_id) FROM " & _
                    " AP_Check   where 1=1 and AP_Check.Doctor_Place_id>3   and AP_Check.Count_Check =1 " & DT & "" & Place2 & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk2_vill= (SELECT COUNT(AP_Check.book_id) FROM " & _
                    " AP_Check  where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.Count_Check =2 " & DT & "" & Place2 & "  )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk3_vill= (SELECT COUNT(AP_Check.book_id)  FROM " & _
                     " AP_Check   where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.Count_Check =3 " & DT & "" & Place2 & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk4_vill= (SELECT COUNT(AP_Check.book_id) FROM " & _
                    " AP_Check   where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.Count_Check =4 " & DT & "" & Place2 & ")  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.chk5_vill= (SELECT COUNT(AP_Check.book_id)  FROM " & _
                    " AP_Check   where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.Count_Check >4 " & DT & "" & Place2 & "  )  where AP_Count_MomCheck.id = 1 ")
        ' The village TT2, Have90Unit, HIV and Chk_HIV counters use the same joins and the same
        ' Place scope as the facility ones; only the level test differs.
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.TT2_vill= (SELECT COUNT(AP_Check.book_id) " & _
                    "FROM         AP_Check INNER JOIN         AP_Books ON AP_Check.Book_id = AP_Books.Bill_no  LEFT OUTER JOIN  " & _
                    " AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id  where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Books.Vaccin_Check=1 " & DT & "" & Place & ")  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.Have90Unit_vill= (SELECT COUNT(AP_Check.book_id) " & _
                    "FROM  AP_Check LEFT OUTER JOIN  AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id  where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.Have_90_Unit=1 " & DT & "" & Place & ")  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.HIV_vill= (SELECT COUNT(AP_Check.book_id) " & _
                    "FROM  AP_Check LEFT OUTER JOIN  AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id   where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.HIV=1 " & DT & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
        Conn.Execute(" update AP_Count_MomCheck set  AP_Count_MomCheck.Chk_HIV_vill= (SELECT COUNT(AP_Check.book_id) " & _
                    "FROM  AP_Check LEFT OUTER JOIN  AP_Check_List ON AP_Check.Book_id = AP_Check_List.Book_id  where 1=1 and AP_Check.Doctor_Place_id>3 and AP_Check.Check_HIV=1 " & DT & "" & Place & " )  where AP_Count_MomCheck.id = 1 ")
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the broad scope while Chk_Place is ticked. Index 0 clears both scope fields and
    ''' disables the level boxes, index 1 limits both tables to village level (Doctor_Place_id above
    ''' 3), and any later index clears the fields and enables the level choices again. Button3_Click
    ''' replaces Place and Place2 only when a level box is ticked, so otherwise the values set here
    ''' reach the queries.
    ''' </summary>
    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        If txt_Place.SelectedIndex = 0 Then
            Office_NM = " AND dbo.AP_Check_List.office=" & "'" & SqlText(MDST) & "'"
            Place = ""
            Place2 = ""
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
            ' When their state changes, unticking chk_Center and Chk_HPro runs their handlers;
            ' both clear their combos, and Chk_HPro's also clears Place, Place2 and Prov.
            chk_Center.Checked = False
            chk_Center.Enabled = False
            cmb_Hcenter.Enabled = False
            Chk_HPro.Checked = False
            Chk_HPro.Enabled = False
            Chk_Health_Service.Enabled = False
            Chk_HDist.Enabled = False
        ElseIf txt_Place.SelectedIndex = 1 Then
            Place = " and AP_Check_List.Doctor_Place_id>3"
            Place2 = " and AP_Check.Doctor_Place_id>3"
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
        Else
            Place = ""
            Place2 = ""
            RadioButton3.Enabled = True
            RadioButton4.Enabled = True
            ' Checking RadioButton3 runs its handler, which enables the same three level boxes.
            RadioButton3.Checked = True
            chk_Center.Enabled = True
            cmb_Hcenter.Enabled = True
            Chk_HPro.Enabled = True
            Chk_Health_Service.Enabled = True
            Chk_HDist.Enabled = True

        End If
    End Sub

    Private Sub txtFdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFdate.ValueChanged
        ' Rebuilds both range filters from both pickers, with dates as month/day/year text.
        ' BETWEEN includes both end dates. Whichever period handler runs last owns Sql and DT, so
        ' a change here replaces an earlier month or year filter.
        DT = " AND AP_Check.Bill_Dt between " & "'" & Format(txtFdate.Value, "MM/dd/yyyy") & "'" & "AND " & _
                 "'" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
        Sql = " AND AP_Check_List.Bill_Dt between " & "'" & Format(txtFdate.Value, "MM/dd/yyyy") & "'" & "AND " & _
                "'" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub txtTdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTdate.ValueChanged
        ' Same text as the from-picker handler; both dates are read again, so the order of edits
        ' does not matter.
        DT = " AND AP_Check.Bill_Dt between " & "'" & Format(txtFdate.Value, "MM/dd/yyyy") & "'" & "AND " & _
                 "'" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
        Sql = " AND AP_Check_List.Bill_Dt between " & "'" & Format(txtFdate.Value, "MM/dd/yyyy") & "'" & "AND " & _
                "'" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub Chk_Place_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Place.CheckedChanged
        ' Ticking moves the scope source to Panel2 and resets txt_Place to index 0, whose handler
        ' clears the fields and disables the level boxes; unticking returns to the login scope.
        ' Both branches empty Place and Place2, so no location filter is held until Button3_Click
        ' rebuilds them.
        If Chk_Place.Checked = True Then
            Panel2.Enabled = True
            txt_Place.SelectedIndex = 0
            txt_Place.Enabled = True
            Office_NM = " AND dbo.AP_Check_List.office=" & "'" & SqlText(MDST) & "'"
            Place = ""
            Place2 = ""
        Else
            Panel2.Enabled = False
            txt_Place.Enabled = False
            Place = ""
            Place2 = ""
            Office_NM = " AND dbo.AP_Check_List.office=" & "'" & SqlText(MDST) & "'"
            txt_Place.Text = ""
            RadioButton3.Checked = False
            RadioButton3.Enabled = False

        End If
    End Sub

    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        ' Compares AP_Check_List.Next_Day with the picker date, written as month/day/year text in
        ' an N'...' literal; only the detail report uses this filter.
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
            Next_Day = " and AP_Check_List.Next_Day=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
        Else
            txt_Next_Day.Enabled = False
            Next_Day = ""
        End If
    End Sub

    Private Sub txt_Next_Day_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Next_Day.ValueChanged
        ' Writes the filter even when chk_next_day is unticked. The picker is disabled then, so
        ' only code such as Load changes it, and Load clears Next_Day afterwards.
        Next_Day = " and AP_Check_List.Next_Day=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub Chk_90Unit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_90Unit.CheckedChanged
        ' Limits the detail report to visits with Have_90_Unit=1.
        If Chk_90Unit.Checked = True Then
            vitamin = " and AP_Check_List.Have_90_Unit=1"
        Else
            vitamin = ""
        End If
    End Sub

    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        ' Filters on AP_Books.Expect_Date equal to the picker date as month/day/year text; of the
        ' queries here, only the detail query joins AP_Books.
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True
            Birth_Date = " and AP_Books.Expect_Date=N'" & Format(txt_Birth_Date.Value, "MM/dd/yyyy") & "'"
        Else
            txt_Birth_Date.Enabled = False
            Birth_Date = ""
        End If
    End Sub

    Private Sub txt_Birth_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Birth_Date.ValueChanged
        ' As with Next_Day, this writes the filter whether or not chk_Birth_Date is ticked, and
        ' Load clears Birth_Date after setting the picker.
        Birth_Date = " and AP_Books.Expect_Date=N'" & Format(txt_Birth_Date.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub Chk_Mom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Mom.CheckedChanged
        ' Enables Cmb_Mom and builds MomChk from its current index. Index 5 means five checks or
        ' more; any other index tests Count_Check equal to txtMon_Chk_id, which Cmb_Mom's handler
        ' fills. Unticking clears the filter.
        If Chk_Mom.Checked = True Then
            Cmb_Mom.SelectedItem = 0
            Cmb_Mom.Enabled = True
            If Cmb_Mom.SelectedIndex = 5 Then
                MomChk = " and AP_Check_List.Count_Check>=5"
            Else
                MomChk = " and AP_Check_List.Count_Check=" & "'" & SqlText(txtMon_Chk_id.Text) & "'"
            End If
        Else
            Cmb_Mom.Text = ""
            MomChk = ""
            Cmb_Mom.Enabled = False
        End If
    End Sub

    Private Sub Cmb_Mom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Mom.SelectedIndexChanged
        ' Index 0 means no filter. Indexes 1 to 4 store their number in txtMon_Chk_id and test
        ' Count_Check for equality; index 3, for example, gives and AP_Check_List.Count_Check='3'.
        ' Index 5 tests 5 or more, and any other index leaves MomChk unchanged.
        If Cmb_Mom.SelectedIndex = 0 Then
            MomChk = ""
        ElseIf Cmb_Mom.SelectedIndex = 1 Then
            txtMon_Chk_id.Text = 1
            MomChk = " and AP_Check_List.Count_Check=" & "'" & SqlText(txtMon_Chk_id.Text) & "'"
        ElseIf Cmb_Mom.SelectedIndex = 2 Then
            txtMon_Chk_id.Text = 2
            MomChk = " and AP_Check_List.Count_Check=" & "'" & SqlText(txtMon_Chk_id.Text) & "'"
        ElseIf Cmb_Mom.SelectedIndex = 3 Then
            txtMon_Chk_id.Text = 3
            MomChk = " and AP_Check_List.Count_Check=" & "'" & SqlText(txtMon_Chk_id.Text) & "'"
        ElseIf Cmb_Mom.SelectedIndex = 4 Then
            txtMon_Chk_id.Text = 4
            MomChk = " and AP_Check_List.Count_Check=" & "'" & SqlText(txtMon_Chk_id.Text) & "'"
        ElseIf Cmb_Mom.SelectedIndex = 5 Then
            MomChk = " and AP_Check_List.Count_Check>=5"
        End If

    End Sub

    Private Sub Chk_HIV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HIV.CheckedChanged
        ' Detail report only: keeps visits with HIV=1.
        If Chk_HIV.Checked = True Then
            HIV = " and AP_Check_List.HIV=1"
        Else
            HIV = ""
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' This form's own CheckBox1, not FrmLogin.CheckBox1, adds the Check_HIV=1 filter to the
        ' detail report.
        If CheckBox1.Checked = True Then
            Check_HIV = " and AP_Check_List.Check_HIV=1"
        Else
            Check_HIV = ""
        End If

    End Sub

    Private Sub chk_HepB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_HepB.CheckedChanged
        ' Detail report only: keeps visits with Check_HepB=1.
        If chk_HepB.Checked = True Then
            HepB = " and AP_Check_List.Check_HepB=1"
        Else
            HepB = ""
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' Acts only when checked; RadioButton4's handler does the reverse when that option is
        ' chosen.
        If RadioButton3.Checked = True Then
            Chk_HPro.Enabled = True
            Chk_HDist.Enabled = True
            Chk_Health_Service.Enabled = True
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' Facility-level scope: Doctor_Place_id below 4 for both tables, with the finer level
        ' boxes disabled.
        If RadioButton4.Checked = True Then
            Chk_HPro.Enabled = False
            Chk_HDist.Enabled = False
            Chk_Health_Service.Enabled = False
            Place = " and AP_Check_List.Doctor_Place_id<4"
            Place2 = " and AP_Check.Doctor_Place_id<4"
        End If
    End Sub

    Private Sub Chk_HDist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HDist.CheckedChanged
        ' Reloads the district list for the province in TxtPV_ID, with the 'all' entry first, and
        ' selects index 0; when the index changes, that runs Cmb_HDist_SelectedIndexChanged. Place
        ' then covers all districts at level 3, and unticking falls back to province level 2.
        If Chk_HDist.Checked = True Then
            Cmb_HDist.Enabled = True
            Cmb_HDist.Items.Clear()
            Cmb_HDist.Items.Add("ທັງໝົດ")
            Call load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlText(Trim(TxtPV_ID.Text)) & "'   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then
                Cmb_HDist.SelectedIndex = 0
            End If
            Place = " and AP_Check_List.Doctor_Place_id=3"
            Place2 = " and AP_Check.Doctor_Place_id=3"
        Else
            Place = " and AP_Check_List.Doctor_Place_id=2"
            Place2 = " and AP_Check.Doctor_Place_id=2"
            Cmb_HDist.Enabled = False
            Cmb_HDist.SelectedIndex = 0

        End If
        Call Load_Header()
    End Sub

    Private Sub Chk_Health_Service_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Health_Service.CheckedChanged
        If Chk_Health_Service.Checked = True Then
            Cmb_Health_Service.Enabled = True
            Cmb_Health_Service.SelectedIndex = 0
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")

            ' Loads the health services of the district in txt_Dist_id after the 'all' entry; with
            ' txt_Dist_id cleared, only services stored with an empty Dist_ID can match.
            Call load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText(Trim(txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
            ' All health services: level 4 for both tables. Unticking returns to district level 3.
            Place = " and AP_Check_List.Doctor_Place_id=4"
            Place2 = " and AP_Check.Doctor_Place_id=4"

        Else
            Cmb_Health_Service.Enabled = False
            Cmb_Health_Service.SelectedIndex = 0


            Place = " and AP_Check_List.Doctor_Place_id=3"
            Place2 = " and AP_Check.Doctor_Place_id=3"
        End If
        Call Load_Header()
    End Sub

    Private Sub Chk_HPro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HPro.CheckedChanged
        If Chk_HPro.Checked = True Then
            ' Reloads the province list with the 'all' entry first. Selecting index 0 runs
            ' TxtPV_NM_SelectedIndexChanged, and the test below then sees index 0 and sets
            ' province level 2 for both tables.
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Items.Add("ທັງໝົດ")
            Call load_Cmb(" SELECT PV_nm FROM AP_Province ORDER BY PV_ID ", "PV_nm", TxtPV_NM)
            If TxtPV_NM.Items.Count > 0 Then
                TxtPV_NM.SelectedIndex = 0
            End If
            If TxtPV_NM.SelectedIndex = 0 Then
                Place = " and AP_Check_List.Doctor_Place_id=2"
                Place2 = " and AP_Check.Doctor_Place_id=2"
            Else
                Place2 = " and AP_Check.Doctor_Place_id=2"
                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(TxtPV_ID.Text) & "'"
            End If
        Else
            ' Unticking clears the list, both scope fields and the shared Prov.
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Text = ""


            Place2 = ""
            Place = ""
            Prov = ""
        End If
        Call Load_Header()

    End Sub

    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        ' All districts clears txt_Dist_id and uses level 3. A named district is looked up by name
        ' within the province in TxtPV_ID; if no row matches, txt_Dist_id keeps its previous value
        ' and Place uses it. The health-service list is then reloaded for that district.
        If Cmb_HDist.SelectedIndex = 0 Then
            txt_Dist_id.Text = ""
            Place = " and AP_Check_List.Doctor_Place_id=3"
            Place2 = " and AP_Check.Doctor_Place_id=3"
        Else
            Dim Rs As New Recordset
            Call LoadRs("Select *  From AP_District Where   Dt_nm =N'" & Replace(Trim(Cmb_HDist.Text), "'", "''") & "' and  PV_id =N'" & SqlText(Trim(TxtPV_ID.Text)) & "' ", Rs)
            If Rs.RecordCount > 0 Then
                txt_Dist_id.Text = Trim(Rs.Fields("Dt_id").Value)
            End If
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txt_Dist_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(txt_Dist_id.Text) & "'"
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")

            Call load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText(Trim(txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If


        End If
        Call Load_Header()
    End Sub

    Private Sub Cmb_Health_Service_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health_Service.SelectedIndexChanged
        ' Ignored unless Chk_Health_Service is ticked. When it is ticked, a district change
        ' reloads this list and selects index 0, so this handler replaces the district filter with
        ' the level-4 test.
        If Chk_Health_Service.Checked = True Then
            If Cmb_Health_Service.SelectedIndex = 0 Then
                txt_Health_Service_id.Text = ""
                Place = " and AP_Check_List.Doctor_Place_id=4"
                Place2 = " and AP_Check.Doctor_Place_id=4"
            Else
                Dim Rs As New Recordset
                ' Looks up Heal_ID by name within the district in txt_Dist_id; if no row matches,
                ' txt_Health_Service_id stays as it was.
                Call LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & Replace(Trim(Cmb_Health_Service.Text), "'", "''") & "' and  Dist_ID =N'" & SqlText(Trim(txt_Dist_id.Text)) & "' ", Rs)
                If Rs.RecordCount > 0 Then
                    txt_Health_Service_id.Text = Trim(Rs.Fields("Heal_ID").Value)

                End If
                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txt_Health_Service_id.Text) & "'"
                Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(txt_Health_Service_id.Text) & "'"

            End If
        End If
        Call Load_Header()
    End Sub
    ''' <summary>
    ''' Bound to Chk_Dt. Ticking builds the date-range Sql and DT from both pickers and enables the
    ''' pickers; unticking clears only Sql, so DT keeps the last period written.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Dt.CheckedChanged
        If Chk_Dt.Checked = True Then
            Sql = " AND AP_Check_List.Bill_Dt between " & "'" & Format(txtFdate.Value, "MM/dd/yyyy") & "'" & "AND " & _
                    "'" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            DT = " AND AP_Check.Bill_Dt between " & "'" & Format(txtFdate.Value, "MM/dd/yyyy") & "'" & "AND " & _
                    "'" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            txtFdate.Enabled = True
            txtTdate.Enabled = True
        Else
            txtFdate.Enabled = False
            txtTdate.Enabled = False
            Sql = ""
        End If
    End Sub

    ''' <summary>
    ''' Bound to Chk_Month. Compares the month and year of Bill_Dt with those of DT_Month; a March
    ''' value, for example, gives month(...)='3' plus the four-digit year. Unticking clears both Sql
    ''' and DT.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Month.CheckedChanged
        If Chk_Month.Checked = True Then
            Sql = " and  month(AP_Check_List.Bill_Dt) =" & "'" & Month(DT_Month.Value) & "'" & " and year(AP_Check_List.Bill_Dt) =" & "'" & Year(DT_Month.Value) & "'" & " "
            DT = " and  month(AP_Check.Bill_Dt) =" & "'" & Month(DT_Month.Value) & "'" & " and year(AP_Check.Bill_Dt) =" & "'" & Year(DT_Month.Value) & "'" & " "
            DT_Month.Enabled = True
        Else
            DT_Month.Enabled = False
            Sql = ""
            DT = ""
        End If
    End Sub

    Private Sub Chk_year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_year.CheckedChanged

        ' Year-only filter taken from DT_year; unticking clears both Sql and DT.
        If Chk_year.Checked = True Then
            Sql = " and    year(AP_Check_List.Bill_Dt) =" & "'" & Year(DT_year.Value) & "'" & " "
            DT = " and   year(AP_Check.Bill_Dt) =" & "'" & Year(DT_year.Value) & "'" & " "
            DT_year.Enabled = True
        Else
            DT_year.Enabled = False
            Sql = ""
            DT = ""
        End If
    End Sub

    Private Sub DT_Month_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_Month.ValueChanged
        ' Rewrites the month filter whenever DT_Month changes, even if Chk_Month is not ticked;
        ' DT_year's handler does the same for the year filter.
        Sql = " and  month(AP_Check_List.Bill_Dt) =" & "'" & Month(DT_Month.Value) & "'" & " and year(AP_Check_List.Bill_Dt) =" & "'" & Year(DT_Month.Value) & "'" & " "
        DT = " and  month(AP_Check.Bill_Dt) =" & "'" & Month(DT_Month.Value) & "'" & " and year(AP_Check.Bill_Dt) =" & "'" & Year(DT_Month.Value) & "'" & " "

    End Sub

    Private Sub DT_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_year.ValueChanged
        Sql = " and    year(AP_Check_List.Bill_Dt) =" & "'" & Year(DT_year.Value) & "'" & " "
        DT = " and   year(AP_Check.Bill_Dt) =" & "'" & Year(DT_year.Value) & "'" & " "
    End Sub


    ''' <summary>
    ''' Runs both when the summary option is chosen and when it is left. Place first takes the
    ''' province ID in TxtPV_ID, then any ticked login option replaces it as in Load; Button3_Click
    ''' rebuilds Place again before it queries.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(TxtPV_ID.Text) & "'"
        If FrmLogin.RadioButton1.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHost_id.Text) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            Location_nm = FrmWelleDor.Label1.Text
        End If
        If FrmLogin.RadioButton2.Checked = True Then


            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(Prov_Id) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            Location_nm = FrmWelleDor.Label1.Text

        End If
        If FrmLogin.CheckBox1.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

        End If
        If FrmLogin.CheckBox2.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

        End If

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Index 0, 'all provinces', tests level 2. Any other index looks the province up by name,
    ''' stores PV_ID in TxtPV_ID and Prov_Sym in txtHcenter_Sym, and filters on both; if no row
    ''' matches, the earlier values in those boxes are used. Index 1, the first listed province, is
    ''' then replaced by a test that the first two characters of Bill_no are '01'. Place2 is not
    ''' changed here.
    ''' </summary>
    Private Sub TxtPV_NM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPV_NM.SelectedIndexChanged
        Dim rsQ As New Recordset
        If TxtPV_NM.SelectedIndex = 0 Then

            Place = " and AP_Check_List.Doctor_Place_id=2"
        Else
            Call LoadRs("Select *  From AP_Province Where   PV_nm =N'" & Replace(Trim(TxtPV_NM.Text), "'", "''") & "'", rsQ)
            If rsQ.RecordCount > 0 Then
                TxtPV_ID.Text = Trim(rsQ.Fields("PV_ID").Value)
                txtHcenter_Sym.Text = Trim(rsQ.Fields("Prov_Sym").Value)

            End If
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(TxtPV_ID.Text) & "'" & " and AP_Check_List.office=" & "'" & SqlText(txtHcenter_Sym.Text) & "'" & " "

        End If
        If TxtPV_NM.SelectedIndex = 1 Then
            Place = "  and substring(AP_Check_List.Bill_no,1,2)='01' "

        End If
        Call Load_Header()

    End Sub

    Private Sub chk_Center_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Center.CheckedChanged
        ' Loads every center name after the 'all' entry and selects index 0, which runs
        ' cmb_Hcenter_SelectedIndexChanged; the index test then gives level 1. Unticking only
        ' clears and disables the combo, leaving Place as it was.
        If chk_Center.Checked = True Then
            cmb_Hcenter.Enabled = True
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Items.Add("ທັງໝົດ")
            Call load_Cmb(" SELECT * FROM AP_Location_Hos_Center   ", "Bk_nm", cmb_Hcenter)
            If cmb_Hcenter.Items.Count > 0 Then
                cmb_Hcenter.SelectedIndex = 0
            End If
            If cmb_Hcenter.SelectedIndex = 0 Then
                Place = " and AP_Check_List.Doctor_Place_id=1"
                Place2 = " and AP_Check.Doctor_Place_id=1"
            Else
                Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txtHcenter_id.Text) & "'"
            End If
        Else
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Enabled = False
        End If
    End Sub

    Private Sub cmb_Hcenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Hcenter.SelectedIndexChanged
        Dim rsQ As New Recordset
        ' All centers: level 1, set on Place only. A named center is looked up by name: its Hos_ID
        ' filters both tables, its Bk_id becomes the office filter on AP_Check_List, and its name
        ' becomes the header text. If no row matches, the earlier ids are used.
        If cmb_Hcenter.SelectedIndex = 0 Then

            Place = " and AP_Check_List.Doctor_Place_id=1"
        Else
            Call LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & Replace(Trim(cmb_Hcenter.Text), "'", "''") & "'", rsQ)
            If rsQ.RecordCount > 0 Then
                txtHcenter_id.Text = Trim(rsQ.Fields("Hos_ID").Value)
                txtHcenter_Sym.Text = Trim(rsQ.Fields("Bk_id").Value)

            End If
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(txtHcenter_id.Text) & "'" & " and AP_Check_List.office=" & "'" & SqlText(txtHcenter_Sym.Text) & "'" & " "
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(txtHcenter_id.Text) & "' "
            txt_header.Text = cmb_Hcenter.Text
        End If

    End Sub

    Private Sub txt_Dist_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Dist_id.TextChanged

    End Sub

    Private Sub TxtPV_ID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPV_ID.TextChanged

    End Sub

    Private Sub txtHcenter_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHcenter_id.TextChanged

    End Sub

    Private Sub RadioButton5_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs both when the detail option is chosen and when it is left, including when Load checks
    ''' it; rebuilds Place from the login mode with the same rules as Load.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If FrmLogin.RadioButton1.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHost_id.Text) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            Location_nm = FrmWelleDor.Label1.Text
        End If
        If FrmLogin.RadioButton2.Checked = True Then


            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(Prov_Id) & "'" & " and AP_Check_List.office=" & "'" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'" & " "
            Location_nm = FrmWelleDor.Label1.Text

        End If
        If FrmLogin.CheckBox1.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

        End If
        If FrmLogin.CheckBox2.Checked = True Then
            Place = " and AP_Check_List.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            Place2 = " and AP_Check.Health_Service_id=" & "'" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

        End If
    End Sub
End Class
