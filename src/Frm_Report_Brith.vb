' Builds and shows birth-data reports: the filter handlers each rewrite one of the form's SQL
' fragment fields, and Button3_Click joins those fragments after a WHERE 1=1 and opens the chosen
' Crystal report in a maximized FrmPreview. The fields come in pairs. Sql and Place filter queries
' over AP_Brith_Data_List, and DT and Place2 filter AP_Brith_Data, so each pair must stay in step
' because the summary reports read both tables. Place is narrowed by the login scope on FrmLogin
' or by the centre, province, district and health-service levels. Those level combos cascade: a
' province fills TxtPV_ID, which feeds the district list, whose id feeds the health-service list.
' For the three summary reports, MomCheck_Money first rebuilds the RPT_Mom_Brith work table for
' the current user, and the report then reads it back.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Data.SqlClient

''' <summary>
''' Filter state lives in the string fields below between events. Button3_Click recomputes the
''' period and place fragments from the controls at click time, while the checkbox fragments such as
''' vitamin or Phatus are used as their handlers last left them.
''' </summary>
Public Class Frm_Report_Brith
    ''' <summary>
    ''' Each field holds empty text or a WHERE fragment that begins with " and", so fragments can be
    ''' appended after WHERE 1=1 in any order. A field not yet assigned is Nothing, which &amp;
    ''' joins as empty text, so an untouched checkbox adds no condition. Sql, Place and the checkbox
    ''' fragments target AP_Brith_Data_List; DT and Place2 target AP_Brith_Data.
    ''' </summary>
    Dim Sql, Place, Place2, Baby_but, vacin_1, vacin_2, vitamin, Milk_1H, Baby_Daeth, Mom_Daeth, vitaminK, noTools, Phatus, Baby2500g, down32, DT As String

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal: a'b becomes
    ''' a''b, which the server reads back as a'b. It does not add the surrounding quotes, so every
    ''' caller writes them itself.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Resets the filter controls and seeds Place and Place2 from the login scope, so a report run
    ''' without touching the level options is limited to what the user logged in for. The four
    ''' FrmLogin tests are separate Ifs, so when several are on, the last one wins: CheckBox2 over
    ''' CheckBox1 over RadioButton2 over RadioButton1.
    ''' </summary>
    Private Sub Frm_Report_MomCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cmb_group.SelectedIndex = 0
        Chk_Place.Checked = False
        RadioButton3.Checked = False
        chk_Center.Checked = False
        Chk_HPro.Checked = False
        Chk_HDist.Checked = False
        ' A date range is the default period, and both pickers start at today, so a first run
        ' without changes covers a single day.
        Chk_Dt.Checked = True
        Place = ""
        Place2 = ""


        txtFdate.Value = Today
        txtTdate.Value = Today

        DT_Month.Value = Today
        DT_year.Value = Today


        ' The three summary reports, RadioButton2, 5 and 6, are shown only when Mpermiss_ID is 0.
        If Mpermiss_ID = 0 Then
            RadioButton2.Visible = True
            RadioButton5.Visible = True
            RadioButton6.Visible = True
        Else
            RadioButton2.Visible = False
            RadioButton5.Visible = False
            RadioButton6.Visible = False
        End If

        If FrmLogin.RadioButton1.Checked = True Then
            ' In this branch and the RadioButton2 branch the office column is matched as well as
            ' the service id; the two checkbox branches below match the service id alone. Place
            ' and Place2 always carry the same condition against their two tables.
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(FrmLogin.txtHost_id.Text) & "' and AP_Brith_Data_List.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "' "
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(FrmLogin.txtHost_id.Text) & "' and AP_Brith_Data.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "' "
        End If

        If FrmLogin.RadioButton2.Checked = True Then
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(Prov_Id) & "' and AP_Brith_Data_List.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "'"
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(Prov_Id) & "' and AP_Brith_Data.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "'"
        End If

        If FrmLogin.CheckBox1.Checked = True Then
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(FrmLogin.txtDis_id.Text) & "'"
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(FrmLogin.txtDis_id.Text) & "'"
        End If

        If FrmLogin.CheckBox2.Checked = True Then
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(FrmLogin.txtHSV_id.Text) & "'"
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(FrmLogin.txtHSV_id.Text) & "'"
        End If
        ' Only Admin and Sub-Admin get Panel2 and Chk_Place to pick another place; other users
        ' keep the login scope set above.
        If MPermiss = "Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True
        ElseIf MPermiss = "Sub-Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True
        Else
            Chk_Place.Enabled = False
            Panel2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the heading from the checked levels. Any combination not listed falls back to the two
    ''' labels on FrmWelleDor.
    ''' </summary>
    Private Sub Load_Header()
        ' Each branch tests all four level checkboxes. Province plus district without a health
        ' service takes the second branch, while the centre together with any other level falls to
        ' the Else. Only checked states are compared, so a combo left on its first entry still
        ' puts its text into the heading.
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
    ''' Runs the selected report. Order matters here: the period fragments and Place are recomputed
    ''' first, Load_Header then sets txt_header, and only then is a query built, because every
    ''' branch below reads those fields and the header text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The three period checks are independent Ifs, so when more than one is checked the later
        ' one overwrites Sql and DT: year beats month, and month beats date range. Dates are
        ' written as MM/dd/yyyy, so day 5 of month 3 becomes 03/05 followed by the four-digit
        ' year. If no period box is checked, Sql and DT keep what the handlers last stored.
        If Chk_Dt.Checked = True Then
            Sql = " AND  AP_Brith_Data_List.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            DT = " AND AP_Brith_Data.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
        End If

        If Chk_Month.Checked = True Then

            ' Month and Year give whole numbers that are put in quotes here, so month 3 gives
            ' month(B_Date) ='3', and the server compares that text with the numeric month.
            DT = " and  month( AP_Brith_Data.B_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Brith_Data.B_Date) ='" & Year(DT_Month.Value) & "' "
            Sql = " and  month( AP_Brith_Data_List.B_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Brith_Data_List.B_Date) ='" & Year(DT_Month.Value) & "' "
        End If

        If Chk_year.Checked = True Then
            Sql = " and    year(AP_Brith_Data_List.B_Date) ='" & Year(DT_year.Value) & "' "
            DT = " and    year(AP_Brith_Data.B_Date) ='" & Year(DT_year.Value) & "' "
        End If

        ' With no level checked, the place scope falls back to the login choices exactly as in the
        ' Load handler. So a scope set through txt_Place or RadioButton4 is replaced whenever one
        ' of the login options is on.
        If chk_Center.Checked = False And Chk_HPro.Checked = False And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            If FrmLogin.RadioButton1.Checked = True Then
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(FrmLogin.txtHost_id.Text) & "' and AP_Brith_Data_List.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "' "
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(FrmLogin.txtHost_id.Text) & "' and AP_Brith_Data.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "' "
            End If

            If FrmLogin.RadioButton2.Checked = True Then
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(Prov_Id) & "' and AP_Brith_Data_List.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "'"
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(Prov_Id) & "' and AP_Brith_Data.office='" & SqlStr(FrmLogin.txt_Bk_ID.Text) & "'"
            End If

            If FrmLogin.CheckBox1.Checked = True Then
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(FrmLogin.txtDis_id.Text) & "'"
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(FrmLogin.txtDis_id.Text) & "'"
            End If

            If FrmLogin.CheckBox2.Checked = True Then
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(FrmLogin.txtHSV_id.Text) & "'"
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(FrmLogin.txtHSV_id.Text) & "'"
            End If
        Else

            ' The level blocks run in the order centre, province, district, health service, and
            ' each one overwrites Place and Place2, so the deepest checked level decides. For
            ' example, province and district both checked with district entry 2 selected leaves
            ' only the Health_Service_id test against txt_Dist_id.
            If chk_Center.Checked = True Then
                ' Entry 0 is the fixed first item added before the loaded names, and it selects
                ' every record of that level by Place_id alone. The numbering is centre 1,
                ' province 2, district 3 and health service 4.
                If cmb_Hcenter.SelectedIndex = 0 Then
                    Place = " and AP_Brith_Data_List.Place_id=1"
                    Place2 = " and AP_Brith_Data.Place_id=1"
                Else
                    Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txtHcenter_id.Text) & "' and AP_Brith_Data_List.office='" & SqlStr(txtHcenter_Sym.Text) & "' "
                    Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txtHcenter_id.Text) & "' and AP_Brith_Data.office='" & SqlStr(txtHcenter_Sym.Text) & "' "
                End If
            End If

            If Chk_HPro.Checked = True Then
                If TxtPV_NM.SelectedIndex = 0 Then
                    Place = " and  AP_Brith_Data_List.Place_id=2"
                    Place2 = " and  AP_Brith_Data.Place_id=2"
                Else
                    ' The province branch reuses txtHcenter_Sym for the office.
                    ' TxtPV_NM_SelectedIndexChanged fills it from the province's Prov_Sym, so that
                    ' handler must have run for the current selection.
                    Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(TxtPV_ID.Text) & "' and AP_Brith_Data_List.office='" & SqlStr(txtHcenter_Sym.Text) & "'"
                    Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(TxtPV_ID.Text) & "' and AP_Brith_Data.office='" & SqlStr(txtHcenter_Sym.Text) & "'"
                End If
                ' The first province entry (index 1) replaces the filter above with a match on the first
                ' two characters of Brith_no.
                If TxtPV_NM.SelectedIndex = 1 Then
                    Place = "  and substring(AP_Brith_Data_List.Brith_no,1,2)='01' "
                    Place2 = "  and substring(AP_Brith_Data.Brith_no,1,2)='01' "
                End If
            End If

            If Chk_HDist.Checked = True Then
                If Cmb_HDist.SelectedIndex = 0 Then
                    ' txt_Dist_id is cleared so no earlier district id stays behind for the
                    ' health-service lookups, which read it.
                    txt_Dist_id.Text = ""
                    Place = " and AP_Brith_Data_List.Place_id=3"
                    Place2 = " and AP_Brith_Data.Place_id=3"
                Else
                    Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txt_Dist_id.Text) & "'"
                    Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txt_Dist_id.Text) & "'"
                End If
            End If

            If Chk_Health_Service.Checked = True Then
                If Cmb_Health_Service.SelectedIndex = 0 Then
                    txt_Health_Service_id.Text = ""
                    Place = " and AP_Brith_Data_List.Place_id=4"
                    Place2 = " and AP_Brith_Data.Place_id=4"
                Else
                    Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txt_Health_Service_id.Text) & "'"
                    Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txt_Health_Service_id.Text) & "'"
                End If
            End If
        End If


        ' Load_Header reads only the checkboxes and combo text, so the heading follows the same
        ' level choice that decided Place above.
        Load_Header()

        ' The detail report lists every AP_Brith_Data_List row that passes the filters, joined to
        ' its book, address and office data. AP_Office is CROSS JOINed, so each birth row repeats
        ' once per AP_Office row. The LEFT OUTER JOIN keeps births whose book has no AP_LocationBk
        ' row, while the INNER JOINs drop births that lack a matching book, province, village or
        ' district.
        If RadioButton1.Checked Then
            Dim RsBrith_Money_List As ADODB.Recordset = RSC
            Dim StrSql As String
            ' WHERE 1=1 lets every fragment be appended without checking whether it comes first.
            ' The checkbox fragments combine with AND, so checking both Chk_no_Tools and
            ' Chk_phatus asks for Birth_Type_id '1' and '2' at once and returns nothing.
            StrSql = " SELECT   dbo.AP_Brith_Data_List.*,AP_Books.Mobile1, dbo.AP_Books.Cust_nm,dbo.AP_Books.Vaccin_Check,AP_Books.Expect_Date, " & _
                    "    dbo.AP_Province.PV_nm, dbo.AP_Village.Vl_nm, dbo.AP_District.Dt_nm, dbo.AP_LocationBk.Bk_nm, dbo.AP_Office.off_nm, dbo.AP_Office.Tel, " & _
                    "   dbo.AP_Office.com_logo  FROM         dbo.AP_Brith_Data_List INNER JOIN      dbo.AP_Books ON dbo.AP_Books.bill_no = dbo.AP_Brith_Data_List.Book_id INNER JOIN " & _
                    "    dbo.AP_Province ON dbo.AP_Books.PV_id = dbo.AP_Province.PV_ID INNER JOIN     dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID INNER JOIN  " & _
                    " dbo.AP_District ON dbo.AP_Books.Dt_ID = dbo.AP_District.Dt_id LEFT OUTER JOIN " & _
                    "  dbo.AP_LocationBk ON dbo.AP_Books.Book_id = dbo.AP_LocationBk.BK_ID CROSS JOIN       " & _
                    " dbo.AP_Office  WHERE 1=1  " & _
                     Sql & " " & Place & "  " & Baby_but & "  " & vacin_1 & "  " & vacin_2 & " " & vitamin & "" & vitaminK & "" & Milk_1H & "" & Baby_Daeth & "  " & Mom_Daeth & "" & Baby2500g & "" & down32 & "" & noTools & " " & Phatus & "  order by AP_Brith_Data_List.Brith_no "
            ' The result is checked through RsBrith_Money_List, the local taken from RSC before
            ' the load. An empty result shows a message and leaves without opening a preview.
            MDConnection.LoadRs(StrSql, RSC)
            If RsBrith_Money_List.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
                Exit Sub
            End If

            Dim FrmPre As New FrmPreview
            ' Cmb_group entry 0 picks Report_Birth_Data_by_date, and any other entry picks
            ' Report_Birth_Data. Both branches set the text objects Text13, Text3 and T1 by name,
            ' so each report layout needs objects with those names.
            If Cmb_group.SelectedIndex = 0 Then
                Dim RptLaoCheck As New Report_Birth_Data_by_date
                Dim txtObject As CrystalDecisions.CrystalReports.Engine.TextObject
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text13")
                txtObject.Text = txt_header.Text
                ' Text3 is set from ChkBaby_Daerth first and then overwritten when Chk_Mom_Dearth
                ' is checked, so either death check on its own gives the death-report title.
                If ChkBaby_Daerth.Checked = True Then
                    txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text3")
                    txtObject.Text = " ລາຍງານການຕາຍ "
                Else
                    txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text3")
                    txtObject.Text = " ລາຍການຂໍ້ມູນການເກີດ "
                End If
                If Chk_Mom_Dearth.Checked = True Then
                    txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text3")
                    txtObject.Text = " ລາຍງານການຕາຍ "
                End If
                ' T1 shows the period. It uses the date range if Chk_Dt is checked, else the month
                ' if Chk_Month is checked, else the year, even when Chk_year itself is unchecked.
                If Chk_Dt.Checked = True Then
                    txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                    txtObject.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
                ElseIf Chk_Month.Checked = True Then
                    txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                    txtObject.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
                Else
                    txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                    txtObject.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If
                ' SetDataSource binds the rows loaded into RSC, and Refresh runs before the viewer
                ' receives the report.
                RptLaoCheck.SetDataSource(RSC)
                RptLaoCheck.Refresh()

                FrmPre.ReportViewer.ReportSource = RptLaoCheck
                FrmPre.ReportViewer.Zoom(100)
                FrmPre.ReportViewer.DisplayGroupTree = False
                FrmPre.WindowState = FormWindowState.Maximized
                FrmPre.Show()
            Else
                Dim RptLaoCheck2 As New Report_Birth_Data
                Dim txtObject As CrystalDecisions.CrystalReports.Engine.TextObject
                txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("Text13")
                txtObject.Text = txt_header.Text
                If ChkBaby_Daerth.Checked = True Then
                    txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("Text3")
                    txtObject.Text = " ລາຍງານການຕາຍ "
                Else
                    txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("Text3")
                    txtObject.Text = " ລາຍການຂໍ້ມູນການເກີດ "
                End If
                If Chk_Mom_Dearth.Checked = True Then
                    txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("Text3")
                    txtObject.Text = " ລາຍງານການຕາຍ "
                End If
                If Chk_Dt.Checked = True Then
                    txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("T1")
                    txtObject.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
                ElseIf Chk_Month.Checked = True Then
                    txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("T1")
                    txtObject.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
                Else
                    txtObject = RptLaoCheck2.ReportDefinition.ReportObjects("T1")
                    txtObject.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If

                RptLaoCheck2.SetDataSource(RSC)
                RptLaoCheck2.Refresh()

                FrmPre.ReportViewer.ReportSource = RptLaoCheck2
                FrmPre.ReportViewer.Zoom(100)
                FrmPre.ReportViewer.DisplayGroupTree = False
                FrmPre.WindowState = FormWindowState.Maximized
                FrmPre.Show()
            End If
            RsBrith_Money_List = Nothing

        ElseIf RadioButton2.Checked = True Then
            MomCheck_Money()
            Dim RsBrith_Money As ADODB.Recordset = RSC
            Dim StrSql As String
            StrSql = " SELECT   dbo.RPT_Mom_Brith.*, dbo.AP_Office.off_nm, dbo.AP_Office.Tel, " & _
                    "   dbo.AP_Office.com_logo  FROM         dbo.RPT_Mom_Brith  CROSS JOIN       " & _
                    "     dbo.AP_Office  where   lst_usr=N'" & SqlStr(MUserName) & "'  "
            MDConnection.LoadRs(StrSql, RSC)
            If RsBrith_Money.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
                Exit Sub
            End If
            Dim FrmPre As New FrmPreview
            Dim RptLaoCheck As New Report_Brith_Money
            Dim txtObject As CrystalDecisions.CrystalReports.Engine.TextObject
            txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text13")
            txtObject.Text = txt_header.Text
            If Chk_Dt.Checked = True Then
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            ElseIf Chk_Month.Checked = True Then
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
            Else
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = "ປະຈຳປີ " & DT_year.Value.Year
            End If
            RptLaoCheck.SetDataSource(RSC)
            RptLaoCheck.Refresh()

            FrmPre.ReportViewer.ReportSource = RptLaoCheck
            FrmPre.ReportViewer.Zoom(100)
            FrmPre.ReportViewer.DisplayGroupTree = False
            FrmPre.WindowState = FormWindowState.Maximized
            FrmPre.Show()
            RsBrith_Money = Nothing
        ElseIf RadioButton5.Checked = True Then
            MomCheck_Money()
            Dim RsBrith_Money As ADODB.Recordset = RSC
            Dim StrSql As String
            StrSql = " SELECT   dbo.RPT_Mom_Brith.*, dbo.AP_Office.off_nm, dbo.AP_Office.Tel, " & _
                    "   dbo.AP_Office.com_logo  FROM         dbo.RPT_Mom_Brith  CROSS JOIN       " & _
                    "     dbo.AP_Office  where   lst_usr=N'" & SqlStr(MUserName) & "'  and RPT_Mom_Brith.QTY_Brith_Nallmor>0   "
            MDConnection.LoadRs(StrSql, RSC)
            If RsBrith_Money.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
                Exit Sub
            End If
            Dim FrmPre As New FrmPreview
            Dim RptLaoCheck As New Report_Brith_Money_Nallmor
            Dim txtObject As CrystalDecisions.CrystalReports.Engine.TextObject
            txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text13")
            txtObject.Text = txt_header.Text
            If Chk_Dt.Checked = True Then
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            ElseIf Chk_Month.Checked = True Then
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
            Else
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = "ປະຈຳປີ " & DT_year.Value.Year
            End If
            RptLaoCheck.SetDataSource(RSC)
            RptLaoCheck.Refresh()

            FrmPre.ReportViewer.ReportSource = RptLaoCheck
            FrmPre.ReportViewer.Zoom(100)
            FrmPre.ReportViewer.DisplayGroupTree = False
            FrmPre.WindowState = FormWindowState.Maximized
            FrmPre.Show()
            RsBrith_Money = Nothing
        ElseIf RadioButton6.Checked = True Then
            MomCheck_Money()
            Dim RsBrith_Money As ADODB.Recordset = RSC
            Dim StrSql As String
            StrSql = " SELECT   dbo.RPT_Mom_Brith.*, dbo.AP_Office.off_nm, dbo.AP_Office.Tel, " & _
                    "   dbo.AP_Office.com_logo  FROM         dbo.RPT_Mom_Brith  CROSS JOIN       " & _
                    "     dbo.AP_Office  where   lst_usr=N'" & SqlStr(MUserName) & "' and RPT_Mom_Brith.QTY_Brith_Tools>0  "
            MDConnection.LoadRs(StrSql, RSC)
            If RsBrith_Money.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
                Exit Sub
            End If
            Dim FrmPre As New FrmPreview
            Dim RptLaoCheck As New Report_Brith_Money_Tolls
            Dim txtObject As CrystalDecisions.CrystalReports.Engine.TextObject
            txtObject = RptLaoCheck.ReportDefinition.ReportObjects("Text13")
            txtObject.Text = txt_header.Text
            If Chk_Dt.Checked = True Then
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = txtFdate.Value & " ຫາ " & txtTdate.Value
            ElseIf Chk_Month.Checked = True Then
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
            Else
                txtObject = RptLaoCheck.ReportDefinition.ReportObjects("T1")
                txtObject.Text = "ປະຈຳປີ " & DT_year.Value.Year
            End If
            RptLaoCheck.SetDataSource(RSC)
            RptLaoCheck.Refresh()

            FrmPre.ReportViewer.ReportSource = RptLaoCheck
            FrmPre.ReportViewer.Zoom(100)
            FrmPre.ReportViewer.DisplayGroupTree = False
            FrmPre.WindowState = FormWindowState.Maximized
            FrmPre.Show()
            RsBrith_Money = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the RPT_Mom_Brith work table in three steps: one row per place, health service and
    ''' office that has births in AP_Brith_Data, then fixed money amounts, then three birth counts
    ''' from AP_Brith_Data_List. Each statement runs on its own in the order written, and the later
    ''' updates depend on the rows the insert created.
    ''' </summary>
    Private Sub MomCheck_Money()
        Dim sqlq1 As String
        ' WHERE 1=1 matches every row, so the table is emptied for all users, not only for
        ' MUserName, before the new rows go in.
        sqlq1 = "delete from RPT_Mom_Brith where 1=1 "

        MDConnection.Conn.Execute(sqlq1)

        ' GROUP BY collapses the births to distinct place, service and office rows, each tagged
        ' with MUserName so the report query can find them. This step filters with DT and Place2
        ' because it reads AP_Brith_Data.
        sqlq1 = "  insert into RPT_Mom_Brith(Place_id,Place,Health_Service_id,Health_Service,lst_usr,office)  " & _
                  " select Place_id,Place,Health_Service_id,Health_Service, " & _
                  "  N'" & SqlStr(MUserName) & "',office  from AP_Brith_Data where 1=1   " & DT & " " & Place2 & " group by Place_id,Place,Health_Service_id,Health_Service, office"
        MDConnection.Conn.Execute(sqlq1)

        ' The money amounts are fixed text values. Rows at Place_id 4 get 125000 in
        ' Money_Brith_Nallmor. Rows below 4 get 155000 there, or 1500000 in Money_Brith_Tolls,
        ' only when some AP_Brith_Data row with the same Place_ID has Birth_Type_id equal to 1 or
        ' above 1 respectively.
        sqlq1 = " update RPT_Mom_Brith set Money_Brith_Nallmor='125000' where Place_id='4' "
        MDConnection.Conn.Execute(sqlq1)
        ' The join matches on Place_ID only, with no date, place-scope or user condition, so any
        ' record at that Place_ID anywhere in AP_Brith_Data qualifies.
        sqlq1 = " update RPT_Mom_Brith  set RPT_Mom_Brith.Money_Brith_Nallmor='155000' " & _
                "  from  AP_Brith_Data INNER JOIN            RPT_Mom_Brith " & _
                " ON AP_Brith_Data.Place_ID = RPT_Mom_Brith.Place_id where  RPT_Mom_Brith.Place_id<'4' and AP_Brith_Data.Birth_Type_id='1'"
        MDConnection.Conn.Execute(sqlq1)

        sqlq1 = " update RPT_Mom_Brith  set RPT_Mom_Brith.Money_Brith_Tolls='1500000' " & _
                "  from  AP_Brith_Data INNER JOIN            RPT_Mom_Brith " & _
                " ON AP_Brith_Data.Place_ID = RPT_Mom_Brith.Place_id where  RPT_Mom_Brith.Place_id<'4' and AP_Brith_Data.Birth_Type_id>'1'"
        MDConnection.Conn.Execute(sqlq1)

        ' Each count is a correlated subquery per RPT_Mom_Brith row. It counts the
        ' AP_Brith_Data_List rows with the same Health_Service_id that pass the current Sql and
        ' Place filters. The lst_usr test refers to the outer row, so a row belonging to another
        ' user would get 0; after the delete above, only this user's rows exist.
        sqlq1 = " update RPT_Mom_Brith  set QTY_Brith_ALL=(select count(*) from AP_Brith_Data_List " & _
                "        where RPT_Mom_Brith.Health_Service_id = AP_Brith_Data_List.Health_Service_id  " & _
                 Sql & " " & Place & " and RPT_Mom_Brith.lst_usr=N'" & SqlStr(MUserName) & "'     )"
        MDConnection.Conn.Execute(sqlq1)

        ' QTY_Brith_Nallmor counts Birth_Type_id below '2', and QTY_Brith_Tools below counts above
        ' '1'. A record of type 1 lands in the first count and one of type 2 in the second, and
        ' both are also part of QTY_Brith_ALL.
        sqlq1 = " update RPT_Mom_Brith  set QTY_Brith_Nallmor=(select count(*) from AP_Brith_Data_List " & _
                "        where RPT_Mom_Brith.Health_Service_id = AP_Brith_Data_List.Health_Service_id  " & _
                 Sql & " " & Place & " and RPT_Mom_Brith.lst_usr=N'" & SqlStr(MUserName) & "' and AP_Brith_Data_List.Birth_Type_id<'2'   )"
        MDConnection.Conn.Execute(sqlq1)

        sqlq1 = " update RPT_Mom_Brith  set QTY_Brith_Tools=(select count(*) from AP_Brith_Data_List " & _
                "        where RPT_Mom_Brith.Health_Service_id = AP_Brith_Data_List.Health_Service_id  " & _
                Sql & " " & Place & " and RPT_Mom_Brith.lst_usr=N'" & SqlStr(MUserName) & "' and AP_Brith_Data_List.Birth_Type_id>'1'   )"
        MDConnection.Conn.Execute(sqlq1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entries 0 and 1 disable the centre and province level choices and write the place scope into
    ''' Place and Place2 directly; any other entry re-enables those choices. Button3_Click rebuilds
    ''' Place from the level checks or the login scope, so these values last only when neither of
    ''' its branches assigns it.
    ''' </summary>
    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        If txt_Place.SelectedIndex = 0 Then
            Office_NM = " AND dbo.AP_Brith_Data_List.office='" & SqlStr(MDST) & "'"
            Place = ""
            Place2 = ""
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
            chk_Center.Checked = False
            chk_Center.Enabled = False
            cmb_Hcenter.Enabled = False
            Chk_HPro.Checked = False
            Chk_HPro.Enabled = False
        ElseIf txt_Place.SelectedIndex = 1 Then
            ' Keeps places with Place_id above 3, which includes 4, the value Button3_Click uses
            ' for the health-service level.
            Place = " and AP_Brith_Data_List.Place_id>3"
            Place2 = " and AP_Brith_Data.Place_id>3"
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
        Else
            Place = ""
            Place2 = ""
            RadioButton3.Enabled = True
            RadioButton4.Enabled = True
            ' Checking RadioButton3, when it was not already checked, runs its handler, which
            ' enables the province, district and health-service checks.
            RadioButton3.Checked = True

            chk_Center.Enabled = True
            cmb_Hcenter.Enabled = True

            Chk_HPro.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both date pickers rebuild the range from both values, so a change in either one keeps Sql
    ''' and DT matching. They run even when Chk_Dt is unchecked, and Button3_Click overwrites both
    ''' fragments whenever a period box is checked.
    ''' </summary>
    Private Sub txtFdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFdate.ValueChanged
        Sql = " AND AP_Brith_Data_List.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
        DT = " AND AP_Brith_Data.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    ''' <summary>
    ''' BETWEEN includes both ends, so births dated on the from-date and on the to-date are both
    ''' kept.
    ''' </summary>
    Private Sub txtTdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTdate.ValueChanged
        Sql = " AND AP_Brith_Data_List.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
        DT = " AND AP_Brith_Data.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    ''' <summary>
    ''' Checking enables the place selector and moves it to entry 0, which runs
    ''' txt_Place_SelectedIndexChanged when the index changes. Unchecking disables the selector and
    ''' RadioButton3. Both branches set AllUser.Office_NM the same way and clear Place, but only the
    ''' checked branch also clears Place2.
    ''' </summary>
    Private Sub Chk_Place_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Place.CheckedChanged
        If Chk_Place.Checked = True Then
            txt_Place.SelectedIndex = 0
            txt_Place.Enabled = True
            AllUser.Office_NM = " AND dbo.AP_Brith_Data_List.office='" & SqlStr(AllUser.MDST) & "'"
            Place = ""
            Place2 = ""

        Else
            txt_Place.Enabled = False
            Place = ""

            AllUser.Office_NM = " AND dbo.AP_Brith_Data_List.office='" & SqlStr(AllUser.MDST) & "'"
            txt_Place.Text = ""
            RadioButton3.Checked = False
            RadioButton3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox handler from here sets one fragment of the detail query to a condition or to
    ''' empty text. These fragments affect only the RadioButton1 report, since the summary path
    ''' reads just Sql, Place, DT and Place2.
    ''' </summary>
    Private Sub Chk_90Unit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_90Unit.CheckedChanged
        If Chk_90Unit.Checked = True Then
            vitamin = " and AP_Brith_Data_List.Have90Unit=1"
        Else
            vitamin = ""
        End If
    End Sub

    ''' <summary>
    ''' Checking enables CmbMomDaeth at its first entry and filters on both Mom_Death_ID=1 and a
    ''' Mom_Death value equal to the combo text, so the combo text must match the stored text
    ''' exactly.
    ''' </summary>
    Private Sub Chk_Mom_Dearth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Mom_Dearth.CheckedChanged
        If Chk_Mom_Dearth.Checked = True Then
            CmbMomDaeth.Enabled = True
            CmbMomDaeth.SelectedIndex = 0
            Mom_Daeth = " and AP_Brith_Data_List.Mom_Death_ID=1 and AP_Brith_Data_List.Mom_Death=N'" & SqlStr(CmbMomDaeth.Text) & "'"
        Else
            Mom_Daeth = ""
            CmbMomDaeth.Enabled = False
            CmbMomDaeth.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' txtMomDaeth_id gets a or b by position, but the filter is built from the combo text, so the
    ''' filter is rewritten on every selection.
    ''' </summary>
    Private Sub CmbMomDaeth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMomDaeth.SelectedIndexChanged
        If CmbMomDaeth.SelectedIndex = 0 Then
            txtMomDaeth_id.Text = "a"
        Else
            txtMomDaeth_id.Text = "b"
        End If
        Mom_Daeth = " and AP_Brith_Data_List.Mom_Death_ID=1 and AP_Brith_Data_List.Mom_Death=N'" & SqlStr(CmbMomDaeth.Text) & "'"
    End Sub

    Private Sub chk_but_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_but.CheckedChanged
        If chk_but.Checked = True Then
            Baby_but = " and AP_Brith_Data_List.Baby_Health_But=2"
        Else
            Baby_but = ""
        End If
    End Sub

    Private Sub chk_Vaccin2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Vaccin2.CheckedChanged
        If chk_Vaccin2.Checked = True Then
            vacin_2 = " and AP_Brith_Data_List.Vaccin2=1"
        Else
            vacin_2 = ""
        End If
    End Sub

    Private Sub chk_Vaccin1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Vaccin1.CheckedChanged
        If chk_Vaccin1.Checked = True Then
            vacin_1 = " and AP_Brith_Data_List.Vaccin1=1"
        Else
            vacin_1 = ""
        End If
    End Sub

    Private Sub chk_EatMil1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EatMil1.CheckedChanged
        If chk_EatMil1.Checked = True Then
            Milk_1H = " and AP_Brith_Data_List.Baby_Eat_Milk=1"
        Else
            Milk_1H = ""
        End If
    End Sub

    ''' <summary>
    ''' Baby_Daeth is set by CmbBaby_Daerth_SelectedIndexChanged, which runs when setting index 0
    ''' changes the selection. Unchecking clears the condition.
    ''' </summary>
    Private Sub ChkBaby_Daerth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBaby_Daerth.CheckedChanged
        If ChkBaby_Daerth.Checked = True Then
            CmbBaby_Daerth.SelectedIndex = 0
            CmbBaby_Daerth.Enabled = True
        Else
            CmbBaby_Daerth.Enabled = False
            Baby_Daeth = ""
        End If
    End Sub

    ''' <summary>
    ''' Entry 0 filters Baby_death_id 'a', and any other entry filters 'b'. txtBaby_Daerth_id shows
    ''' a matching letter but the query does not read it.
    ''' </summary>
    Private Sub CmbBaby_Daerth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBaby_Daerth.SelectedIndexChanged
        If CmbBaby_Daerth.SelectedIndex = 0 Then
            txtBaby_Daerth_id.Text = "a'"
            Baby_Daeth = " and AP_Brith_Data_List.Baby_death_id='a'"
        Else
            txtBaby_Daerth_id.Text = "b'"
            Baby_Daeth = " and AP_Brith_Data_List.Baby_death_id='b'"
        End If
    End Sub

    ''' <summary>
    ''' Selects Birth_Type_id '1', the same type that MomCheck_Money counts in QTY_Brith_Nallmor.
    ''' </summary>
    Private Sub Chk_no_Tools_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_no_Tools.CheckedChanged
        If Chk_no_Tools.Checked = True Then
            noTools = " and AP_Brith_Data_List.Birth_Type_id='1'"
        Else
            noTools = ""
        End If
    End Sub

    ''' <summary>
    ''' Selects Birth_Type_id '2', a type that MomCheck_Money counts in QTY_Brith_Tools.
    ''' </summary>
    Private Sub Chk_phatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_phatus.CheckedChanged
        If Chk_phatus.Checked = True Then
            Phatus = " and AP_Brith_Data_List.Birth_Type_id='2'"
        Else
            Phatus = ""
        End If
    End Sub

    ''' <summary>
    ''' The comparison is strict: a Pregn_Age of 32 is excluded and 31 is kept.
    ''' </summary>
    Private Sub Chk_32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_32.CheckedChanged
        If Chk_32.Checked = True Then
            down32 = " and AP_Brith_Data_List.Pregn_Age<32"
        Else
            down32 = ""
        End If
    End Sub

    ''' <summary>
    ''' The comparison is strict: a Weight of 2500 is excluded and 2499 is kept.
    ''' </summary>
    Private Sub Chk_2500g_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_2500g.CheckedChanged
        If Chk_2500g.Checked = True Then
            Baby2500g = " and AP_Brith_Data_List.Weight<2500"
        Else
            Baby2500g = ""
        End If
    End Sub

    Private Sub Chk_VitaminK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_VitaminK.CheckedChanged
        If Chk_VitaminK.Checked = True Then
            vitaminK = " and AP_Brith_Data_List.VitaminK=1"
        Else
            vitaminK = ""
        End If
    End Sub

    ''' <summary>
    ''' Checking writes the month condition for both tables from DT_Month and enables the picker.
    ''' Unchecking disables the picker and clears Sql.
    ''' </summary>
    Private Sub Chk_Month_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Month.CheckedChanged
        If Chk_Month.Checked = True Then
            DT = " and  month( AP_Brith_Data.B_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Brith_Data.B_Date) ='" & Year(DT_Month.Value) & "' "
            Sql = " and  month( AP_Brith_Data_List.B_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Brith_Data_List.B_Date) ='" & Year(DT_Month.Value) & "' "
            DT_Month.Enabled = True
        Else
            DT_Month.Enabled = False
            Sql = ""
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears both Sql and DT, so with no other period box checked the reports cover all
    ''' dates.
    ''' </summary>
    Private Sub Chk_Dt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Dt.CheckedChanged
        If Chk_Dt.Checked = True Then
            Sql = " AND  AP_Brith_Data_List.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            DT = " AND AP_Brith_Data.B_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            txtFdate.Enabled = True
            txtTdate.Enabled = True
        Else
            txtFdate.Enabled = False
            txtTdate.Enabled = False
            Sql = ""
            DT = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the month fragments current as the picker moves. It runs whether or not Chk_Month is
    ''' checked, and Button3_Click rewrites the fragments from whichever period box is checked.
    ''' </summary>
    Private Sub DT_Month_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_Month.ValueChanged
        Sql = " and  month(AP_Brith_Data_List.B_Date) ='" & Month(DT_Month.Value) & "' and year(AP_Brith_Data_List.B_Date) ='" & Year(DT_Month.Value) & "' "
        DT = " and  month( AP_Brith_Data.B_Date) ='" & Month(DT_Month.Value) & "' and year( AP_Brith_Data.B_Date) ='" & Year(DT_Month.Value) & "' "
    End Sub

    ''' <summary>
    ''' Filters by the year alone, written as a quoted number and compared with year(B_Date) on each
    ''' table.
    ''' </summary>
    Private Sub Chk_year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_year.CheckedChanged
        If Chk_year.Checked = True Then
            Sql = " and    year(AP_Brith_Data_List.B_Date) ='" & Year(DT_year.Value) & "' "
            DT = " and    year(AP_Brith_Data.B_Date) ='" & Year(DT_year.Value) & "' "
            DT_year.Enabled = True
        Else
            DT_year.Enabled = False
            DT = ""
            Sql = ""
        End If
    End Sub

    Private Sub DT_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT_year.ValueChanged
        Sql = " and    year(AP_Brith_Data_List.B_Date) ='" & Year(DT_year.Value) & "' "
        DT = " and    year(AP_Brith_Data.B_Date) ='" & Year(DT_year.Value) & "' "
    End Sub

    ''' <summary>
    ''' Enables the three lower levels without resetting Place, so a scope set by RadioButton4 stays
    ''' until a level handler or Button3_Click replaces it.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            Chk_HPro.Enabled = True
            Chk_HDist.Enabled = True
            Chk_Health_Service.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Disables the lower levels and limits the scope to Place_id below 4. That covers 1, 2 and 3,
    ''' the values Button3_Click uses for centre, province and district.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            Chk_HPro.Enabled = False
            Chk_HDist.Enabled = False
            Chk_Health_Service.Enabled = False
            Place = " and AP_Brith_Data_List.Place_id<4"
            Place2 = " and AP_Brith_Data.Place_id<4"
        End If
    End Sub

    ''' <summary>
    ''' Reloads the centre list each time the box is checked: first the fixed entry, then the Bk_nm
    ''' values from AP_Location_Hos_Center through load_Cmb. It then selects entry 0, which limits
    ''' Place to Place_id 1. Unchecking empties and disables the list but leaves Place as it was.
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
                Place = " and AP_Brith_Data_List.Place_id=1"
                Place2 = " and AP_Brith_Data.Place_id=1"
            Else
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txtHcenter_id.Text) & "'"
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txtHcenter_id.Text) & "'"
            End If
        Else
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the provinces in PV_ID order after the fixed first entry and starts at entry 0,
    ''' which means Place_id 2. Unchecking empties the list and clears both Place and Place2.
    ''' </summary>
    Private Sub Chk_HPro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HPro.CheckedChanged
        If Chk_HPro.Checked = True Then
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT PV_nm FROM AP_Province ORDER BY PV_ID ", "PV_nm", TxtPV_NM)
            If TxtPV_NM.Items.Count > 0 Then
                TxtPV_NM.SelectedIndex = 0
            End If
            If TxtPV_NM.SelectedIndex = 0 Then
                Place = " and AP_Brith_Data_List.Place_id=2"
                Place2 = " and AP_Brith_Data.Place_id=2"
            Else
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(TxtPV_ID.Text) & "'"
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(TxtPV_ID.Text) & "'"
            End If
        Else
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Text = ""
            Place = ""
            Place2 = ""
        End If
    End Sub

    ''' <summary>
    ''' Districts are loaded for TxtPV_ID, which TxtPV_NM_SelectedIndexChanged fills only when a
    ''' named province is picked, so the list reflects the last province looked up. Place starts at
    ''' Place_id 3.
    ''' </summary>
    Private Sub Chk_HDist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_HDist.CheckedChanged
        If Chk_HDist.Checked = True Then
            Cmb_HDist.Enabled = True
            Cmb_HDist.Items.Clear()
            Cmb_HDist.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlStr(Trim(TxtPV_ID.Text)) & "'   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then
                Cmb_HDist.SelectedIndex = 0
            End If
            Place = " and AP_Brith_Data_List.Place_id=3"
            Place2 = " and AP_Brith_Data.Place_id=3"
        Else
            Cmb_HDist.Enabled = False
            ' Moving the list back to entry 0 runs Cmb_HDist_SelectedIndexChanged when the index
            ' changes, and that resets Place to Place_id 3.
            Cmb_HDist.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the health services for txt_Dist_id, the district picked in Cmb_HDist, and starts the
    ''' scope at Place_id 4.
    ''' </summary>
    Private Sub Chk_Health_Service_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Health_Service.CheckedChanged
        If Chk_Health_Service.Checked = True Then
            Cmb_Health_Service.Enabled = True
            Cmb_Health_Service.SelectedIndex = 0
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlStr(Trim(txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
            Place = " and AP_Brith_Data_List.Place_id=4"
            Place2 = " and AP_Brith_Data.Place_id=4"
        Else
            Cmb_Health_Service.Enabled = False
            Cmb_Health_Service.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen centre by name to get its Hos_ID and Bk_id. If no row matches,
    ''' txtHcenter_id and txtHcenter_Sym keep their earlier values, and the new Place uses those.
    ''' </summary>
    Private Sub cmb_Hcenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Hcenter.SelectedIndexChanged
        Dim RsFC As New ADODB.Recordset

        If cmb_Hcenter.SelectedIndex = 0 Then
            Place = " and AP_Brith_Data_List.Place_id=1"
            Place2 = " and AP_Brith_Data.Place_id=1"
        Else
            MDConnection.LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlStr(Trim(cmb_Hcenter.Text)) & "'", RsFC)
            If RsFC.RecordCount > 0 Then
                txtHcenter_id.Text = Trim(RsFC.Fields("Hos_ID").Value)
                txtHcenter_Sym.Text = Trim(RsFC.Fields("Bk_id").Value)
            End If
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txtHcenter_id.Text) & "' and AP_Brith_Data_List.office='" & SqlStr(txtHcenter_Sym.Text) & "' "
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txtHcenter_id.Text) & "' and AP_Brith_Data.office='" & SqlStr(txtHcenter_Sym.Text) & "' "
        End If
    End Sub

    ''' <summary>
    ''' Entry 0 means the whole province level, Place_id 2. A named province fills TxtPV_ID and,
    ''' through Prov_Sym, txtHcenter_Sym, which the district list and Button3_Click's province
    ''' branch both read. Entry 1 then replaces Place with the Brith_no prefix test, the same rule
    ''' Button3_Click applies.
    ''' </summary>
    Private Sub TxtPV_NM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPV_NM.SelectedIndexChanged
        Dim RsProvice As New ADODB.Recordset
        If TxtPV_NM.SelectedIndex = 0 Then
            Place = " and  AP_Brith_Data_List.Place_id=2"
            Place2 = " and  AP_Brith_Data.Place_id=2"
        Else
            MDConnection.LoadRs("Select *  From AP_Province Where   PV_nm =N'" & SqlStr(Trim(TxtPV_NM.Text)) & "'", RsProvice)
            If RsProvice.RecordCount > 0 Then
                TxtPV_ID.Text = Trim(RsProvice.Fields("PV_ID").Value)
                txtHcenter_Sym.Text = Trim(RsProvice.Fields("Prov_Sym").Value)
            End If
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(TxtPV_ID.Text) & "' and AP_Brith_Data_List.office='" & SqlStr(txtHcenter_Sym.Text) & "'"
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(TxtPV_ID.Text) & "' and AP_Brith_Data.office='" & SqlStr(txtHcenter_Sym.Text) & "'"
        End If
        If TxtPV_NM.SelectedIndex = 1 Then
            Place = "  and substring(AP_Brith_Data_List.Brith_no,1,2)='01' "
            Place2 = "  and substring(AP_Brith_Data.Brith_no,1,2)='01' "
        End If
    End Sub

    ''' <summary>
    ''' A named district fills txt_Dist_id from AP_District, matched by name within the current
    ''' province, and scopes Place to that id. It then reloads the health-service list for that
    ''' district; selecting entry 0 there runs that list's handler, which acts only while
    ''' Chk_Health_Service is checked.
    ''' </summary>
    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        If Cmb_HDist.SelectedIndex = 0 Then
            txt_Dist_id.Text = ""
            Place = " and AP_Brith_Data_List.Place_id=3"
            Place2 = " and AP_Brith_Data.Place_id=3"
        Else

            Dim RsDist As New ADODB.Recordset
            MDConnection.LoadRs("Select *  From AP_District Where   Dt_nm =N'" & SqlStr(Trim(Cmb_HDist.Text)) & "' and  PV_id =N'" & SqlStr(Trim(TxtPV_ID.Text)) & "' ", RsDist)
            If RsDist.RecordCount > 0 Then
                txt_Dist_id.Text = Trim(RsDist.Fields("Dt_id").Value)
            End If
            Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txt_Dist_id.Text) & "'"
            Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txt_Dist_id.Text) & "'"
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlStr(Trim(txt_Dist_id.Text)) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Chk_Health_Service test stops the list reloads done by Cmb_HDist from overwriting the
    ''' district scope in Place while the health-service level is off. A named service fills
    ''' txt_Health_Service_id from AP_Health_Service, matched by name and district; if none matches,
    ''' the previous id stays.
    ''' </summary>
    Private Sub Cmb_Health_Service_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Health_Service.SelectedIndexChanged
        If Chk_Health_Service.Checked = True Then
            If Cmb_Health_Service.SelectedIndex = 0 Then
                txt_Health_Service_id.Text = ""
                Place = " and AP_Brith_Data_List.Place_id=4"
                Place2 = " and AP_Brith_Data.Place_id=4"
            Else
                Dim RsHealth_Service As New ADODB.Recordset
                MDConnection.LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & SqlStr(Trim(Cmb_Health_Service.Text)) & "' and  Dist_ID =N'" & SqlStr(Trim(txt_Dist_id.Text)) & "' ", RsHealth_Service)
                If RsHealth_Service.RecordCount > 0 Then
                    txt_Health_Service_id.Text = Trim(RsHealth_Service.Fields("Heal_ID").Value)
                End If
                Place = " and AP_Brith_Data_List.Health_Service_id='" & SqlStr(txt_Health_Service_id.Text) & "'"
                Place2 = " and AP_Brith_Data.Health_Service_id='" & SqlStr(txt_Health_Service_id.Text) & "'"
            End If
        End If
    End Sub

End Class
