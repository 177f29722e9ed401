Imports CrystalDecisions.CrystalReports.Engine
Imports WelleDor

''' <summary>The baby reports: checks, vaccinations and births, each previewed on FrmPreview.</summary>
Public Class ReportBabyTests
    Implements IDisposable

    ''' <summary>
    ''' Bills and books created by these tests all start with "RB-T", so the LIKE 'RB-T%' deletes in
    ''' Dispose catch this book and its check bills such as "RB-T01-C1". Birth numbers such as
    ''' "RB-B1" don't match, so birth rows are removed through their Book_id instead.
    ''' </summary>
    Private Const Book = "RB-T01"

    ''' <summary>
    ''' xUnit builds a new instance for each Fact and disposes it afterwards, so every test starts
    ''' from the same single book.
    ''' </summary>
    Public Sub New()
        ' Dispose runs first to clear rows left behind by an earlier run that stopped before its
        ' own cleanup; without it the insert below could meet an existing "RB-T01" book.
        Dispose()
        ' The || concatenation makes the customer name "ແມ່ RB-T01", which the first check test
        ' reads back from the Cust_nm column.
        Db.Exec("INSERT INTO AP_Books (Bill_no, Book_id, office, Cust_nm, Vl_Id, Dt_ID, PV_id, Birth_Date) VALUES (@p1, 'WD01', 'WD01', 'ແມ່ ' || @p1, '010101', '0101', '01', '2013-10-01')", Book)
    End Sub

    ''' <summary>
    ''' Screens the test left open are closed before the data goes. Rows keyed by Book_id are
    ''' deleted before AP_Brith_Data and AP_Books, so the book itself goes last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        Db.Exec("DELETE FROM AP_Baby_Check_list WHERE Book_id LIKE 'RB-T%'")
        Db.Exec("DELETE FROM AP_Baby_Vaccin WHERE Book_id LIKE 'RB-T%'")
        Db.Exec("DELETE FROM AP_Brith_Data_list WHERE Book_id LIKE 'RB-T%'")
        Db.Exec("DELETE FROM AP_Brith_Data WHERE Book_id LIKE 'RB-T%'")
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no LIKE 'RB-T%'")
    End Sub

    ' Clicks Preview; gives the report the preview then shows (Nothing if none opened) and the messages.
    Private Function Preview(ByVal button As Button, Optional ByVal shown As List(Of String) = Nothing) As ReportDocument
        ' The click runs inside Messages, which returns the texts raised during it; a click that
        ' finds no data returns a message instead of opening a preview.
        Dim texts = Messages(Sub() button.PerformClick())
        ' Callers pass a list only when they need those texts alongside the report, as the
        ' December birth case does.
        If shown IsNot Nothing Then shown.AddRange(texts)
        Return Run(Function()
                       ' LastOrDefault takes the most recently opened preview. When the click only
                       ' produced a message there is none, and Nothing comes back.
                       Dim f = Application.OpenForms.OfType(Of FrmPreview)().LastOrDefault()
                       If f Is Nothing Then Return Nothing
                       Assert.True(f.Visible)
                       ' The report is read from the viewer before the form is closed; tests then
                       ' read its text objects and data after the close.
                       Dim r = CType(f.ReportViewer.ReportSource, ReportDocument)
                       ' Closing here keeps the next Preview call from finding this stale form.
                       f.Close()
                       Return r
                   End Function)
    End Function

    Private Shared Function Text(ByVal r As ReportDocument, ByVal name As String) As String
        ' The object is looked up by its name in the report definition; the cast fails for any
        ' object that isn't a text object.
        Return CType(r.ReportDefinition.ReportObjects(name), TextObject).Text
    End Function

    Private Shared Function Column(ByVal r As ReportDocument, ByVal name As String) As List(Of String)
        ' Each row's value is turned into a string, so DBNull gives "" and dates come back in the
        ' current culture's format.
        Return r.DataSource.Rows.Cast(Of DataRow)().Select(Function(x) x(name).ToString()).ToList()
    End Function

    ''' <summary>
    ''' The Date values go through VB's &amp; conversion, so the expected text follows the current
    ''' culture's date format.
    ''' </summary>
    Private Shared Function Period(ByVal from As Date, ByVal upTo As Date) As String
        Return from & " ຫາ " & upTo
    End Function

    <Fact>
    Public Sub BabyCheckPreviewsTheChecksOfThePeriodByDateAndByBook()
        ' Every check is placed at level 3 (Place_id); only the date, facility and Eyes_id vary
        ' between bills.
        Dim add = Sub(bill As String, day As String, health As String, eyes As String) Db.Exec(
            "INSERT INTO AP_Baby_Check_list (Bill_no, Book_id, Vaccin_Date, Place_id, Health_Service_id, office, Eyes_id) VALUES (@p1, @p2, CAST(@p3 AS date), 3, @p4, 'WD01', @p5)",
            bill, Book, day, health, eyes)
        ' C1 and C2 fall in October at facility 0101. C3 is in November, and C4 is in October but
        ' at facility 0102.
        add("RB-T01-C1", "2013-10-09", "0101", "b")
        add("RB-T01-C2", "2013-10-20", "0101", "a")
        add("RB-T01-C3", "2013-11-02", "0101", "b")
        add("RB-T01-C4", "2013-10-10", "0102", "b")
        Dim f = Open(Of Frm_Report_Baby_Check)("Reports", "Baby checks")
        ' Opened on today's date: no checks today.
        Assert.Equal({"Data empty"}, Messages(Sub() f.Button3.PerformClick()))
        Run(Sub()
                f.txtFdate.Value = #10/1/2013#
                f.txtTdate.Value = #10/31/2013#
            End Sub)
        Dim r = Preview(f.Button3)
        Assert.IsType(Of Report_Baby_Check_by_date)(r)
        ' The report header copies the main form's Label1.
        Assert.Equal(Run(Function() Forms.FrmWelleDor.Label1.Text), Text(r, "Text13"))
        Assert.Equal(Period(#10/1/2013#, #10/31/2013#), Text(r, "T1"))
        ' October by date gives C1 and C2: C3 is outside the range and C4 belongs to another
        ' facility.
        Assert.Equal({"RB-T01-C1", "RB-T01-C2"}, Column(r, "Bill_no"))
        Assert.Equal("ແມ່ RB-T01", Column(r, "Cust_nm")(0))
        ' Group index 1 switches to the by-book report. Of C1 and C2, only C1 has Eyes_id "b", so
        ' the checkbox narrows on that value.
        Run(Sub()
                f.Cmb_group.SelectedIndex = 1
                f.chk_Vaccin1.Checked = True
            End Sub)
        r = Preview(f.Button3)
        Assert.IsType(Of Report_Baby_Check)(r)
        Assert.Equal({"RB-T01-C1"}, Column(r, "Bill_no"))
        ' The month choice replaces the date range: November holds only C3, and the heading
        ' becomes the month text.
        Run(Sub()
                f.Chk_Month.Checked = True
                f.DT_Month.Value = #11/15/2013#
            End Sub)
        r = Preview(f.Button3)
        Assert.Equal("ປະຈຳເດືອນ 11/2013", Text(r, "T1"))
        Assert.Equal({"RB-T01-C3"}, Column(r, "Bill_no"))
        ' The year choice replaces the month. In 2013 with the Eyes filter still on, this gives C1
        ' and C3: C2 has "a", and C4 is at another facility.
        Run(Sub()
                f.Chk_year.Checked = True
                f.DT_year.Value = #1/1/2013#
            End Sub)
        r = Preview(f.Button3)
        Assert.Equal("ປະຈຳປີ 2013", Text(r, "T1"))
        Assert.Equal({"RB-T01-C1", "RB-T01-C3"}, Column(r, "Bill_no"))
    End Sub

    <Fact>
    Public Sub BabyCheckLevelAndPlaceChoicesNarrowTheChecks()
        ' Three checks on the same day at levels 3, 4 and 1. The level goes in as a string, hence
        ' the CAST to integer; C6 belongs to another facility (H01).
        For Each c In {({"RB-T01-C1", "3", "0101"}), ({"RB-T01-C5", "4", "0102"}), ({"RB-T01-C6", "1", "H01"})}
            Db.Exec("INSERT INTO AP_Baby_Check_list (Bill_no, Book_id, Vaccin_Date, Place_id, Health_Service_id, office) VALUES (@p1, @p2, '2013-10-09', CAST(@p3 AS integer), @p4, 'WD01')", c(0), Book, c(1), c(2))
        Next
        Dim f = Open(Of Frm_Report_Baby_Check)("Reports", "Baby checks")
        ' An empty array stands for "no preview opened", so an empty result can be compared like
        ' any other.
        Dim rows = Function() As String()
                       Dim r = Preview(f.Button3)
                       Return If(r Is Nothing, {}, Column(r, "Bill_no").ToArray())
                   End Function
        Run(Sub()
                f.txtFdate.Value = #10/1/2013#
                f.txtTdate.Value = #10/31/2013#
                f.Chk_Place.Checked = True
                f.txt_Place.SelectedIndex = 1
            End Sub)
        ' Place index 1 keeps only the level 4 check.
        Assert.Equal({"RB-T01-C5"}, rows())                ' mobile service: levels above 3
        ' Place index 2 with RadioButton4 keeps levels 3 and 1, and the level 1 check from H01
        ' shows even though it is not the login's facility.
        Run(Sub()
                f.txt_Place.SelectedIndex = 2
                f.RadioButton4.Checked = True
            End Sub)
        Assert.Equal({"RB-T01-C1", "RB-T01-C6"}, rows())   ' all hospital levels
        ' The centre choice narrows the hospital levels to level 1 only.
        Run(Sub() f.chk_Center.Checked = True)
        Assert.Equal({"RB-T01-C6"}, rows())
        ' RadioButton3 with a province and a district chosen by their item text keeps only the
        ' check whose health id belongs to that district. Item 0 of the province list is the "all"
        ' entry.
        Run(Sub()
                f.RadioButton3.Checked = True
                f.Chk_HPro.Checked = True
                Assert.Equal("ທັງໝົດ", f.TxtPV_NM.Items(0))
                f.TxtPV_NM.SelectedItem = "ນະຄອນຫຼວງວຽງຈັນ"
                f.Chk_HDist.Checked = True
                f.Cmb_HDist.SelectedItem = "ສີໂຄດຕະບອງ"
            End Sub)
        Assert.Equal({"RB-T01-C5"}, rows())                ' health id of the district 0102
    End Sub

    ' Vaccinations of October 2013 at the login's facility (0101/WD01) unless told otherwise.
    Private Shared Sub AddVaccination(ByVal vaccine As String, ByVal born As String, ByVal given As String, ByVal level As Integer,
                                      Optional ByVal health As String = "0101", Optional ByVal moving As String = "0")
        ' The level goes into Place_id, and moving goes into Moving_Service_id, which only the
        ' money report test sets to "1".
        Db.Exec("INSERT INTO AP_Baby_Vaccin (Book_id, Vaccin_ID, Birth_Date, Vaccin_Date, Place_id, Health_Service_id, office, Moving_Service_id) " &
                "VALUES (@p1, @p2, CAST(@p3 AS date), CAST(@p4 AS date), @p5, @p6, 'WD01', @p7)", Book, vaccine, born, given, level, health, moving)
    End Sub

    ''' <summary>
    ''' Every vaccination test starts from the same October 2013 range.
    ''' </summary>
    Private Shared Function OpenVaccinReport() As Frm_Report_Baby_Vaccin
        Dim f = Open(Of Frm_Report_Baby_Vaccin)("Reports", "Baby vaccines")
        Run(Sub()
                f.txtFdate.Value = #10/1/2013#
                f.txtTdate.Value = #10/31/2013#
            End Sub)
        Return f
    End Function

    <Fact>
    Public Sub BabyVaccinDetailedReportFiltersByVaccineAndPlace()
        ' In October at 0101 there are two doses (Oct 9 and Oct 10). The Oct 11 dose is at H01,
        ' and the last one is in November.
        AddVaccination("01", "2013-01-15", "2013-10-09", 3)
        AddVaccination("03.01", "2013-01-15", "2013-10-10", 1)
        AddVaccination("01", "2013-01-15", "2013-10-11", 1, "H01")
        AddVaccination("01", "2013-01-15", "2013-11-11", 3)
        Dim f = OpenVaccinReport()
        Dim r = Preview(f.Button3)
        Assert.IsType(Of Report_Baby_Vaccin)(r)
        ' The header here joins the main form's Label1 and Label4 with a space.
        Assert.Equal(Run(Function() Forms.FrmWelleDor.Label1.Text & " " & Forms.FrmWelleDor.Label4.Text), Text(r, "Text13"))
        Assert.Equal(Period(#10/1/2013#, #10/31/2013#), Text(r, "T1"))
        ' Dates are normalised to yyyy-MM-dd and sorted, so neither culture nor row order affects
        ' the comparison.
        Assert.Equal({"2013-10-09", "2013-10-10"}, Column(r, "Vaccin_Date").Select(Function(d) CDate(d).ToString("yyyy-MM-dd")).OrderBy(Function(d) d))
        Run(Sub()
                f.Chk_Vaccin.Checked = True
                ' The vaccine is picked by its list text, and the report shows that vaccine's
                ' Name_Lao.
                f.Cmb_Vaccin.SelectedItem = "Vaccine 03.01"
            End Sub)
        r = Preview(f.Button3)
        Assert.Equal({"ວັກຊີນ 03.01"}, Column(r, "Name_Lao"))
        ' Back to "all": every vaccine again.
        Run(Sub() f.Cmb_Vaccin.SelectedIndex = 0)
        ' Chk_Vaccin is still ticked, yet both October doses come back, because index 0 is the
        ' "all" item.
        Assert.Equal(2, Preview(f.Button3).DataSource.Rows.Count)
        ' The next appointment day.
        Db.Exec("UPDATE AP_Baby_Vaccin SET Next_Day = '2013-11-09' WHERE Vaccin_Date = '2013-10-09'")
        Run(Sub()
                f.Chk_Vaccin.Checked = False
                f.chk_next_day.Checked = True
                f.txt_Next_Day.Value = #11/9/2013#
            End Sub)
        r = Preview(f.Button3)
        Assert.Equal({"ວັກຊີນ 01"}, Column(r, "Name_Lao"))
        Run(Sub()
                f.chk_next_day.Checked = False
                f.Chk_Time.Checked = True
                f.Cmb_Time.SelectedIndex = 2
            End Sub)
        ' Both October children were born in January 2013, about 9 months old, so the 12-23 band
        ' is empty and no preview opens.
        Assert.Null(Preview(f.Button3))                    ' no child of 12-23 months
        Run(Sub() f.Chk_Time.Checked = False)
        ' Central hospitals (level 1) of every office.
        Run(Sub()
                f.Chk_Place.Checked = True
                f.txt_Place.SelectedIndex = 2
                f.chk_Center.Checked = True
            End Sub)
        r = Preview(f.Button3)
        Assert.Equal({"0101", "H01"}, Column(r, "Health_Service_id").OrderBy(Function(x) x))
        Assert.Equal("ທັງໝົດ", Text(r, "Text13"))
    End Sub

    <Fact>
    Public Sub BabyVaccinSummaryCountsByAgeBandAndLevel()
        AddVaccination("01", "2013-01-15", "2013-10-09", 3)      ' 9 months, facility
        AddVaccination("01", "2013-01-15", "2013-10-09", 4)      ' 9 months, village
        AddVaccination("01", "2012-11-30", "2013-10-01", 2)      ' 11 months by month boundaries
        AddVaccination("03.01", "2012-05-01", "2013-10-10", 2)   ' 17 months, facility
        AddVaccination("03.01", "2012-05-01", "2013-10-10", 5)   ' 17 months, village
        AddVaccination("03.01", "2011-01-01", "2013-10-10", 2)   ' 33 months: not counted
        AddVaccination("01", "2013-01-15", "2013-11-09", 3)      ' other month
        AddVaccination("01", "2013-01-15", "2013-10-09", 3, "0102") ' other facility
        Dim f = OpenVaccinReport()
        ' RadioButton2 switches to the summary report, with one row per vaccine.
        Run(Sub() f.RadioButton2.Checked = True)
        Dim r = Preview(f.Button3)
        Assert.IsType(Of Report_BabyVaccin_sum)(r)
        Assert.Equal(Period(#10/1/2013#, #10/31/2013#), Text(r, "T1"))
        Dim counts = r.DataSource.Rows.Cast(Of DataRow)().ToDictionary(
            Function(x) x("Vaccin_ID").ToString(), Function(x) $"{x("to_11")} {x("to_11_Vill")} {x("to_23")} {x("to_23_Vill")}")
        ' For vaccine 01 the count is 2 1 0 0: levels 3 and 2 count as facility doses (to_11 = 2)
        ' and level 4 as village (to_11_Vill = 1). November and facility 0102 are left out.
        Assert.Equal("2 1 0 0", counts("01"))
        ' For vaccine 03.01 the 17-month doses give to_23 = 1 (level 2) and to_23_Vill = 1 (level
        ' 5), and the 33-month dose falls in no band.
        Assert.Equal("0 0 1 1", counts("03.01"))
        ' A row exists for 06.01 even though no dose was added, so summary rows are not limited to
        ' vaccines given.
        Assert.Equal("0 0 0 0", counts("06.01"))
    End Sub

    <Fact>
    Public Sub BabyVaccinMoneyCountsEachFeeLineOfThePriceList()
        ' The September 30 dose lies outside October, and one 02.01 dose is marked as outreach
        ' (moving "1").
        AddVaccination("01", "2013-01-15", "2013-10-09", 3)
        AddVaccination("01", "2013-01-15", "2013-10-09", 4)
        AddVaccination("03.03", "2013-01-15", "2013-10-12", 3)
        AddVaccination("02.01", "2013-01-15", "2013-10-12", 3, moving:="1")
        AddVaccination("02.01", "2013-01-15", "2013-10-12", 3)
        AddVaccination("01", "2013-01-15", "2013-09-30", 3)
        ' Offered to Mpermiss_ID 0 only.
        Run(Sub() AllUser.Mpermiss_ID = 2)
        Try
            Dim other = OpenVaccinReport()
            Assert.False(Run(Function() other.RadioButton5.Visible))
        Finally
            Run(Sub() AllUser.Mpermiss_ID = 0)
        End Try
        Dim f = OpenVaccinReport()
        Assert.True(Run(Function() f.RadioButton5.Visible))
        Run(Sub() f.RadioButton5.Checked = True)
        Dim r = Preview(f.Button3)
        Assert.IsType(Of Report_BabyVaccin_sum_Money)(r)
        ' Lines are ordered by numeric Pay_ID and written as "id:qty", so the whole price list
        ' compares as one string.
        Dim qty = Function(rep As ReportDocument) String.Join(" ", rep.DataSource.Rows.Cast(Of DataRow)().OrderBy(Function(x) CInt(x("Pay_ID"))).Select(Function(x) $"{x("Pay_ID")}:{x("QTY")}"))
        ' The provincial list (no district chosen): lines 1-5, for the login's facility.
        Assert.Equal("1:2 2:0 3:0 4:1 5:0", qty(r))
        ' Each money row carries lst_usr, here the logged-in "admin".
        Assert.Equal("admin", Column(r, "lst_usr")(0))
        ' The district list with every district (level 3): line 6 counts outreach 02.01.
        Run(Sub()
                f.Chk_Place.Checked = True
                f.txt_Place.SelectedIndex = 2
                f.Chk_HDist.Checked = True
            End Sub)
        r = Preview(f.Button3)
        Assert.Equal("1:1 2:0 3:0 4:1 5:0 6:1", qty(r))
        Assert.Equal(1, Db.Scalar("SELECT count(*) FROM RPT_Baby_Vacin_Money WHERE lst_usr = 'admin' AND Pay_ID = 6"))
    End Sub

    ' A birth (AP_Brith_Data) with its one baby (AP_Brith_Data_list) at the login's facility.
    Private Shared Sub AddBirth(ByVal no As String, ByVal day As String, ByVal type As Integer, ByVal level As Integer,
                                Optional ByVal health As String = "0101", Optional ByVal died As String = "")
        ' The facility text is built from its id ('ໂຮງໝໍ ' || @p6); level goes into Place_ID.
        Db.Exec("INSERT INTO AP_Brith_Data (Brith_no, Book_id, B_Date, Birth_Type_id, Place_ID, Place, Health_Service_id, Health_Service, office) " &
                "VALUES (@p1, @p2, CAST(@p3 AS date), @p4, @p5, 'ໂຮງໝໍ', @p6, 'ໂຮງໝໍ ' || @p6, 'WD01')", no, Book, day, type, level, health)
        ' @p1 is used twice, so the baby's Baby_ID equals the birth number. died fills
        ' Baby_death_id, and the tests mark dead babies with "a".
        Db.Exec("INSERT INTO AP_Brith_Data_list (Baby_ID, Brith_no, Book_id, B_Date, Birth_Type_id, Place_id, Health_Service_id, office, Baby_death_id) " &
                "VALUES (@p1, @p1, @p2, CAST(@p3 AS date), @p4, @p5, @p6, 'WD01', @p7)", no, Book, day, type, level, health, died)
    End Sub

    <Fact>
    Public Sub BirthDetailedReportByDateAndByBookReadsAsDeathReportForDeadBabies()
        AddBirth("RB-B1", "2013-10-03", 1, 3)
        AddBirth("RB-B2", "2013-10-05", 2, 3, died:="a")
        AddBirth("RB-B3", "2013-11-05", 1, 3, died:="a")
        Dim f = Open(Of Frm_Report_Brith)("Reports", "Births")
        Run(Sub()
                f.txtFdate.Value = #10/1/2013#
                f.txtTdate.Value = #10/31/2013#
            End Sub)
        Dim r = Preview(f.Button3)
        Assert.IsType(Of Report_Birth_Data_by_date)(r)
        Assert.Equal(" ລາຍການຂໍ້ມູນການເກີດ ", Text(r, "Text3"))
        Assert.Equal(Period(#10/1/2013#, #10/31/2013#), Text(r, "T1"))
        ' RB-B3 lies in November, so October holds B1 and B2.
        Assert.Equal({"RB-B1", "RB-B2"}, Column(r, "Brith_no"))
        ' Only B2 gets VitaminK, so ticking the filter leaves B2 alone.
        Db.Exec("UPDATE AP_Brith_Data_list SET VitaminK = 1 WHERE Brith_no = 'RB-B2'")
        Run(Sub() f.Chk_VitaminK.Checked = True)
        Assert.Equal({"RB-B2"}, Column(Preview(f.Button3), "Brith_no"))
        ' The by-book grouping with the death choice changes the title in Text3. B3 is dead too
        ' but falls in November, so B2 is the only row.
        Run(Sub()
                f.Chk_VitaminK.Checked = False
                f.Cmb_group.SelectedIndex = 1
                f.ChkBaby_Daerth.Checked = True
            End Sub)
        r = Preview(f.Button3)
        Assert.IsType(Of Report_Birth_Data)(r)
        Assert.Equal(" ລາຍງານການຕາຍ ", Text(r, "Text3"))
        Assert.Equal({"RB-B2"}, Column(r, "Brith_no"))
    End Sub

    <Fact>
    Public Sub BirthMoneySummariesCountBirthsAndSetTheFeesOfEachLevel()
        AddBirth("RB-B1", "2013-10-03", 1, 3)
        AddBirth("RB-B2", "2013-10-05", 1, 3)
        AddBirth("RB-B3", "2013-10-07", 2, 3)
        AddBirth("RB-B4", "2013-12-07", 1, 4)
        Dim f = Open(Of Frm_Report_Brith)("Reports", "Births")
        Run(Sub()
                f.Chk_Month.Checked = True
                f.DT_Month.Value = #10/1/2013#
                f.RadioButton2.Checked = True
            End Sub)
        ' Only the first row is read, and every column goes through CDec and "0" so counts and
        ' money compare as whole numbers.
        Dim row = Function(rep As ReportDocument) String.Join(" ", {"Place_id", "QTY_Brith_ALL", "QTY_Brith_Nallmor", "QTY_Brith_Tools", "Money_Brith_Nallmor", "Money_Brith_Tolls"}.Select(Function(c) CDec(rep.DataSource.Rows(0)(c)).ToString("0")))
        Dim r = Preview(f.Button3)
        Assert.IsType(Of Report_Brith_Money)(r)
        Assert.Equal("ປະຈຳເດືອນ 10/2013", Text(r, "T1"))
        Assert.Equal(1, r.DataSource.Rows.Count)
        ' October gives level 3 with 3 births in all: 2 of type 1 (Nallmor) and 1 of type 2
        ' (Tools). The money columns are asserted as the report sets them.
        Assert.Equal("3 3 2 1 155000 1500000", row(r))
        Run(Sub() f.RadioButton5.Checked = True)
        r = Preview(f.Button3)
        Assert.IsType(Of Report_Brith_Money_Nallmor)(r)
        ' The Nallmor report carries the same single row as the summary.
        Assert.Equal("3 3 2 1 155000 1500000", row(r))
        Run(Sub() f.RadioButton6.Checked = True)
        Assert.IsType(Of Report_Brith_Money_Tolls)(Preview(f.Button3))
        ' December: one normal birth at a health post, which has no caesarean fee.
        Run(Sub() f.DT_Month.Value = #12/1/2013#)
        Dim shown As New List(Of String)
        ' December has no type 2 birth, so the Tools report opens nothing and only "Data empty" is
        ' shown.
        Assert.Null(Preview(f.Button3, shown))
        Assert.Equal({"Data empty"}, shown)
        Run(Sub() f.RadioButton2.Checked = True)
        ' Back on the summary, December gives level 4 with one type 1 birth and no Tools count or
        ' money.
        Assert.Equal("4 1 1 0 125000 0", row(Preview(f.Button3)))
    End Sub

    <Fact>
    Public Sub BirthReportsOfAChosenCentralHospital()
        AddBirth("RB-B1", "2013-10-03", 1, 3)
        AddBirth("RB-B5", "2013-10-04", 1, 1, "H01")
        Dim f = Open(Of Frm_Report_Brith)("Reports", "Births")
        Run(Sub()
                f.txtFdate.Value = #10/1/2013#
                f.txtTdate.Value = #10/31/2013#
                f.chk_Center.Checked = True
                ' The central hospital is chosen by its list text, and the header takes that name.
                f.cmb_Hcenter.SelectedItem = "ໂຮງໝໍມະໂຫສົດ"
            End Sub)
        Dim r = Preview(f.Button3)
        Assert.Equal("ໂຮງໝໍມະໂຫສົດ", Text(r, "Text13"))
        ' Only the level 1 birth at H01 remains; RB-B1 at 0101 is dropped.
        Assert.Equal({"RB-B5"}, Column(r, "Brith_no"))
        Run(Sub() f.RadioButton2.Checked = True)
        r = Preview(f.Button3)
        Assert.Equal({"H01"}, Column(r, "Health_Service_id"))
        ' The summary for that hospital counts its single birth.
        Assert.Equal({"1"}, Column(r, "QTY_Brith_ALL"))
    End Sub

    <Fact>
    Public Sub CachedFactoriesCreateTheirReports()
        ' Each cached factory's CreateReport must return its own report class.
        Assert.IsType(Of Report_bacode)(New CachedReport_bacode().CreateReport())
        Assert.IsType(Of CrystalReport1)(New CachedCrystalReport1().CreateReport())
    End Sub
End Class
