' Builds SQL filter fragments for a baby-vaccination report from the form's controls and, on
' Button3, runs one of three reports in a Crystal Reports preview. Event handlers write shared
' string fields: Sql for the period, Place for the location level, vacin_1 for the vaccine, and
' Next_Day and Vaccin_Time for the next date and the age band. Each handler overwrites the
' fragment it owns, so the handler that ran last decides that part of the filter. Button3 appends
' the fragments after WHERE 1=1 and either lists matching AP_Baby_Vaccin rows directly, or first
' calls count_vacin or VacinMoney to fill a working table that the summary or money report then
' reads. The location combos cascade: a chosen province feeds the district list through TxtPV_ID,
' and a chosen district feeds the health-service list through txt_Dist_id.
Imports CrystalDecisions.CrystalReports.Engine
Public Class Frm_Report_Baby_Vaccin
    ''' <summary>
    ''' Period clause, starting with AND, written by the date, month and year checkbox and picker
    ''' handlers and appended to every report query; an empty value means no period limit.
    ''' </summary>
    Dim Sql As String
    ''' <summary>
    ''' Location clause that also starts with "and". The login choices, the level checkboxes, their
    ''' combos and RadioButton4 each replace it outright rather than adding to it, and Button3
    ''' rebuilds it when no level box is checked.
    ''' </summary>
    Dim Place As String
    ''' <summary>
    ''' vacin_1 holds the single-vaccine clause, or an empty string when every vaccine is wanted.
    ''' </summary>
    Dim Baby_but, vacin_1, vacin_2 As String
    ''' <summary>
    ''' Next_Day holds an exact next-date clause and Vaccin_Time an age-at-vaccination band; Button3
    ''' appends both to the detail query only.
    ''' </summary>
    Dim vitamin, Milk_1H, Mom_Milk, Next_Day, Vaccin_Time As String

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal; for example a'b
    ''' becomes a''b. Text taken from controls or login state passes through here before it is
    ''' concatenated into a query.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Sets the default filter state: date-range mode, no level box checked, today in every picker,
    ''' and a Place taken from the login form.
    ''' </summary>
    Private Sub Frm_Report_MomCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cmb_group.SelectedIndex = 0
        DT_Month.Value = Today
        DT_year.Value = Today
        ' Checking Chk_Dt runs its handler when the state changes, which writes the date-range Sql
        ' from the two pickers. The later txtFdate and txtTdate assignments rewrite the same
        ' clause through their ValueChanged handlers when the value differs.
        Chk_Dt.Checked = True
        chk_Center.Checked = False
        Chk_HPro.Checked = False
        Chk_HDist.Checked = False
        Chk_Health_Service.Checked = False
        Place = ""
        txt_Next_Day.Value = Today
        DT_Month.Value = Today
        txtFdate.Value = Today
        txtTdate.Value = Today

        ' The "all" entry is added first, so index 0 means no vaccine filter; the category names
        ' follow in Vaccin_ID order.
        Cmb_Vaccin.Items.Clear()
        Cmb_Vaccin.Items.Add("ທັງໝົດ")
        load_Cmb(" SELECT *  FROM AP_Vaccin_Category  ORDER BY Vaccin_ID ", "Name_Eng", Cmb_Vaccin)
        ' Selecting index 0 fires the Cmb_Vaccin handler, which leaves vacin_1 empty; the lines
        ' after this block also blank the text and reset vacin_1 and Next_Day directly.
        If Cmb_Vaccin.Items.Count > 0 Then
            Cmb_Vaccin.SelectedIndex = 0
        End If
        Cmb_Vaccin.Text = ""
        vacin_1 = ""
        Next_Day = ""
        ' RadioButton5 is shown only when Mpermiss_ID is 0.
        If Mpermiss_ID = 0 Then
            RadioButton5.Visible = True
        Else
            RadioButton5.Visible = False
        End If
        ' The login checks run in this order, and each one that is checked overwrites Place.
        ' CheckBox2 therefore wins over CheckBox1, which wins over the two radio buttons, and with
        ' none checked Place stays empty. For example, RadioButton1 and CheckBox1 both checked
        ' leave only the txtDis_id filter.
        If FrmLogin.RadioButton1.Checked = True Then
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(FrmLogin.txtHost_id.Text) & "' and AP_Baby_Vaccin.office='" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'"
        End If
        If FrmLogin.RadioButton2.Checked = True Then
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(Prov_Id) & "' and AP_Baby_Vaccin.office='" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'"
        End If
        If FrmLogin.CheckBox1.Checked = True Then
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(FrmLogin.txtDis_id.Text) & "'"
        End If
        If FrmLogin.CheckBox2.Checked = True Then
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
        End If
        '__________ Permiss User_________________
        If AllUser.Mpermiss = "Admin" Then
            ' Admin and Sub-Admin get the same rights: the level panel and Chk_Place can be used.
            ' Any other Mpermiss value disables both.
            Panel2.Enabled = True
            Chk_Place.Enabled = True
        ElseIf AllUser.Mpermiss = "Sub-Admin" Then
            Panel2.Enabled = True
            Chk_Place.Enabled = True
        Else
            Chk_Place.Enabled = False
            Panel2.Enabled = False
        End If
        '_______________________________________
    End Sub
    ''' <summary>
    ''' The header follows the exact combination of the four level boxes. Any other combination
    ''' falls back to the FrmWelleDor labels.
    ''' </summary>
    Private Sub Load_Header()
        ' Each branch tests all four boxes. For example, province, district and service checked
        ' with the centre unchecked gives the service name, then the district name and the
        ' province name, each preceded by its Lao label. The centre box alone gives just the
        ' cmb_Hcenter text.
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
    ''' Builds Place and the header, then one of three reports chosen by RadioButton1, RadioButton2
    ''' or neither. Every query reads the filter fields as they stand at click time.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' With no level box checked, Place is rebuilt from the login form exactly as in the load
        ' handler, discarding anything left by earlier combo or RadioButton4 choices.
        If chk_Center.Checked = False And Chk_HPro.Checked = False And Chk_HDist.Checked = False And Chk_Health_Service.Checked = False Then
            If FrmLogin.RadioButton1.Checked = True Then
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(FrmLogin.txtHost_id.Text) & "' and AP_Baby_Vaccin.office='" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'"
            End If
            If FrmLogin.RadioButton2.Checked = True Then
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(Prov_Id) & "' and AP_Baby_Vaccin.office='" & SqlText(FrmLogin.txt_Bk_ID.Text) & "'"
            End If
            If FrmLogin.CheckBox1.Checked = True Then
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(FrmLogin.txtDis_id.Text) & "'"
            End If
            If FrmLogin.CheckBox2.Checked = True Then
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(FrmLogin.txtHSV_id.Text) & "'"
            End If
        Else
            ' The level blocks run in the order centre, province, district, health service, and
            ' each checked one overwrites Place, so the last checked level in that order decides.
            ' For example, province and district both checked with district index 0 gives
            ' Place_id=3, not the province filter.
            If chk_Center.Checked = True Then
                ' The "all" entry filters by Place_id alone: 1 for the centre level here, and 2, 3
                ' and 4 for the province, district and health-service levels below.
                If cmb_Hcenter.SelectedIndex = 0 Then
                    Place = " and AP_Baby_Vaccin.Place_id=1"
                Else

                    ' The province lookup also writes Prov_Sym into txtHcenter_Sym, so the office
                    ' value here is whatever the most recent centre or province lookup left.
                    Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txtHcenter_id.Text) & "' and AP_Baby_Vaccin.office='" & SqlText(txtHcenter_Sym.Text) & "'"


                End If
            End If
            If Chk_HPro.Checked = True Then
                ' Index 0 restricts to Place_id 2. Any other province uses TxtPV_ID and
                ' txtHcenter_Sym as left by TxtPV_NM_SelectedIndexChanged.
                If TxtPV_NM.SelectedIndex = 0 Then
                    Place = " and  AP_Baby_Vaccin.Place_id=2"
                Else
                    Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(TxtPV_ID.Text) & "' and AP_Baby_Vaccin.office='" & SqlText(txtHcenter_Sym.Text) & "'"
                End If

                ' Index 1, the first province listed after the "all" entry, replaces the id filter
                ' with a match on the first two characters of Book_id being '01'.
                If TxtPV_NM.SelectedIndex = 1 Then

                    Place = "  and substring(AP_Baby_Vaccin.Book_id,1,2)='01' "

                End If
            End If
            If Chk_HDist.Checked = True Then
                If Cmb_HDist.SelectedIndex = 0 Then
                    Place = " and AP_Baby_Vaccin.Place_id=3"
                Else

                    Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txt_Dist_id.Text) & "'"

                End If
            End If
            If Chk_Health_Service.Checked = True Then
                If Cmb_Health_Service.SelectedIndex = 0 Then
                    Place = " and AP_Baby_Vaccin.Place_id=4"
                Else
                    Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txt_Health_Service_id.Text) & "'"
                End If
            End If
        End If
        ' Runs after Place is settled, but the header reads only the checkboxes and combo texts,
        ' not Place.
        Load_Header()
        ' Rsc is taken from AllUser.RSC before LoadRs runs, and is set to Nothing when the click
        ' ends.
        Dim Rsc As ADODB.Recordset = AllUser.RSC
        ' Detail mode: one row per vaccination matching every fragment, joined to the booking, the
        ' address names, the vaccine names and the office data.
        If RadioButton1.Checked = True Then
            ' Inner joins drop vaccinations that lack a matching book, province, village, district
            ' or vaccine category. The left join keeps rows with no AP_LocationBk entry, and the
            ' cross join repeats each row once per AP_Office row. WHERE 1=1 lets every appended
            ' fragment begin with "and".
            Dim Strsql As String = " SELECT   dbo.AP_Baby_Vaccin.*,AP_Books.Mobile1," & _
                " dbo.AP_Books.Cust_nm,dbo.AP_Books.Vaccin_Check,AP_Books.Expect_Date,AP_Books.Baby_Name," & _
                "        dbo.AP_Province.PV_nm, dbo.AP_Village.Vl_nm, dbo.AP_District.Dt_nm, dbo.AP_LocationBk.Bk_nm," & _
                " dbo.AP_Office.off_nm, dbo.AP_Office.Tel, AP_Vaccin_Category.Name_Lao,AP_Vaccin_Category.Name_Eng,  " & _
                " dbo.AP_Office.com_logo  FROM         dbo.AP_Baby_Vaccin INNER JOIN     " & _
                " dbo.AP_Books ON dbo.AP_Books.bill_no = dbo.AP_Baby_Vaccin.Book_id INNER JOIN     " & _
                "dbo.AP_Province ON dbo.AP_Books.PV_id = dbo.AP_Province.PV_ID INNER JOIN     " & _
                "dbo.AP_Village ON dbo.AP_Books.Vl_Id = dbo.AP_Village.Vl_ID INNER JOIN   " & _
                "dbo.AP_District ON dbo.AP_Books.Dt_ID = dbo.AP_District.Dt_id LEFT OUTER  JOIN     " & _
                "dbo.AP_LocationBk ON dbo.AP_Books.Book_id = dbo.AP_LocationBk.BK_ID INNER JOIN     AP_Vaccin_Category ON AP_Baby_Vaccin.Vaccin_ID = AP_Vaccin_Category.Vaccin_ID CROSS JOIN dbo.AP_Office   " & _
                " WHERE 1=1  " & Sql & " " & Place & "     " & vacin_1 & "" & Next_Day & "" & Vaccin_Time & "  "
            LoadRs(Strsql, AllUser.RSC)
            ' An empty result only shows a message; no preview window is opened.
            If Rsc.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
            Else
                Dim frm As New FrmPreview
                ' Both values of Cmb_group build a Report_Baby_Vaccin with the same header and
                ' period text.
                If Cmb_group.SelectedIndex = 0 Then
                    Dim rptDoc As New Report_Baby_Vaccin


                    ' The report definition is looked up for text objects named Text13, which gets
                    ' the header, and T1, which gets the period line.
                    Dim TxtHead As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("Text13")
                    TxtHead.Text = txt_header.Text
                    ' The period label follows the checkboxes, not Sql: Chk_Dt first, then
                    ' Chk_Month, otherwise the year. For example, DT_Month in month 3 gives the
                    ' monthly label followed by 3/ and the year.
                    If Chk_Dt.Checked = True Then
                        Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                        txtBody2.Text = "" & txtFdate.Value & " ຫາ " & txtTdate.Value & ""
                    ElseIf Chk_Month.Checked = True Then
                        Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                        txtBody2.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
                    Else
                        Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                        txtBody2.Text = "ປະຈຳປີ " & DT_year.Value.Year
                    End If
                    ' The filled recordset becomes the report's data before the refresh. The
                    ' viewer then opens maximized at 100 percent zoom with the group tree hidden.
                    rptDoc.SetDataSource(AllUser.RSC)
                    rptDoc.Refresh()
                    frm.ReportViewer.ReportSource = rptDoc
                    frm.ReportViewer.Zoom(100)
                    frm.ReportViewer.DisplayGroupTree = False
                    frm.WindowState = FormWindowState.Maximized
                    frm.Show()
                Else
                    Dim rptDoc As New Report_Baby_Vaccin

                    Dim TxtHead As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("Text13")
                    TxtHead.Text = txt_header.Text
                    If Chk_Dt.Checked = True Then
                        Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                        txtBody2.Text = "" & txtFdate.Value & " ຫາ " & txtTdate.Value & ""
                    ElseIf Chk_Month.Checked = True Then
                        Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                        txtBody2.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
                    Else
                        Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                        txtBody2.Text = "ປະຈຳປີ " & DT_year.Value.Year
                    End If
                    rptDoc.SetDataSource(AllUser.RSC)
                    rptDoc.Refresh()
                    frm.ReportViewer.ReportSource = rptDoc
                    frm.ReportViewer.Zoom(100)
                    frm.ReportViewer.DisplayGroupTree = False
                    frm.WindowState = FormWindowState.Maximized
                    frm.Show()
                End If
            End If
        ElseIf RadioButton2.Checked = True Then
            ' Summary mode: count_vacin first fills RPT_Baby_vaccin, and then that table is read
            ' together with the office data. The vaccine, next-day and age-band fragments do not
            ' reach this report.
            count_vacin()

            ' There is no WHERE clause here, so the report shows every RPT_Baby_vaccin row,
            ' including vaccines whose counts came out as zero.
            Dim Strsql As String = " SELECT   dbo.RPT_Baby_vaccin.*," & _
                   " dbo.AP_Office.off_nm, dbo.AP_Office.Tel,    dbo.AP_Office.com_logo  FROM         dbo.RPT_Baby_vaccin  CROSS JOIN       " & _
                   "     dbo.AP_Office  "
            LoadRs(Strsql, AllUser.RSC)
            If Rsc.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
            Else
                Dim frm As New FrmPreview
                ' Report_BabyVaccin_sum gets the same Text13 header and T1 period text as the
                ' detail report.
                Dim rptDoc As New Report_BabyVaccin_sum
                Dim TxtHead As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("Text13")
                TxtHead.Text = txt_header.Text
                If Chk_Dt.Checked = True Then
                    Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                    txtBody2.Text = "" & txtFdate.Value & " ຫາ " & txtTdate.Value & ""
                ElseIf Chk_Month.Checked = True Then
                    Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                    txtBody2.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
                Else
                    Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                    txtBody2.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If
                rptDoc.SetDataSource(AllUser.RSC)
                rptDoc.Refresh()
                frm.ReportViewer.ReportSource = rptDoc
                frm.ReportViewer.Zoom(100)
                frm.ReportViewer.DisplayGroupTree = False
                frm.WindowState = FormWindowState.Maximized
                frm.Show()
            End If

        Else

            ' Money mode: VacinMoney rebuilds this user's RPT_Baby_Vacin_Money rows before they
            ' are read back.
            VacinMoney()

            ' Only rows written under the current MUserName with Pay_ID below 7 are shown, so
            ' other users' working rows and pay items above 06 stay out.
            Dim Strsql As String = " SELECT   dbo.RPT_Baby_Vacin_Money.*," & _
                   " dbo.AP_Office.off_nm, dbo.AP_Office.Tel,    dbo.AP_Office.com_logo  FROM         dbo.RPT_Baby_Vacin_Money  CROSS JOIN       " & _
                   "     dbo.AP_Office  where  RPT_Baby_Vacin_Money.Pay_ID < 07  and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            LoadRs(Strsql, AllUser.RSC)
            If Rsc.RecordCount = 0 Then
                MsgBox("Data empty", MsgBoxStyle.Information, "Check")
            Else
                Dim frm As New FrmPreview
                ' Report_BabyVaccin_sum_Money receives the same header and period text as the
                ' other two reports.
                Dim rptDoc As New Report_BabyVaccin_sum_Money
                Dim TxtHead As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("Text13")
                TxtHead.Text = txt_header.Text
                If Chk_Dt.Checked = True Then
                    Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                    txtBody2.Text = "" & txtFdate.Value & " ຫາ " & txtTdate.Value & ""
                ElseIf Chk_Month.Checked = True Then
                    Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                    txtBody2.Text = "ປະຈຳເດືອນ " & DT_Month.Value.Month & "/" & DT_Month.Value.Year
                Else
                    Dim txtBody2 As TextObject = rptDoc.ReportDefinition.ReportObjects.Item("T1")
                    txtBody2.Text = "ປະຈຳປີ " & DT_year.Value.Year
                End If
                rptDoc.SetDataSource(AllUser.RSC)
                rptDoc.Refresh()
                frm.ReportViewer.ReportSource = rptDoc
                frm.ReportViewer.Zoom(100)
                frm.ReportViewer.DisplayGroupTree = False
                frm.WindowState = FormWindowState.Maximized
                frm.Show()
            End If

        End If
        ' Clears only the local reference; AllUser.RSC itself is left assigned.
        Rsc = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds the current user's rows in RPT_Baby_Vacin_Money. It copies a pay list, then sets
    ''' each item's QTY to a count of matching vaccinations filtered by Sql and Place.
    ''' </summary>
    Private Sub VacinMoney()
        Dim Strsql As String
        Dim Strsql1 As String
        ' With Chk_HDist checked, the pay list comes from AP_Dist_PayMent and six items are
        ' counted; otherwise AP_Prov_Payment supplies it and five items are counted.
        If Chk_HDist.Checked = True Then
            ' The delete and the insert go in one batch, so the user's old rows are removed before
            ' the fresh copy is tagged with lst_usr. Rows of other users are untouched.
            Strsql = "delete from RPT_Baby_Vacin_Money where lst_usr=N'" & SqlText(AllUser.MUserName) & "' " & _
                   "   insert into RPT_Baby_Vacin_Money (Pay_ID ,Pay_Name,Pay_Amoumt ,Pay_remark,lst_usr ) " & _
                   " select Pay_ID ,Pay_Name,Pay_Amoumt ,Pay_remark, N'" & SqlText(AllUser.MUserName) & "'   from   AP_Dist_PayMent "

            MDConnection.Conn.Execute(Strsql)

            ' Each update maps one Pay_ID to one Vaccin_ID: 01 to 01, 02 to 03.01, 03 to 03.02, 04
            ' to 03.03, and 05 to 06.01. COUNT returns 0 when nothing matches, so every targeted
            ' item gets a number.
            Strsql = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='01')     where Pay_ID='01' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'    "
            MDConnection.Conn.Execute(Strsql)

            Strsql = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='03.01' )     where Pay_ID='02'  and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql)

            Strsql = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='03.02' )    where Pay_ID='03' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql)

            Strsql = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='03.03')    where Pay_ID='04' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql)

            Strsql = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='06.01' )     where Pay_ID='05' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql)

            ' Pay_ID 06 is updated only in this district branch. It counts Vaccin_ID 02.01
            ' restricted to Moving_Service_id '1'.
            Strsql = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & "   and Moving_Service_id='1' and Vaccin_ID='02.01')     where Pay_ID='06' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql)

        Else
            ' The province table's P_ columns are copied into the same target columns, so the
            ' money report reads both lists alike.
            Strsql1 = "delete from RPT_Baby_Vacin_Money where lst_usr=N'" & SqlText(AllUser.MUserName) & "' " & _
                       "   insert into RPT_Baby_Vacin_Money (Pay_ID ,Pay_Name,Pay_Amoumt ,Pay_remark,lst_usr ) " & _
                       " select P_Pay_ID ,P_Pay_Name,P_Pay_Amoumt ,P_Pay_remark, N'" & SqlText(AllUser.MUserName) & "'    from   AP_Prov_Payment "
            MDConnection.Conn.Execute(Strsql1)


            ' Uses the same Pay_ID to Vaccin_ID mapping as the district branch for 01 to 05; no
            ' Pay_ID 06 update runs in this branch.
            Strsql1 = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='01')     where Pay_ID='01'  and lst_usr=N'" & SqlText(AllUser.MUserName) & "'  "
            MDConnection.Conn.Execute(Strsql1)

            Strsql1 = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='03.01' )     where Pay_ID='02' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql1)

            Strsql1 = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='03.02' )    where Pay_ID='03' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql1)

            Strsql1 = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='03.03')    where Pay_ID='04' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql1)

            Strsql1 = " update RPT_Baby_Vacin_Money set RPT_Baby_Vacin_Money.QTY =  (select count(Vaccin_ID)  from  AP_Baby_Vaccin  where 1=1  " & Sql & " " & Place & " and Vaccin_ID='06.01' )     where Pay_ID='05' and lst_usr=N'" & SqlText(AllUser.MUserName) & "'   "
            MDConnection.Conn.Execute(Strsql1)

        End If

    End Sub
    ''' <summary>
    ''' Fills four count columns of every RPT_Baby_vaccin row, per vaccine, split by age at
    ''' vaccination and by Place_id. Only Sql and Place narrow the counts.
    ''' </summary>
    Private Sub count_vacin()

        ' The updates carry no user condition, so they rewrite all rows of the table. The columns
        ' are zeroed first and then recomputed.
        Dim Strsql As String = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_11= 0"
        MDConnection.Conn.Execute(Strsql)

        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_11_Vill= 0"
        MDConnection.Conn.Execute(Strsql)

        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_23= 0"
        MDConnection.Conn.Execute(Strsql)

        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_23_Vill= 0"
        MDConnection.Conn.Execute(Strsql)

        ' The subquery is correlated on Vaccin_ID, so each RPT row gets the count for its own
        ' vaccine. DATEDIFF(month, ...) counts month boundaries crossed: a birth on a month's last
        ' day and a vaccination the next day gives 1. Any result of 11 or less lands in to_11.
        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_11=    (SELECT COUNT(AP_Baby_Vaccin.book_id) " & _
            "from AP_Baby_Vaccin where 1=1 and  RPT_Baby_vaccin.Vaccin_ID =  AP_Baby_Vaccin.Vaccin_ID  " & _
            " and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) <=11 " & Sql & "  and AP_Baby_Vaccin.Place_id<'4'  " & Place & "   ) "
        MDConnection.Conn.Execute(Strsql)

        ' The _Vill columns count rows with Place_id above '3', while the plain columns count rows
        ' below '4', so the pair splits each age band by Place_id.
        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_11_Vill=    (SELECT COUNT(AP_Baby_Vaccin.book_id) " & _
            "from AP_Baby_Vaccin where 1=1 and  RPT_Baby_vaccin.Vaccin_ID =  AP_Baby_Vaccin.Vaccin_ID  " & _
            " and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) <=11 " & Sql & " and AP_Baby_Vaccin.Place_id>'3'  " & Place & "  )  "
        MDConnection.Conn.Execute(Strsql)

        ' The older band takes DATEDIFF results from 12 to 23. For example, 12 months counts here,
        ' while 24 counts in none of the four columns.
        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_23=    (SELECT COUNT(AP_Baby_Vaccin.book_id) " & _
            "from AP_Baby_Vaccin where 1=1 and  RPT_Baby_vaccin.Vaccin_ID =  AP_Baby_Vaccin.Vaccin_ID " & _
            " and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) >11 and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) < 24 " & Sql & "  and AP_Baby_Vaccin.Place_id<'4'  " & Place & "    ) "
        MDConnection.Conn.Execute(Strsql)

        Strsql = "update RPT_Baby_vaccin set  RPT_Baby_vaccin.to_23_Vill=    (SELECT COUNT(AP_Baby_Vaccin.book_id) " & _
            "from AP_Baby_Vaccin where 1=1 and  RPT_Baby_vaccin.Vaccin_ID =  AP_Baby_Vaccin.Vaccin_ID " & _
            " and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) >11 and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) < 24 " & Sql & " and AP_Baby_Vaccin.Place_id>'3'  " & Place & "   ) "
        MDConnection.Conn.Execute(Strsql)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 resets to the office filter and disables every level control. Index 1 filters
    ''' Place_id above 3 and locks RadioButton3 and RadioButton4. Any other index re-enables the
    ''' level controls and checks RadioButton3.
    ''' </summary>
    Private Sub txt_Place_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Place.SelectedIndexChanged
        If txt_Place.SelectedIndex = 0 Then
            AllUser.Office_NM = " AND dbo.AP_Brith_Data_List.office='" & SqlText(AllUser.MDST) & "'"
            Place = ""
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
            ' Unchecking the level boxes runs their handlers after Place was cleared above. If
            ' Chk_HDist or Chk_Health_Service was checked, their unchecked branches write an id
            ' filter into Place again.
            chk_Center.Checked = False
            chk_Center.Enabled = False
            cmb_Hcenter.Enabled = False
            Chk_HPro.Checked = False
            Chk_HPro.Enabled = False
            Chk_Health_Service.Enabled = False
            Chk_HDist.Enabled = False
            Chk_HDist.Checked = False
            Chk_Health_Service.Checked = False
        ElseIf txt_Place.SelectedIndex = 1 Then
            Place = " and AP_Brith_Data_List.Place_id>3"
            RadioButton3.Enabled = False
            RadioButton4.Enabled = False
        Else
            Place = ""
            RadioButton3.Enabled = True
            RadioButton4.Enabled = True
            ' Checking RadioButton3 runs its handler, which enables the three lower level boxes
            ' again.
            RadioButton3.Checked = True
            chk_Center.Enabled = True
            cmb_Hcenter.Enabled = True
            Chk_HPro.Enabled = True
            Chk_Health_Service.Enabled = True
            Chk_HDist.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Both pickers rebuild the whole range from both values, so changing either end gives a clause
    ''' with the current pair, formatted MM/dd/yyyy.
    ''' </summary>
    Private Sub txtFdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFdate.ValueChanged
        Sql = " AND AP_Baby_Vaccin.Vaccin_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub txtTdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTdate.ValueChanged
        Sql = " AND AP_Baby_Vaccin.Vaccin_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
    End Sub


    ''' <summary>
    ''' Both branches set the same Office_NM and clear Place. Checking also selects txt_Place index
    ''' 0 first, which runs its handler and disables the level controls before Place is emptied
    ''' here.
    ''' </summary>
    Private Sub Chk_Place_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Place.CheckedChanged
        If Chk_Place.Checked = True Then
            txt_Place.SelectedIndex = 0
            txt_Place.Enabled = True
            AllUser.Office_NM = " AND dbo.AP_Baby_Vaccin.office='" & SqlText(AllUser.MDST) & "'"
            Place = ""
        Else
            txt_Place.Enabled = False
            Place = ""
            AllUser.Office_NM = " AND dbo.AP_Baby_Vaccin.office='" & SqlText(AllUser.MDST) & "'"
            txt_Place.Text = ""
            RadioButton3.Checked = False
            RadioButton3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checking builds vacin_1 from whatever txt_Vaccin_id holds at that moment, which is the last
    ''' id the Cmb_Vaccin lookup found.
    ''' </summary>
    Private Sub Chk_Vaccin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Vaccin.CheckedChanged
        If Chk_Vaccin.Checked = True Then
            vacin_1 = " and AP_Baby_Vaccin.Vaccin_ID=N'" & SqlText(txt_Vaccin_id.Text) & "'"
            Cmb_Vaccin.Enabled = True
        Else
            Cmb_Vaccin.Text = ""
            Cmb_Vaccin.Enabled = False
            vacin_1 = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolves the vaccine id from the English name shown in the combo. When no row matches,
    ''' txt_Vaccin_id keeps its previous value and vacin_1 is rebuilt from that value. The "all"
    ''' entry at index 0 sets no vaccine filter.
    ''' </summary>
    Private Sub txtMother_Powdered_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Vaccin.SelectedIndexChanged
        Dim Rscc As New ADODB.RecordsetClass
        LoadRs("Select *  From AP_Vaccin_Category Where   Name_Eng =N'" & SqlText((Cmb_Vaccin.Text).Trim) & "'", Rscc)
        If Rscc.RecordCount > 0 Then
            txt_Vaccin_id.Text = Trim(CStr(Rscc.Fields("Vaccin_ID").Value))
        End If
        If Cmb_Vaccin.SelectedIndex = 0 Then
            vacin_1 = ""
        Else
            vacin_1 = " and AP_Baby_Vaccin.Vaccin_ID=N'" & SqlText(txt_Vaccin_id.Text) & "'"
        End If
    End Sub

    ''' <summary>
    ''' The date is formatted MM/dd/yyyy and compared as an N'' literal with Next_Day, so only
    ''' vaccinations whose next date is exactly that day match.
    ''' </summary>
    Private Sub chk_next_day_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_next_day.CheckedChanged
        If chk_next_day.Checked = True Then
            txt_Next_Day.Enabled = True
            Next_Day = " and AP_Baby_Vaccin.Next_Day=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
        Else
            txt_Next_Day.Enabled = False
            Next_Day = ""
        End If
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub txt_Next_Day_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Next_Day.ValueChanged
        Next_Day = " and AP_Baby_Vaccin.Next_Day=N'" & Format(txt_Next_Day.Value, "MM/dd/yyyy") & "'"
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Index 0 means no age band, 1 keeps DATEDIFF up to 11 months, and any higher index keeps 12
    ''' to 23 months. These are the same bands count_vacin uses for its columns.
    ''' </summary>
    Private Sub Cmb_Time_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Time.SelectedIndexChanged
        If Cmb_Time.SelectedIndex = 0 Then
            Vaccin_Time = ""
        ElseIf Cmb_Time.SelectedIndex = 1 Then
            Vaccin_Time = "and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) <=11 "
        Else
            Vaccin_Time = "and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) >11 and DATEDIFF(month,AP_Baby_Vaccin.Birth_Date,AP_Baby_Vaccin.Vaccin_Date) < 24 "
        End If
    End Sub

    ''' <summary>
    ''' Setting index 0 fires the combo handler only when the index actually changes, so the
    ''' unchecked branch also blanks Vaccin_Time directly.
    ''' </summary>
    Private Sub Chk_Time_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Time.CheckedChanged
        If Chk_Time.Checked = True Then
            Cmb_Time.Enabled = True
            Cmb_Time.SelectedIndex = 0
        Else
            Cmb_Time.SelectedIndex = 0
            Cmb_Time.Enabled = False
            Vaccin_Time = ""
        End If
    End Sub

    ''' <summary>
    ''' Sql is shared by the three period modes, so whichever of these handlers runs last decides
    ''' the period clause.
    ''' </summary>
    Private Sub Chk_Dt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Dt.CheckedChanged
        If Chk_Dt.Checked = True Then
            Sql = " AND   AP_Baby_Vaccin.Vaccin_Date between '" & Format(txtFdate.Value, "MM/dd/yyyy") & "'AND '" & Format(txtTdate.Value, "MM/dd/yyyy") & "'"
            txtFdate.Enabled = True
            txtTdate.Enabled = True
        Else
            txtFdate.Enabled = False
            txtTdate.Enabled = False
            Sql = ""
        End If
    End Sub

    ''' <summary>
    ''' For example, DT_Month in month 3 gives month(...) ='3' plus year(...) equal to its year,
    ''' both written as quoted strings.
    ''' </summary>
    Private Sub Chk_Month_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Month.CheckedChanged
        If Chk_Month.Checked = True Then
            Sql = " and  month( AP_Baby_Vaccin.Vaccin_Date) ='" & Month(DT_Month.Value) & "' and year(AP_Baby_Vaccin.Vaccin_Date) ='" & Year(DT_Month.Value) & "' "
            DT_Month.Enabled = True
        Else
            DT_Month.Enabled = False
            Sql = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps only vaccinations whose Vaccin_Date falls in the picked year.
    ''' </summary>
    Private Sub Chk_year_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_year.CheckedChanged
        If Chk_year.Checked = True Then
            Sql = " and    year(AP_Baby_Vaccin.Vaccin_Date) ='" & Year(DT_year.Value) & "' "
            DT_year.Enabled = True
        Else
            DT_year.Enabled = False
            Sql = ""
        End If
    End Sub

    Private Sub DT_year_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DT_year.ValueChanged
        Sql = " and    year(AP_Baby_Vaccin.Vaccin_Date) ='" & Year(DT_year.Value) & "' "
    End Sub

    Private Sub DT_Month_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DT_Month.ValueChanged
        Sql = " and  month( AP_Baby_Vaccin.Vaccin_Date) ='" & Month(DT_Month.Value) & "' and year(AP_Baby_Vaccin.Vaccin_Date) ='" & Year(DT_Month.Value) & "' "
    End Sub

    ''' <summary>
    ''' Only enables the boxes. Disabling them is done by RadioButton4's handler when that button
    ''' becomes checked.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            Chk_HPro.Enabled = True
            Chk_HDist.Enabled = True
            Chk_Health_Service.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Limits the filter to Place_id below 4 and locks the three lower level boxes. The boxes keep
    ''' their checked state, and Button3 rebuilds Place from any box still checked.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            Chk_HPro.Enabled = False
            Chk_HDist.Enabled = False
            Chk_Health_Service.Enabled = False
            Place = " and AP_Baby_Vaccin.Place_id<4"
        End If
    End Sub


    ''' <summary>
    ''' Refills the centre list each time the box is checked. Setting index 0 fires
    ''' cmb_Hcenter_SelectedIndexChanged, which also writes the Place_id=1 filter.
    ''' </summary>
    Private Sub chk_Center_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Center.CheckedChanged
        If chk_Center.Checked = True Then
            cmb_Hcenter.Enabled = True
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT * FROM AP_Location_Hos_Center   ", "Bk_nm", cmb_Hcenter)
            If cmb_Hcenter.Items.Count > 0 Then
                cmb_Hcenter.SelectedIndex = 0
            End If
            If cmb_Hcenter.SelectedIndex = 0 Then
                Place = " and AP_Baby_Vaccin.Place_id=1"
            Else
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txtHcenter_id.Text) & "'"


            End If
        Else
            ' Unchecking leaves Place as it was; Button3 rebuilds it from the boxes when the
            ' report runs.
            cmb_Hcenter.Items.Clear()
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Text = ""
            cmb_Hcenter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When a centre name has no match in AP_Location_Hos_Center, txtHcenter_id and txtHcenter_Sym
    ''' keep the values of the previous lookup, and Place is built from those.
    ''' </summary>
    Private Sub cmb_Hcenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Hcenter.SelectedIndexChanged
        Dim Rscc As New ADODB.RecordsetClass
        If cmb_Hcenter.SelectedIndex = 0 Then
            Place = " and AP_Baby_Vaccin.Place_id=1"
        Else
            LoadRs("Select *  From AP_Location_Hos_Center Where   Bk_nm =N'" & SqlText((cmb_Hcenter.Text).Trim) & "'", Rscc)
            If Rscc.RecordCount > 0 Then
                txtHcenter_id.Text = Trim(CStr(Rscc.Fields("Hos_ID").Value))
                txtHcenter_Sym.Text = Trim(CStr(Rscc.Fields("Bk_id").Value))
            End If

            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txtHcenter_id.Text) & "' and AP_Baby_Vaccin.office='" & SqlText(txtHcenter_Sym.Text) & "'"
        End If
    End Sub

    ''' <summary>
    ''' Setting index 0 after the refill fires TxtPV_NM_SelectedIndexChanged, which sets Place_id=2.
    ''' Unchecking clears the list and empties Place.
    ''' </summary>
    Private Sub Chk_HPro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_HPro.CheckedChanged
        If Chk_HPro.Checked = True Then
            TxtPV_NM.Enabled = True
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT PV_nm FROM AP_Province ORDER BY PV_ID ", "PV_nm", TxtPV_NM)
            If TxtPV_NM.Items.Count > 0 Then
                TxtPV_NM.SelectedIndex = 0
            End If
            If TxtPV_NM.SelectedIndex = 0 Then
                Place = " and AP_Baby_Vaccin.Place_id=2"
            Else
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(TxtPV_ID.Text) & "'"
            End If
        Else
            TxtPV_NM.Items.Clear()
            TxtPV_NM.Text = ""
            Place = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes TxtPV_ID, which the district list and district lookups read. It also writes Prov_Sym
    ''' into txtHcenter_Sym, the same box the centre lookup writes.
    ''' </summary>
    Private Sub TxtPV_NM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPV_NM.SelectedIndexChanged
        Dim Rscc As New ADODB.RecordsetClass
        If TxtPV_NM.SelectedIndex = 0 Then

            Place = " and  AP_Baby_Vaccin.Place_id=2"
        Else
            LoadRs("Select *  From AP_Province Where   PV_nm =N'" & SqlText((TxtPV_NM.Text).Trim) & "'", Rscc)
            If Rscc.RecordCount > 0 Then
                TxtPV_ID.Text = Trim(CStr(Rscc.Fields("PV_ID").Value))
                txtHcenter_Sym.Text = Trim(CStr(Rscc.Fields("Prov_Sym").Value))
            End If
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(TxtPV_ID.Text) & "' and AP_Baby_Vaccin.office='" & SqlText(txtHcenter_Sym.Text) & "'"
        End If
        ' This check runs after the lookup, so for index 1 TxtPV_ID and txtHcenter_Sym are still
        ' updated, but Place is replaced.
        If TxtPV_NM.SelectedIndex = 1 Then

            Place = "  and substring(AP_Baby_Vaccin.Book_id,1,2)='01' "

        End If
    End Sub

    ''' <summary>
    ''' The district list is filtered by TxtPV_ID, so it follows the last specific province looked
    ''' up; with the province "all" entry chosen, TxtPV_ID keeps its earlier value.
    ''' </summary>
    Private Sub Chk_HDist_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_HDist.CheckedChanged
        If Chk_HDist.Checked = True Then
            Cmb_HDist.Enabled = True
            Cmb_HDist.Items.Clear()
            Cmb_HDist.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_District where   PV_id =N'" & SqlText((TxtPV_ID.Text).Trim) & "'   ORDER BY Dt_id ", "Dt_nm", Cmb_HDist)
            If Cmb_HDist.Items.Count > 0 Then
                Cmb_HDist.SelectedIndex = 0
            End If
            Place = " and AP_Baby_Vaccin.Place_id=3"
        Else
            ' Setting index 0 runs Cmb_HDist_SelectedIndexChanged when the index changes, which
            ' clears txt_Dist_id; Place is then overwritten with the province id filter.
            Cmb_HDist.Enabled = False
            Cmb_HDist.SelectedIndex = 0
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(TxtPV_ID.Text) & "'"
        End If
    End Sub

    ''' <summary>
    ''' A specific district writes txt_Dist_id, narrows Place to it, and refills the health-service
    ''' list. Setting that list to index 0 changes Place only if Chk_Health_Service is checked.
    ''' </summary>
    Private Sub Cmb_HDist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_HDist.SelectedIndexChanged
        If Cmb_HDist.SelectedIndex = 0 Then
            txt_Dist_id.Text = ""
            Place = " and AP_Baby_Vaccin.Place_id=3"
        Else
            Dim Rsc As New ADODB.RecordsetClass
            LoadRs("Select *  From AP_District Where   Dt_nm =N'" & SqlText((Cmb_HDist.Text).Trim) & "' and  PV_id =N'" & SqlText((TxtPV_ID.Text).Trim) & "' ", Rsc)
            If Rsc.RecordCount > 0 Then
                txt_Dist_id.Text = Trim(CStr(Rsc.Fields("Dt_id").Value))
            End If
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txt_Dist_id.Text) & "'"

            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText((txt_Dist_id.Text).Trim) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the services for the current txt_Dist_id and sets Place_id=4. Unchecking falls back to
    ''' the district id filter.
    ''' </summary>
    Private Sub Chk_Health_Service_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_Health_Service.CheckedChanged
        If Chk_Health_Service.Checked = True Then
            Cmb_Health_Service.Enabled = True
            Cmb_Health_Service.SelectedIndex = 0
            Cmb_Health_Service.Items.Clear()
            Cmb_Health_Service.Items.Add("ທັງໝົດ")
            load_Cmb(" SELECT *  FROM AP_Health_Service  where   Dist_ID =N'" & SqlText((txt_Dist_id.Text).Trim) & "'   ORDER BY Heal_ID ", "Health_Name", Cmb_Health_Service)
            If Cmb_Health_Service.Items.Count > 0 Then
                Cmb_Health_Service.SelectedIndex = 0
            End If
            Place = " and AP_Baby_Vaccin.Place_id=4"

        Else
            Cmb_Health_Service.Enabled = False
            Cmb_Health_Service.SelectedIndex = 0
            Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txt_Dist_id.Text) & "'"
        End If
    End Sub

    ''' <summary>
    ''' The checkbox guard stops the list refills done by the district handler from changing Place
    ''' while the service level is off.
    ''' </summary>
    Private Sub Cmb_Health_Service_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Health_Service.SelectedIndexChanged
        If Chk_Health_Service.Checked = True Then
            If Cmb_Health_Service.SelectedIndex = 0 Then
                txt_Health_Service_id.Text = ""
                Place = " and AP_Baby_Vaccin.Place_id=4"
            Else
                Dim Rsc As New ADODB.RecordsetClass
                ' The lookup matches the service name and Dist_ID together, and a miss leaves
                ' txt_Health_Service_id from the previous lookup.
                LoadRs("Select *  From AP_Health_Service Where   Health_Name =N'" & SqlText((Cmb_Health_Service.Text).Trim) & "' and  Dist_ID =N'" & SqlText((txt_Dist_id.Text).Trim) & "' ", Rsc)
                If Rsc.RecordCount > 0 Then
                    txt_Health_Service_id.Text = Trim(CStr(Rsc.Fields("Heal_ID").Value))
                End If
                Place = " and AP_Baby_Vaccin.Health_Service_id='" & SqlText(txt_Health_Service_id.Text) & "'"
            End If
        End If
    End Sub


    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
End Class
