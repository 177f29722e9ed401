' Builds and previews a report of mothers' vaccination dates. Check boxes and combo boxes on the
' form keep SQL condition fragments in form fields, and the location combos look up ids by name
' into hidden text boxes. Button3_Click then uses the place fragment to refill the work table
' RPT_MomVacin_List with one row per matching AP_Books bill. It copies dose dates from
' AP_Books_Item into the table's TT1–TT5 columns, and queries the rows back joined to AP_Books.
' The result goes to a Crystal report shown in FrmPreview. Each fragment holds whatever the
' handler that last ran wrote into it, so the order in which the user changes controls decides the
' filter.
Imports CrystalDecisions.CrystalReports.Engine
Public Class Frm_Report_Mom_Vaccin
    Dim Sql As String
    ''' <summary>
    ''' Place and the other fragment fields below hold either an empty string or a condition that
    ''' begins with " and". That lets them be appended directly after "where 1=1" in a query. Many
    ''' handlers overwrite Place, and the last one to run wins.
    ''' </summary>
    Dim Place As String
    Dim Next_Day As String
    Dim vacin As String
    Dim vitamin As String
    Dim HIV As String
    Dim Check_HIV As String
    Dim Birth_Date As String
    Dim MomChk As String
    Dim HepB As String
    Dim vacin_no As String

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a '...' SQL literal; for example,
    ''' O'Neil becomes O''Neil. No other characters are changed.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Resets the pickers to today and clears the fragments. Only the permission values "Admin" and
    ''' "Sub-Admin" enable the location panel and Chk_Place; any other value disables both. With
    ''' those controls off, Button3_Click takes the place from the login form instead.
    ''' </summary>
    Private Sub Frm_Report_MomCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DT_Month.Value = Today
        DT_year.Value = Today
        ' Changing Chk_Dt.Checked can raise Chk_Dt_CheckedChanged, which rebuilds Sql and enables
        ' the two range pickers.
        Chk_Dt.Checked = True
        txtFdate.Value = Today
        txtTdate.Value = Today
        Place = ""
        Next_Day = ""
        Birth_Date = ""
        MomChk = ""

        ' Button3_Click builds a report only while this option is checked; its other branch does
        ' nothing.
        RadioButton1.Checked = True

        If AllUser.Mpermiss = "Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True
        ElseIf AllUser.Mpermiss = "Sub-Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True

        Else
            Chk_Place.Enabled = False
            Panel2.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Works in four phases in a fixed order: resolve Place, rebuild the work table, fill the dose
    ''' dates, then query and show the report. Each phase reads what the previous one left in the
    ''' database or in the fields.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' With no location box ticked, the place comes from the login form's choices. These Ifs
        ' run in sequence, so a later ticked choice overwrites an earlier one; if RadioButton1 and
        ' CheckBox1 are both checked, the district-only clause from CheckBox1 wins. If none is
        ' checked, Place keeps its earlier value.
        If chk_Center.Checked = False And Chk_HPro.Checked = False And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            If FrmLogin.RadioButton1.Checked = True Then
                ' Matches both the host place id and the office id, and takes the location name
                ' from the welcome form.
                Me.Place = " and  AP_Books.Place_id='" & SqlText(FrmLogin.txtHost_id.Text) & "' and AP_Books.office='" & SqlText(FrmLogin.txt_Bk_ID.Text) & "' "
                AllUser.Location_nm = FrmWelleDor.Label1.Text


            End If

            If FrmLogin.RadioButton2.Checked = True Then 'ພະແນກ
                ' Uses the user's province id instead of a text box, still matched together with
                ' the office id.
                Me.Place = " and  AP_Books.Place_id='" & SqlText(AllUser.Prov_Id) & "' and AP_Books.office='" & SqlText(FrmLogin.txt_Bk_ID.Text) & "' "
                AllUser.Location_nm = FrmWelleDor.Label1.Text


            End If

            ' This branch and the next match the place id only, with no office condition. They
            ' also append the welcome form's second label to the location name.
            If FrmLogin.CheckBox1.Checked = True Then 'ເມືອງ
                Me.Place = " and  AP_Books.Place_id='" & SqlText(FrmLogin.txtDis_id.Text) & "'"
                AllUser.Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text


            End If

            If FrmLogin.CheckBox2.Checked = True Then
                Me.Place = " and  AP_Books.Place_id='" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
                AllUser.Location_nm = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text

            End If

        Else
            ' The location boxes are checked in the order center, province, district, health
            ' service, and each ticked box overwrites Place. The most specific one ticked
            ' therefore decides; province plus district with district index 3 gives the district
            ' clause. Index 0 is the fixed first entry that each handler adds before loading, and
            ' it means no narrowing.
            If chk_Center.Checked = True Then
                If cmb_Hcenter.SelectedIndex = 0 Then
                    Place = ""
                Else
                    Place = " and AP_Books.Place_id='" & SqlText(Me.txtHcenter_id.Text) & "'"
                End If
            End If

            If Chk_HPro.Checked = True Then


                If TxtPV_NM.SelectedIndex = 0 Then
                    Place = ""
                Else
                    Place = " and  AP_Books.Place_id='" & SqlText(Me.TxtPV_ID.Text) & "'"
                End If

            End If

            If Chk_HDist.Checked = True Then


                If Cmb_HDist.SelectedIndex = 0 Then
                    Place = ""
                Else
                    Place = " and AP_Books.Place_id='" & SqlText(Me.txt_Dist_id.Text) & "'"
                End If

            End If

            If Chk_Health_Service.Checked = True Then

                ' For the health service box, index 0 does not clear Place; it falls back to the
                ' district id found earlier.
                If Cmb_Health_Service.SelectedIndex = 0 Then
                    Place = " and AP_Books.Place_id='" & SqlText(Me.txt_Dist_id.Text) & "'"
                Else
                    Place = " and  AP_Books.Place_id='" & SqlText(Me.txt_Health_Service_id.Text) & "'"
                End If

            End If
        End If

        ' The delete and the insert run as one batch, so the work table is emptied and then
        ' refilled with one Book_id per AP_Books bill matching Place. The "1=1" lets an empty or
        ' non-empty Place be appended the same way.
        Dim Bk As String
        Bk = "delete from RPT_MomVacin_List " _
            & " INSERT INTO  RPT_MomVacin_List(Book_id) " _
            & " select  Bill_no  FROM  AP_Books " _
            & " where 1=1  " & Place & " "
        MDConnection.Conn.Execute(Bk)

        ' With the vaccine filter ticked, indexes 1–5 fill only that dose's TT column and index 6
        ' fills all five. Any other index rebuilds the table limited to books whose Vaccin_No is
        ' 0, leaving every TT column unfilled. With the filter unticked, all five doses are
        ' filled.
        If Chk_vacin.Checked = True Then


            If Cmb_Vaccin.SelectedIndex = 1 Then

                ' UPDATE ... FROM joins the work table to AP_Books_Item on the bill number. A book
                ' with no item for this dose number keeps its TT1 value unchanged.
                Dim TT1 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT1=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=1 "
                MDConnection.Conn.Execute(TT1)
            ElseIf Cmb_Vaccin.SelectedIndex = 2 Then

                Dim TT2 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT2=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=2 "
                MDConnection.Conn.Execute(TT2)
            ElseIf Cmb_Vaccin.SelectedIndex = 3 Then

                Dim TT3 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT3=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=3 "
                MDConnection.Conn.Execute(TT3)
            ElseIf Cmb_Vaccin.SelectedIndex = 4 Then

                Dim TT4 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT4=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=4 "
                MDConnection.Conn.Execute(TT4)

            ElseIf Cmb_Vaccin.SelectedIndex = 5 Then

                Dim TT5 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT5=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=5 "
                MDConnection.Conn.Execute(TT5)

            ElseIf Cmb_Vaccin.SelectedIndex = 6 Then

                Dim TT1 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT1=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=1 "
                MDConnection.Conn.Execute(TT1)
                Dim TT2 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT2=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=2 "
                MDConnection.Conn.Execute(TT2)


                Dim TT3 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT3=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=3 "
                MDConnection.Conn.Execute(TT3)

                Dim TT4 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT4=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=4 "
                MDConnection.Conn.Execute(TT4)

                Dim TT5 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT5=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No=5 "
                MDConnection.Conn.Execute(TT5)

            Else

                ' Repeats the first rebuild with an extra Vaccin_No=0 condition, so only books
                ' recorded with no dose remain.
                Bk = "delete from RPT_MomVacin_List " _
                & " INSERT INTO  RPT_MomVacin_List(Book_id) " _
                & " select  Bill_no  FROM  AP_Books " _
                & " where 1=1 and AP_Books.Vaccin_No=0   " & Place & "  "
                MDConnection.Conn.Execute(Bk)

            End If
        Else
            ' These are the same five dose updates as index 6, here with the dose numbers written
            ' as quoted literals.
            Dim TT1 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT1=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No='1' "
            MDConnection.Conn.Execute(TT1)


            Dim TT2 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT2=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No='2' "
            MDConnection.Conn.Execute(TT2)

            Dim TT3 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT3=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No='3' "
            MDConnection.Conn.Execute(TT3)

            Dim TT4 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT4=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No='4' "
            MDConnection.Conn.Execute(TT4)

            Dim TT5 As String = "Update RPT_MomVacin_List set RPT_MomVacin_List.TT5=AP_Books_Item.Vacin_Date from AP_Books_Item  where RPT_MomVacin_List.Book_id=AP_Books_Item.Bill_no and Vaccin_No='5' "
            MDConnection.Conn.Execute(TT5)
        End If
        ' Must run before the report is built, because the header text object below is copied from
        ' txt_header.
        Call Load_Header()

        Dim Rs As New ADODB.Recordset
        If RadioButton1.Checked = True Then

            ' Joins the work table back to AP_Books and applies Place and vacin again, so the
            ' vaccine choice both shapes the table and limits the rows. The CROSS JOIN repeats
            ' every row once for each row of AP_Office; a single office row leaves the count
            ' unchanged.
            Dim RptSql As String = " SELECT     RPT_MomVacin_List.Book_id, RPT_MomVacin_List.TT1, RPT_MomVacin_List.TT2, RPT_MomVacin_List.TT3, RPT_MomVacin_List.TT4, RPT_MomVacin_List.TT5,    RPT_MomVacin_List.Remark, AP_Books.Vaccin_No, AP_Books.Bar_Code, AP_Books.Cust_nm, AP_Books.Mobile1  FROM         RPT_MomVacin_List INNER JOIN   AP_Books ON RPT_MomVacin_List.Book_id = AP_Books.Bill_no CROSS JOIN  AP_Office " _
                 & " WHERE 1=1  " & Place & " " & vacin & " "
            LoadRs(RptSql, Rs)
            ' An empty result shows a message and stops before any preview form is created.
            If Rs.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
                Return
            End If
            Dim Frmp As New FrmPreview
            Dim ExportRpt As New Report_Mom_Vaccin
            Dim txtHed As CrystalDecisions.CrystalReports.Engine.TextObject

            ' Both branches write txt_header into the same report object, Text13.
            If chk_Center.Checked = False And Chk_HPro.Checked = False And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
                txtHed = ExportRpt.ReportDefinition.ReportObjects("Text13")
                txtHed.Text = Me.txt_header.Text


            Else
                txtHed = ExportRpt.ReportDefinition.ReportObjects("Text13")
                txtHed.Text = Me.txt_header.Text


            End If

            ' The period line T1 checks Chk_Dt first, then Chk_Month, and otherwise uses the year.
            ' For the month, the number is not padded, so month 3 gives "3/" followed by the
            ' four-digit year.
            If Chk_Dt.Checked = True Then

                txtHed = ExportRpt.ReportDefinition.ReportObjects("T1")
                txtHed.Text = Me.txtFdate.Value & " ຫາ " & Me.txtTdate.Value

            ElseIf Chk_Month.Checked = True Then

                txtHed = ExportRpt.ReportDefinition.ReportObjects("T1")
                txtHed.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & Me.DT_Month.Value.Year

            Else

                txtHed = ExportRpt.ReportDefinition.ReportObjects("T1")
                txtHed.Text = "ປະຈຳປີ " & DT_year.Value.Year

            End If


            ' The report is bound to the ADO recordset and refreshed before being handed to the
            ' viewer. The preview opens maximized without the group tree and does not block this
            ' form.
            ExportRpt.SetDataSource(Rs)
            ExportRpt.Refresh()
            Frmp.ReportViewer.ReportSource = ExportRpt
            Frmp.ReportViewer.Zoom(100)
            Frmp.ReportViewer.DisplayGroupTree = False
            Frmp.WindowState = FormWindowState.Maximized

            Frmp.Show()

            Rs = Nothing
        Else

        End If

    End Sub

    ''' <summary>
    ''' Chooses the header from exact combinations of ticked location boxes: province only, province
    ''' plus district, province plus district plus health service, or center only. Any other mix,
    ''' such as center plus province, uses the welcome form's two labels.
    ''' </summary>
    Private Sub Load_Header()

        If chk_Center.Checked = False And Chk_HPro.Checked = True And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            txt_header.Text = "ໂຮງໝໍ " & TxtPV_NM.Text
        ElseIf chk_Center.Checked = False And Chk_HPro.Checked = True And Chk_HDist.Checked = True And Chk_Health_Service.Checked = False Then
            txt_header.Text = "ໂຮງໝໍ ເມືອງ" & Cmb_HDist.Text & " " & TxtPV_NM.Text
        ElseIf Chk_HPro.Checked = True And chk_Center.Checked = False And Chk_HDist.Checked = True And Chk_Health_Service.Checked = True Then
            txt_header.Text = Cmb_Health_Service.Text & " ເມືອງ " & Cmb_HDist.Text & " ແຂວງ " & TxtPV_NM.Text
        ElseIf Chk_HPro.Checked = False And chk_Center.Checked = True And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            txt_header.Text = cmb_Hcenter.Text
        Else
            txt_header.Text = FrmWelleDor.Label1.Text & " " & FrmWelleDor.Label4.Text
        End If

    End Sub

    ''' <summary>
    ''' Closes this form only; a preview that is already open stays open.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Index 0 clears the district id and Place. Otherwise it looks up AP_LocationBk by name within
    ''' the user's province, stores Dist_Id, sets Place, and reloads the health service list for
    ''' that district. If no row matches, the old district id stays in place and is used for the
    ''' reload.
    ''' </summary>
    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        If txt_Place.SelectedIndex = 0 Then
            txt_Dist_id.Text = ""

            Place = ""
        Else
            Dim Rs_Place As New ADODB.Recordset
            Dim SSQl As String = "Select *  From AP_LocationBk Where   Bk_nm =N'" & SqlText(Trim(txt_Place.Text)) & "' and  PV_id =N'" & SqlText(Trim(AllUser.Prov_Id)) & "' "
            LoadRs(SSQl, Rs_Place)
            If Rs_Place.RecordCount > 0 Then
                txt_Dist_id.Text = Trim(Rs_Place.Fields("Dist_Id").Value)
                Place = " and AP_Books.Place_id='" & SqlText(Me.txt_Dist_id.Text) & "'"
            End If
            ' The list is cleared and the fixed first entry is added back so that index 0 keeps
            ' meaning "no specific service". load_Cmb then appends the Health_Name values in
            ' Heal_ID order.
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")

            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText(Trim(Me.txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Either end of the range rebuilds the same fragment from both pickers in MM/dd/yyyy form, so
    ''' the order in which the two ends are edited does not matter.
    ''' </summary>
    Private Sub txtFdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFdate.ValueChanged
        Me.Sql = " AND AP_Check.Bill_Dt between '" & Format(Me.txtFdate.Value, "MM/dd/yyyy") & "'" & "AND '" & Format(Me.txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub txtTdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTdate.ValueChanged
        Me.Sql = " AND AP_Check.Bill_Dt between '" & Format(Me.txtFdate.Value, "MM/dd/yyyy") & "'" & "AND '" & Format(Me.txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    ''' <summary>
    ''' After reloading the district list, selecting index 0 raises txt_Place_SelectedIndexChanged,
    ''' which clears Place and txt_Dist_id; Place is then cleared again here. Unticking disables the
    ''' combo and moves it back to index 0.
    ''' </summary>
    Private Sub Chk_Place_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Place.CheckedChanged
        If Chk_Place.Checked = True Then
            txt_Place.Enabled = True
            txt_Place.SelectedIndex = 0
            txt_Place.Items.Clear()
            txt_Place.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_LocationBk where   PV_id =N'" & SqlText(Trim(AllUser.Prov_Id)) & "'   ORDER BY Dist_Id ", "Bk_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
            Place = ""
        Else
            txt_Place.Enabled = False
            txt_Place.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Ticking builds the next-visit condition from the picker's current value, and later picker
    ''' changes rebuild it. Unticking empties the fragment.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
            Next_Day = " and AP_Check.Next_Day=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
        Else
            txt_Next_Day.Enabled = False
            Next_Day = ""
        End If

    End Sub

    Private Sub txt_Next_Day_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Next_Day.ValueChanged
        Next_Day = " and AP_Check.Next_Day=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
    End Sub

    ''' <summary>
    ''' Ticking selects index 0, which, when the index actually changes, makes
    ''' Cmb_Vaccin_SelectedIndexChanged set vacin to Vaccin_No=0. Unticking empties vacin, so the
    ''' final query is not limited by dose.
    ''' </summary>
    Private Sub Chk_vacin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_vacin.CheckedChanged
        If Chk_vacin.Checked = True Then
            Cmb_Vaccin.SelectedIndex = 0
            Cmb_Vaccin.Enabled = True


        Else
            Cmb_Vaccin.Enabled = False
            vacin = ""
        End If
    End Sub

    ''' <summary>
    ''' This handler and the HIV and HepB handlers below each add a single "=1" flag condition when
    ''' ticked and an empty fragment when unticked.
    ''' </summary>
    Private Sub Chk_90Unit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_90Unit.CheckedChanged
        If Chk_90Unit.Checked = True Then
            vitamin = " and AP_Check.Have_90_Unit=1"


        Else

            vitamin = ""
        End If
    End Sub

    ''' <summary>
    ''' Ticking enables the expected-date picker and builds an Expect_Date equality condition;
    ''' unticking empties it.
    ''' </summary>
    Private Sub chk_Birth_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Birth_Date.CheckedChanged
        If chk_Birth_Date.Checked = True Then
            txt_Birth_Date.Enabled = True
            Birth_Date = " and AP_Books.Expect_Date=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
        Else
            txt_Birth_Date.Enabled = False
            Birth_Date = ""
        End If
    End Sub

    Private Sub txt_Birth_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Birth_Date.ValueChanged
        Birth_Date = " and AP_Books.Expect_Date=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"

    End Sub

    ''' <summary>
    ''' When ticked, MomChk is built from the combo's current index: index 5 gives "at least five",
    ''' and any other index uses whatever number txtMon_Chk_id already holds. Unticking blanks the
    ''' combo text, clears MomChk and disables the combo.
    ''' </summary>
    Private Sub Chk_Mom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Mom.CheckedChanged

        If Chk_Mom.Checked = True Then
            Cmb_Mom.SelectedItem = 0
            Cmb_Mom.Enabled = True

            If Cmb_Mom.SelectedIndex = 5 Then
                MomChk = " and AP_Check.Count_Check>=5"
            Else
                MomChk = " and AP_Check.Count_Check='" & txtMon_Chk_id.Text & "'"
            End If
        Else
            Cmb_Mom.Text = ""
            MomChk = ""
            Cmb_Mom.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Maps the index to a checkup count: 0 gives no filter, 1–4 write that number to txtMon_Chk_id
    ''' and match it exactly, and 5 gives Count_Check&gt;=5. For example, index 3 yields
    ''' Count_Check='3'.
    ''' </summary>
    Private Sub Cmb_Mom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Mom.SelectedIndexChanged
        If Cmb_Mom.SelectedIndex = 0 Then
            MomChk = ""
        ElseIf Cmb_Mom.SelectedIndex = 1 Then
            txtMon_Chk_id.Text = 1
            MomChk = " and AP_Check.Count_Check='" & txtMon_Chk_id.Text & "'"
        ElseIf Cmb_Mom.SelectedIndex = 2 Then
            txtMon_Chk_id.Text = 2

            MomChk = " and AP_Check.Count_Check='" & txtMon_Chk_id.Text & "'"
        ElseIf Cmb_Mom.SelectedIndex = 3 Then
            txtMon_Chk_id.Text = 3

            MomChk = " and AP_Check.Count_Check='" & txtMon_Chk_id.Text & "'"
        ElseIf Cmb_Mom.SelectedIndex = 4 Then
            txtMon_Chk_id.Text = 4

            MomChk = " and AP_Check.Count_Check='" & txtMon_Chk_id.Text & "'"
        ElseIf Cmb_Mom.SelectedIndex = 5 Then

            MomChk = " and AP_Check.Count_Check>=5"
        End If
    End Sub

    Private Sub Chk_HIV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HIV.CheckedChanged
        If Chk_HIV.Checked = True Then
            HIV = " and AP_Check.HIV=1"


        Else

            HIV = ""
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Check_HIV = " and AP_Check.Check_HIV=1"


        Else

            Check_HIV = ""
        End If
    End Sub

    Private Sub chk_HepB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_HepB.CheckedChanged
        If chk_HepB.Checked = True Then
            HepB = " and AP_Check.Check_HepB=1"


        Else

            HepB = ""
        End If

    End Sub

    ''' <summary>
    ''' Maps indexes 0–5 to an exact Vaccin_No and index 6 to Vaccin_No&gt;=2; any other index
    ''' leaves vacin unchanged. With index 6, Button3_Click fills all five dates, and this filter
    ''' keeps only books with at least two doses.
    ''' </summary>
    Private Sub Cmb_Vaccin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Vaccin.SelectedIndexChanged
        If Cmb_Vaccin.SelectedIndex = 0 Then
            vacin = " and AP_Books.Vaccin_No=0"
        ElseIf Cmb_Vaccin.SelectedIndex = 1 Then
            vacin = " and AP_Books.Vaccin_No=1"
        ElseIf Cmb_Vaccin.SelectedIndex = 2 Then
            vacin = " and AP_Books.Vaccin_No=2"
        ElseIf Cmb_Vaccin.SelectedIndex = 3 Then
            vacin = " and AP_Books.Vaccin_No=3"
        ElseIf Cmb_Vaccin.SelectedIndex = 4 Then
            vacin = " and AP_Books.Vaccin_No=4"
        ElseIf Cmb_Vaccin.SelectedIndex = 5 Then
            vacin = " and AP_Books.Vaccin_No=5"
        ElseIf Cmb_Vaccin.SelectedIndex = 6 Then
            vacin = " and AP_Books.Vaccin_No>=2"
        End If
    End Sub

    ''' <summary>
    ''' Acts only while the health service box is ticked. Index 0 clears the service id and falls
    ''' back to the district clause. Otherwise the Heal_ID is looked up by name within the current
    ''' district; if nothing matches, the previous id stays and is used in Place.
    ''' </summary>
    Private Sub Cmb_Health_Service_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health_Service.SelectedIndexChanged
        If Chk_Health_Service.Checked = True Then
            If Cmb_Health_Service.SelectedIndex = 0 Then
                txt_Health_Service_id.Text = ""
                Place = " and AP_Books.Place_id='" & SqlText(Me.txt_Dist_id.Text) & "'"
            Else
                Dim Rs_P As New ADODB.Recordset
                Dim SSQl As String = "Select *  From AP_Health_Service Where   Health_Name =N'" & SqlText(Trim(Cmb_Health_Service.Text)) & "' and  Dist_ID =N'" & SqlText(Trim(Me.txt_Dist_id.Text)) & "' "
                LoadRs(SSQl, Rs_P)
                If Rs_P.RecordCount > 0 Then
                    Me.txt_Health_Service_id.Text = Trim(Rs_P.Fields("Heal_ID").Value)

                End If
                Place = " and  AP_Books.Place_id='" & SqlText(Me.txt_Health_Service_id.Text) & "'"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The service list is loaded for the district id that is current at that moment, so a district
    ''' must be chosen first or the list holds only the first entry. Place starts as the district
    ''' clause until a service is picked.
    ''' </summary>
    Private Sub Chk_Health_Service_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Health_Service.CheckedChanged
        If Chk_Health_Service.Checked = True Then
            Cmb_Health_Service.Enabled = True
            Cmb_Health_Service.SelectedIndex = 0
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText(Trim(Me.txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
            Place = " and AP_Books.Place_id='" & SqlText(txt_Dist_id.Text) & "'"
        Else
            Cmb_Health_Service.Enabled = False
            Cmb_Health_Service.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' The range, month and year boxes share the single Sql field. Ticking one sets it and
    ''' unticking any of them empties it, so the last toggle decides the value.
    ''' </summary>
    Private Sub Chk_Dt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Dt.CheckedChanged
        If Chk_Dt.Checked = True Then
            Me.Sql = " AND AP_Check_List.Bill_Dt between '" & Format(Me.txtFdate.Value, "MM/dd/yyyy") & "'" & "AND '" & Format(Me.txtTdate.Value, "MM/dd/yyyy") & "'"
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
            ' Month and year are compared as quoted numbers; March of a year gives month(...)='3'
            ' and year(...) equal to that year.
            Me.Sql = " and  month(AP_Check.Bill_Dt) ='" & Month(DT_Month.Value) & "' and year(AP_Check.Bill_Dt) ='" & Year(DT_Month.Value) & "' "
            DT_Month.Enabled = True
        Else
            DT_Month.Enabled = False
            Sql = ""
        End If
    End Sub

    Private Sub Chk_year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_year.CheckedChanged
        If Chk_year.Checked = True Then
            Me.Sql = " and    year(AP_Check.Bill_Dt) ='" & Year(DT_year.Value) & "' "
            DT_year.Enabled = True
        Else
            DT_year.Enabled = False
            Sql = ""
        End If
    End Sub

    Private Sub DT_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_year.ValueChanged
        Me.Sql = " and    year(AP_Check_List.Bill_Dt) ='" & Year(DT_year.Value) & "' "
    End Sub

    Private Sub DT_Month_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_Month.ValueChanged
        Me.Sql = " and  month(AP_Check.Bill_Dt) ='" & Month(DT_Month.Value) & "' and year(AP_Check.Bill_Dt) ='" & Year(DT_Month.Value) & "' "

    End Sub



    ''' <summary>
    ''' Loads the center list from AP_Location_Hos_Center after the fixed first entry. That entry
    ''' guarantees at least one item, so index 0 is selected and Place ends empty here. Unticking
    ''' empties and disables the combo but leaves Place as it was.
    ''' </summary>
    Private Sub chk_Center_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Center.CheckedChanged
        If chk_Center.Checked = True Then

            cmb_Hcenter.Enabled = True

            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT * FROM AP_Location_Hos_Center   ", "Bk_nm", cmb_Hcenter)
            If cmb_Hcenter.Items.Count > 0 Then
                cmb_Hcenter.SelectedIndex = 0
            End If
            If cmb_Hcenter.SelectedIndex = 0 Then

                Place = ""

            Else

                Place = " and AP_Books.Place_id='" & SqlText(txtHcenter_id.Text) & "'"

            End If
        Else
            cmb_Hcenter.Items.Clear()

            cmb_Hcenter.Text = ""
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the center box: the list always holds the first entry, so index
    ''' 0 is selected and Place ends empty. Unticking empties the list, disables the combo and
    ''' clears Place.
    ''' </summary>
    Private Sub Chk_HPro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HPro.CheckedChanged
        If Chk_HPro.Checked = True Then

            TxtPV_NM.Enabled = True

            TxtPV_NM.Items.Clear()
            TxtPV_NM.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT PV_nm FROM AP_Province ORDER BY PV_ID ", "PV_nm", TxtPV_NM)
            If TxtPV_NM.Items.Count > 0 Then
                TxtPV_NM.SelectedIndex = 0
            End If
            If TxtPV_NM.SelectedIndex = 0 Then

                Place = ""

            Else

                Place = " and AP_Check_List.Health_Service_id='" & SqlText(TxtPV_ID.Text) & "'"
            End If
        Else
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Enabled = False
            TxtPV_NM.Text = ""
            Place = ""
        End If
    End Sub

    ''' <summary>
    ''' Index 0 clears Place. Otherwise Hos_id is looked up by the center's name; if nothing
    ''' matches, the previous txtHcenter_id value is used.
    ''' </summary>
    Private Sub cmb_Hcenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Hcenter.SelectedIndexChanged
        Dim Rs As New ADODB.Recordset
        If cmb_Hcenter.SelectedIndex = 0 Then
            Place = ""
        Else
            LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlText(Trim(cmb_Hcenter.Text)) & "'", Rs)

            If Rs.RecordCount > 0 Then
                txtHcenter_id.Text = Trim(Rs.Fields("Hos_id").Value)
            End If
            Place = " and AP_Books.Place_id='" & SqlText(txtHcenter_id.Text) & "'"
        End If
    End Sub


    ''' <summary>
    ''' Index 0 clears Place. Otherwise PV_ID is looked up by the province name into TxtPV_ID, which
    ''' the district handlers read later. If no row matches, the previous id is kept.
    ''' </summary>
    Private Sub TxtPV_NM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPV_NM.SelectedIndexChanged

        Dim Rs As New ADODB.Recordset
        If TxtPV_NM.SelectedIndex = 0 Then
            Place = ""
        Else
            LoadRs("Select *  From AP_Province Where   PV_nm =N'" & SqlText(Trim(TxtPV_NM.Text)) & "'", Rs)

            If Rs.RecordCount > 0 Then
                Me.TxtPV_ID.Text = Trim(Rs.Fields("PV_ID").Value)
            End If
            Place = " and  AP_Books.Place_id='" & SqlText(Me.TxtPV_ID.Text) & "'"
        End If

    End Sub

    ''' <summary>
    ''' The district list is loaded for the province id in TxtPV_ID, so a province must be resolved
    ''' first. Unticking disables the combo and moves it back to index 0, which runs
    ''' Cmb_HDist_SelectedIndexChanged.
    ''' </summary>
    Private Sub Chk_HDist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HDist.CheckedChanged
        If Chk_HDist.Checked = True Then


            Cmb_HDist.Enabled = True
            Cmb_HDist.Items.Clear()
            Cmb_HDist.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlText(Trim(TxtPV_ID.Text)) & "'   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then
                Cmb_HDist.SelectedIndex = 0
            End If
            Place = " and AP_Check_List.Health_Service_id='" & SqlText(TxtPV_ID.Text) & "'"
        Else
            Cmb_HDist.Enabled = False
            Cmb_HDist.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Index 0 clears the district id. Otherwise Dt_id is looked up by name within the current
    ''' province, Place is set to that district, and the health service list is reloaded for it.
    ''' That reload selects index 0, which runs Cmb_Health_Service_SelectedIndexChanged when the
    ''' service box is ticked.
    ''' </summary>
    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        If Cmb_HDist.SelectedIndex = 0 Then
            txt_Dist_id.Text = ""

            Place = " and AP_Check_List.Health_Service_id='" & SqlText(Me.TxtPV_ID.Text) & "'"
        Else
            Dim Rs_P As New ADODB.Recordset
            Dim SSQl As String = "Select *  From AP_District Where   Dt_nm =N'" & SqlText(Trim(Cmb_HDist.Text)) & "' and  PV_id =N'" & SqlText(Trim(Me.TxtPV_ID.Text)) & "' "
            LoadRs(SSQl, Rs_P)
            If Rs_P.RecordCount > 0 Then
                txt_Dist_id.Text = Trim(Rs_P.Fields("Dt_id").Value)
            End If
            Place = " and AP_Books.Place_id='" & SqlText(txt_Dist_id.Text) & "'"
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText(Trim(txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
