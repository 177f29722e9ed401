Imports CrystalDecisions.CrystalReports.Engine
Imports WelleDor

''' <summary>The antenatal visit report (Frm_Report_MomCheck) and the tetanus report (Frm_Report_Mom_Vaccin).</summary>
Public Class ReportMomTests
    Implements IDisposable

    ''' <summary>
    ''' The constructor clears first, so rows left by an earlier run that stopped before Dispose
    ''' cannot add to this test's counts or lists.
    ''' </summary>
    Public Sub New()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Clears the rows again and closes the screens the test opened, leaving the login and main
    ''' window open for the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
        CloseScreens()
    End Sub

    ''' <summary>
    ''' Deletes what these tests write: visits, last visits, dose items and books all carry "RM-"
    ''' numbers. The report tables that a preview fills are cleared too, with RPT_Momcheck matched
    ''' by the three place ids these tests use.
    ''' </summary>
    Private Shared Sub Cleanup()
        Db.Exec("DELETE FROM AP_Check_list WHERE Bill_no LIKE 'RM-%'")
        Db.Exec("DELETE FROM AP_Check WHERE Bill_no LIKE 'RM-%'")
        Db.Exec("DELETE FROM AP_Books_Item WHERE Bill_no LIKE 'RM-%'")
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no LIKE 'RM-%'")
        Db.Exec("DELETE FROM RPT_MomVacin_List WHERE Book_id LIKE 'RM-%'")
        Db.Exec("DELETE FROM RPT_Momcheck WHERE Health_Service_id IN ('0101', 'H01', 'H02')")
    End Sub

    ''' <summary>A mother's book in the login's village, district and province.</summary>
    Private Shared Sub Book(ByVal no As String, Optional ByVal place As String = "0101", Optional ByVal doses As Integer = 0, Optional ByVal tt2 As Integer = 0)
        ' Each book gets the fixed book id and office 'WD01' and the login's village, district and
        ' province ids. doses goes to Vaccin_No and tt2 to Vaccin_Check; a book made with tt2:=1
        ' shows up as 1 in the summary's tt2 column.
        Db.Exec("INSERT INTO AP_Books (Bill_no, Book_id, office, Cust_nm, Vl_Id, Dt_ID, PV_id, Place_id, Vaccin_No, Vaccin_Check) VALUES (@p1, 'WD01', 'WD01', @p2, '010101', '0101', '01', @p3, @p4, @p5)",
                no, "Mother " & no, place, doses, tt2)
    End Sub

    ''' <summary>A visit (AP_Check_list) at a place: its level (Doctor_Place_id) and id.</summary>
    Private Shared Sub Visit(ByVal no As String, ByVal book As String, ByVal day As Date, ByVal count As Integer, Optional ByVal level As Integer = 1, Optional ByVal place As String = "0101", Optional ByVal moving As Integer = 0)
        ' A visit with moving = 1 is a mobile-service visit and also gets a place name in
        ' Moving_Service; any other value leaves that column NULL. CObj makes both If branches
        ' Object, so DBNull can be passed. Have_90_Unit is always 1.
        Db.Exec("INSERT INTO AP_Check_list (Bill_no, Bill_Dt, Book_id, Count_Check, Doctor_Place_id, Health_Service_id, Office, Moving_Service_id, Moving_Service, Have_90_Unit) VALUES (@p1, @p2, @p3, @p4, @p5, @p6, 'WD01', @p7, @p8, 1)",
                no, day, book, count, level, place, moving, If(moving = 1, "ບ້ານ", CObj(DBNull.Value)))
    End Sub

    ''' <summary>A pregnancy's last visit (AP_Check).</summary>
    Private Shared Sub LastVisit(ByVal book As String, ByVal day As Date, ByVal count As Integer, Optional ByVal level As Integer = 1, Optional ByVal place As String = "0101")
        ' @p1 fills both Bill_no and Book_id, so a last-visit row is keyed by the book's own
        ' number.
        Db.Exec("INSERT INTO AP_Check (Bill_no, Bill_Dt, Book_id, Count_Check, Doctor_Place_id, Health_Service_id, Office, Have_90_Unit) VALUES (@p1, @p2, @p1, @p3, @p4, @p5, 'WD01', 1)",
                book, day, count, level, place)
    End Sub

    ''' <summary>Clicks Preview; hands back the report the preview shows, or Nothing and the messages.</summary>
    Private Shared Function Preview(ByVal button As Button, Optional ByVal shown As List(Of String) = Nothing) As ReportDocument
        ' Counts the preview windows before the click. If there is one more afterwards, the report
        ' was shown; the same count means the form refused, for example with "Data empty", and
        ' Nothing is returned.
        Dim before = Run(Function() Application.OpenForms.OfType(Of FrmPreview)().Count())
        ' Messages closes any message box the click raises and collects its text, so a refusal
        ' does not block this thread.
        Dim texts = Messages(Sub() button.PerformClick())
        If shown IsNot Nothing Then shown.AddRange(texts)
        Return Run(Function()
                       Dim previews = Application.OpenForms.OfType(Of FrmPreview)().ToList()
                       If previews.Count = before Then Return Nothing
                       ' The newest preview is last in OpenForms, and its viewer's ReportSource is
                       ' the document whose data and text objects the tests read.
                       Return CType(previews.Last().ReportViewer.ReportSource, ReportDocument)
                   End Function)
    End Function

    Private Shared Function Column(ByVal rpt As ReportDocument, ByVal name As String) As List(Of String)
        ' Keeps only the values starting with "RM-", so rows that already exist in the database do
        ' not disturb the comparison. Sorting makes the result independent of the report's row
        ' order.
        Return rpt.DataSource.Rows.Cast(Of DataRow)().Select(Function(r) r(name).ToString()).Where(Function(v) v.StartsWith("RM-")).OrderBy(Function(v) v).ToList()
    End Function

    Private Shared Function Text(ByVal rpt As ReportDocument, ByVal name As String) As String
        ' Looks up a text object by its name in the report definition. The tests read Text13 for
        ' the facility heading and T1 for the period caption.
        Return CType(rpt.ReportDefinition.ReportObjects(name), TextObject).Text
    End Function

    <Fact>
    Public Sub DetailedVisitsByDateAndByBookListThePeriodsVisitsOfTheLoginPlace()
        Book("RM-B1")
        Visit("RM-V1", "RM-B1", #10/5/2013#, 1)
        Visit("RM-V2", "RM-B1", #10/20/2013#, 2)
        Visit("RM-V3", "RM-B1", #11/2/2013#, 3)
        ' RM-V4 falls in October but at place 0102, not the login's place, and RM-V3 falls in
        ' November; neither may appear for 1–31 October.
        Visit("RM-V4", "RM-B1", #10/6/2013#, 1, place:="0102")
        Dim f = Open(Of Frm_Report_MomCheck)("Reports", "Antenatal")
        Run(Sub()
                f.txtFdate.Value = #10/1/2013#
                f.txtTdate.Value = #10/31/2013#
            End Sub)
        Dim byDate = Preview(f.Button3)
        Assert.IsType(Of Report_MomCheck_by_date)(byDate)
        Assert.Equal({"RM-V1", "RM-V2"}, Column(byDate, "bill_no"))
        Assert.Equal("ໂຮງໝໍເມືອງຈັນທະບູລີ", Text(byDate, "Text13"))
        Assert.Contains(" ຫາ ", Text(byDate, "T1"))
        ' Group index 1 switches to the per-book layout, which must list the same two visits.
        Run(Sub() f.Cmb_group.SelectedIndex = 1)
        Dim byBook = Preview(f.Button3)
        Assert.IsType(Of Report_MomCheck)(byBook)
        Assert.Equal({"RM-V1", "RM-V2"}, Column(byBook, "bill_no"))
        ' Only RM-V2 gets a next appointment date, so the next-day filter set to that date must
        ' leave it alone.
        Db.Exec("UPDATE AP_Check_list SET Next_Day = '2013-11-20' WHERE Bill_no = 'RM-V2'")
        Run(Sub()
                f.chk_next_day.Checked = True
                f.txt_Next_Day.Value = #11/20/2013#
            End Sub)
        Assert.Equal({"RM-V2"}, Column(Preview(f.Button3), "bill_no"))
    End Sub

    <Fact>
    Public Sub SummaryCountsTheVisitsByNumberAndTheWomenAtFacilitiesAndInVillages()
        Book("RM-B1", tt2:=1)
        Book("RM-B2")
        ' For October 2013, RM-V1 is check 4 and RM-V2 is check 2, and RM-V3 falls in November.
        ' That gives chk2..chk5 = 1, 0, 1, 0.
        Visit("RM-V1", "RM-B1", #10/5/2013#, 4)
        Visit("RM-V2", "RM-B2", #10/6/2013#, 2)
        Visit("RM-V3", "RM-B2", #11/6/2013#, 3)
        ' RM-B3's last visit is check 2 at level 5 in the login place and makes chk2_vill 1. RM-B4
        ' is the same but at 0102, so it is left out. RM-B1's check 4 is at level 1, so chk4_vill
        ' stays 0.
        LastVisit("RM-B1", #10/5/2013#, 4)
        LastVisit("RM-B3", #10/7/2013#, 2, level:=5)
        LastVisit("RM-B4", #10/7/2013#, 2, level:=5, place:="0102")      ' not the login's place
        Dim f = Open(Of Frm_Report_MomCheck)("Reports", "Antenatal")
        Run(Sub()
                ' RadioButton2 selects the summary report, restricted here to the month of October
                ' 2013.
                f.RadioButton2.Checked = True
                f.Chk_Month.Checked = True
                f.DT_Month.Value = #10/1/2013#
            End Sub)
        Dim rpt = Preview(f.Button3)
        Assert.IsType(Of Report_MomCheck_sum)(rpt)
        Dim row = rpt.DataSource.Rows(0)
        Assert.Equal({1, 0, 1, 0}, {"chk2", "chk3", "chk4", "chk5"}.Select(Function(c) CInt(row(c))))
        ' Only RM-B1 was booked with tt2:=1, hence one.
        Assert.Equal(1, CInt(row("tt2")))
        Assert.Equal(1, CInt(row("have90unit")))
        Assert.Equal(1, CInt(row("chk2_vill")))
        Assert.Equal(0, CInt(row("chk4_vill")))
        ' The month caption shows the chosen month as MM/yyyy.
        Assert.Equal("ປະຈຳເດືອນ 10/2013", Text(rpt, "T1"))
    End Sub

    ''' <summary>Visits of 2013 at the central hospitals H01 (three, one by the mobile service) and H02 (one).</summary>
    Private Shared Function CentralVisits() As Frm_Report_MomCheck
        Book("RM-B1")
        Book("RM-B2")
        Visit("RM-V1", "RM-B1", #10/5/2013#, 4, place:="H01")
        Visit("RM-V2", "RM-B2", #10/6/2013#, 1, place:="H01")
        ' RM-V3 is H01's only mobile-service visit, so H01 has both kinds of service. RM-V4 is
        ' H02's only visit.
        Visit("RM-V3", "RM-B2", #10/7/2013#, 2, place:="H01", moving:=1)
        Visit("RM-V4", "RM-B2", #10/8/2013#, 3, place:="H02")
        LastVisit("RM-B1", #10/5/2013#, 4, place:="H01")
        LastVisit("RM-B2", #10/8/2013#, 3, place:="H02")
        Dim f = Open(Of Frm_Report_MomCheck)("Reports", "Antenatal")
        Run(Sub()
                ' Sets the year 2013, place choice 2 and the central tick; the tests that use this
                ' then pick a hospital or a report kind on top.
                f.Chk_year.Checked = True
                f.DT_year.Value = #1/1/2013#
                f.Chk_Place.Checked = True
                f.txt_Place.SelectedIndex = 2
                f.chk_Center.Checked = True
            End Sub)
        Return f
    End Function

    <Fact>
    Public Sub MoneyReportCountsTheChecksAndFeesOfTheChosenHospitalByServiceKind()
        Dim f = CentralVisits()
        Run(Sub()
                ' Index 1 of the hospital list is H01, as the health_service_id assertions show;
                ' RadioButton5 picks the money report.
                f.cmb_Hcenter.SelectedIndex = 1
                f.RadioButton5.Checked = True
            End Sub)
        Dim rpt = Preview(f.Button3)
        Assert.IsType(Of Report_MomCheck_Money)(rpt)
        Assert.Equal(2, rpt.DataSource.Rows.Count)
        ' The preview also writes its rows into RPT_Momcheck, so the test reads the table
        ' directly, including lst_usr, which is the logged-in user.
        Dim rows = Db.Rows("SELECT * FROM RPT_Momcheck ORDER BY Moving_Service_id")
        Assert.All(rows, Sub(r)
                             Assert.Equal("H01", r("health_service_id"))
                             Assert.Equal("ໂຮງໝໍມະໂຫສົດ", r("health_service"))
                             Assert.Equal(3, r("qty_check"))
                             Assert.Equal(1, r("qty_mom"))
                             Assert.Equal(30000D, r("money_mom"))
                             Assert.Equal("admin", r("lst_usr"))
                         End Sub)
        ' Ordered by Moving_Service_id, both H01 rows carry the 3 checks and 1 mother and differ
        ' only in money_check: 10000 and then 5000.
        Assert.Equal({10000D, 5000D}, rows.Select(Function(r) CDec(r("money_check"))))
        ' A district chosen in the place panel counts its district hospital's checks.
        Visit("RM-V5", "RM-B1", #10/9/2013#, 1, level:=3)
        Run(Sub()
                f.chk_Center.Checked = False
                f.Chk_HPro.Checked = True
                f.TxtPV_NM.SelectedIndex = 1
                f.Chk_HDist.Checked = True
                f.Cmb_HDist.SelectedIndex = 1
            End Sub)
        Assert.NotNull(Preview(f.Button3))
        Assert.Equal({"0101|ຈັນທະບູລີ|1"}, Db.Rows("SELECT * FROM RPT_Momcheck").Select(Function(r) r("health_service_id") & "|" & r("health_service") & "|" & r("qty_check")))
    End Sub

    <Fact>
    Public Sub WomenWithFourOrMoreChecksShowOnlyThePlacesThatHaveThem()
        Dim f = CentralVisits()
        ' RadioButton6 selects the report of women with four or more checks.
        Run(Sub() f.RadioButton6.Checked = True)
        Dim rpt = Preview(f.Button3)
        Assert.IsType(Of Report_Mom_Money)(rpt)
        Dim shown = rpt.DataSource.Rows.Cast(Of DataRow)()
        Assert.Equal({"H01", "H01"}, shown.Select(Function(r) r("health_service_id").ToString()))
        Assert.Equal({1, 1}, shown.Select(Function(r) CInt(r("qty_mom"))))
        ' H02's one mother last reached check 3, so RPT_Momcheck holds an H02 row with QTY_Mom 0,
        ' but the shown report leaves it out.
        Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM RPT_Momcheck WHERE Health_Service_id = 'H02' AND QTY_Mom = 0"))
    End Sub

    ''' <summary>Books of the login place with no dose, with TT1 and TT2, and one of another place.</summary>
    Private Shared Function TetanusBooks() As Frm_Report_Mom_Vaccin
        ' RM-B1 has no dose and RM-B2 has two, both at the login place. RM-B3 has two at H01, so
        ' it appears only when that hospital is chosen.
        Book("RM-B1")
        Book("RM-B2", doses:=2)
        Book("RM-B3", place:="H01", doses:=2)
        ' Each value tuple is (book, dose number, date). Because the columns are unnamed, the
        ' insert depends on AP_Books_Item's column order.
        Db.Exec("INSERT INTO AP_Books_Item VALUES ('RM-B2', 1, '2013-01-10'), ('RM-B2', 2, '2013-02-10'), ('RM-B3', 1, '2013-03-10'), ('RM-B3', 2, '2013-04-10')")
        Return Open(Of Frm_Report_Mom_Vaccin)("Reports", "Tetanus")
    End Function

    <Fact>
    Public Sub TetanusReportListsTheBooksOfTheChosenDoseCountWithTheirDoseDates()
        Dim f = TetanusBooks()
        Dim all = Preview(f.Button3)
        Assert.IsType(Of Report_Mom_Vaccin)(all)
        ' With no dose filter, the login place's books are listed and RM-B3, at H01, is not.
        Assert.Equal({"RM-B1", "RM-B2"}, Column(all, "book_id"))
        Dim b2 = all.DataSource.Select("book_id = 'RM-B2'")(0)
        ' Dose 1's date fills tt1 and dose 2's fills tt2; tt3 stays NULL because there is no third
        ' dose.
        Assert.Equal({#1/10/2013#, #2/10/2013#}, {b2("tt1"), b2("tt2")})
        Assert.Equal(DBNull.Value, b2("tt3"))
        Run(Sub()
                f.Chk_vacin.Checked = True
                ' Dose index 2 keeps only books with two doses and shows only the TT2 date,
                ' leaving tt1 NULL.
                f.Cmb_Vaccin.SelectedIndex = 2
            End Sub)
        Dim second = Preview(f.Button3)
        Assert.Equal({"RM-B2"}, Column(second, "book_id"))
        Assert.Equal(#2/10/2013#, second.DataSource.Rows(0)("tt2"))
        Assert.Equal(DBNull.Value, second.DataSource.Rows(0)("tt1"))
        ' Index 0 keeps the books with no dose, which is only RM-B1.
        Run(Sub() f.Cmb_Vaccin.SelectedIndex = 0)
        Assert.Equal({"RM-B1"}, Column(Preview(f.Button3), "book_id"))
        ' No book here matches index 5, so the form refuses with "Data empty" and no preview
        ' opens.
        Run(Sub() f.Cmb_Vaccin.SelectedIndex = 5)
        Dim shown As New List(Of String)
        Assert.Null(Preview(f.Button3, shown))
        Assert.Equal({"Data empty"}, shown)
    End Sub

    <Fact>
    Public Sub TetanusReportOfAChosenHospitalListsItsBooks()
        Dim f = TetanusBooks()
        Run(Sub()
                f.chk_Center.Checked = True
                f.cmb_Hcenter.SelectedIndex = 1
            End Sub)
        Dim rpt = Preview(f.Button3)
        Assert.Equal({"RM-B3"}, Column(rpt, "book_id"))
        Assert.Equal("ໂຮງໝໍມະໂຫສົດ", Text(rpt, "Text13"))
        ' The preview writes the listed books into RPT_MomVacin_List as well.
        Assert.Equal({"RM-B3"}, Db.Rows("SELECT Book_id FROM RPT_MomVacin_List").Select(Function(r) r("book_id").ToString()))
    End Sub

    <Fact>
    Public Sub PeriodFiltersSelectTheVisitsOfTheDayRangeTheMonthOrTheYear()
        Book("RM-B1")
        Visit("RM-V0", "RM-B1", Today, 1)
        ' RM-V9 sits one day away from today but within today's year; on 1 January it goes a day
        ' later instead, so the year is never left. With no filter ticked, only today's visit
        ' RM-V0 is listed.
        Visit("RM-V9", "RM-B1", If(Today.DayOfYear = 1, Today.AddDays(1), Today.AddDays(-1)), 2)
        Visit("RM-V1", "RM-B1", #10/5/2013#, 1)
        Visit("RM-V2", "RM-B1", #10/20/2013#, 2)
        Visit("RM-V3", "RM-B1", #11/2/2013#, 3)
        Dim f = Open(Of Frm_Report_MomCheck)("Reports", "Antenatal")
        Assert.Equal({"RM-V0"}, Column(Preview(f.Button3), "bill_no"))
        Run(Sub()
                f.Chk_Month.Checked = True
                f.DT_Month.Value = #10/1/2013#
            End Sub)
        Assert.Equal({"RM-V1", "RM-V2"}, Column(Preview(f.Button3), "bill_no"))
        Run(Sub()
                ' The month tick stays on, yet the November visit RM-V3 appears, so with both
                ' ticks the year decides.
                f.Chk_year.Checked = True
                f.DT_year.Value = #1/1/2013#
            End Sub)
        Dim year = Preview(f.Button3)
        Assert.Equal({"RM-V1", "RM-V2", "RM-V3"}, Column(year, "bill_no"))
        Assert.Equal("ປະຈຳປີ 2013", Text(year, "T1"))
        ' No visit falls in 2012, so the preview is refused with "Data empty".
        Run(Sub() f.DT_year.Value = #1/1/2012#)
        Dim shown As New List(Of String)
        Assert.Null(Preview(f.Button3, shown))
        Assert.Equal({"Data empty"}, shown)
    End Sub

    <Fact>
    Public Sub PlaceFiltersNarrowTheVisitsToTheMobileServiceOrAChosenDistrict()
        Book("RM-B1")
        Visit("RM-V1", "RM-B1", #10/5/2013#, 1, level:=3, place:="0101")
        Visit("RM-V2", "RM-B1", #10/6/2013#, 2, level:=3, place:="0102")
        Visit("RM-V3", "RM-B1", #10/7/2013#, 3, level:=5, place:="0102")
        Dim f = Open(Of Frm_Report_MomCheck)("Reports", "Antenatal")
        Run(Sub()
                f.Chk_year.Checked = True
                f.DT_year.Value = #1/1/2013#
                f.Chk_Place.Checked = True
                ' Place choice 1 keeps only the level-5 visit RM-V3, even though it is at 0102, so
                ' this choice does not limit to the login place.
                f.txt_Place.SelectedIndex = 1
            End Sub)
        Assert.Equal({"RM-V3"}, Column(Preview(f.Button3), "bill_no"))
        Run(Sub()
                ' Choice 2 with province 1 and district 1 keeps the level-3 visit at 0101 and
                ' drops RM-V2 at 0102. Text13 then names the district and the province.
                f.txt_Place.SelectedIndex = 2
                f.Chk_HPro.Checked = True
                f.TxtPV_NM.SelectedIndex = 1
                f.Chk_HDist.Checked = True
                f.Cmb_HDist.SelectedIndex = 1
            End Sub)
        Dim rpt = Preview(f.Button3)
        Assert.Equal({"RM-V1"}, Column(rpt, "bill_no"))
        Assert.Equal("ໂຮງໝໍ ເມືອງຈັນທະບູລີ ນະຄອນຫຼວງວຽງຈັນ", Text(rpt, "Text13"))
        ' Ticking health service, with its "all", gives the health services' visits.
        Visit("RM-V4", "RM-B1", #10/8/2013#, 4, level:=4)
        Run(Sub() f.Chk_Health_Service.Checked = True)
        Assert.Equal({"RM-V4"}, Column(Preview(f.Button3), "bill_no"))
    End Sub

    <Fact>
    Public Sub ConditionFiltersKeepTheVisitsOfTheChosenNumberAndExpectedBirth()
        Book("RM-B1")
        Book("RM-B2")
        ' Only RM-B2 gets an expected birth date.
        Db.Exec("UPDATE AP_Books SET Expect_Date = '2014-03-01' WHERE Bill_no = 'RM-B2'")
        Visit("RM-V1", "RM-B1", #10/5/2013#, 4)
        Visit("RM-V2", "RM-B2", #10/6/2013#, 4)
        Visit("RM-V3", "RM-B2", #10/7/2013#, 5)
        Dim f = Open(Of Frm_Report_MomCheck)("Reports", "Antenatal")
        Run(Sub()
                f.Chk_year.Checked = True
                f.DT_year.Value = #1/1/2013#
                f.Chk_Mom.Checked = True
                ' Index 4 keeps visits numbered 4, RM-V1 and RM-V2, and drops RM-V3, which is
                ' number 5.
                f.Cmb_Mom.SelectedIndex = 4
            End Sub)
        Assert.Equal({"RM-V1", "RM-V2"}, Column(Preview(f.Button3), "bill_no"))
        Run(Sub()
                f.chk_Birth_Date.Checked = True
                ' The expected-birth filter on 2014-03-01 keeps only the visit whose book, RM-B2,
                ' carries that date.
                f.txt_Birth_Date.Value = #3/1/2014#
            End Sub)
        Assert.Equal({"RM-V2"}, Column(Preview(f.Button3), "bill_no"))
    End Sub
End Class
