''' <summary>
''' The vaccine catalogue: Frm_Vaccin enters and edits it, FrmVaccin_item lists, filters and picks
''' from it. Each test starts from an empty catalogue; the rows there before are put back after it.
''' </summary>
Public Class VaccinTests
    Implements IDisposable

    ''' <summary>
    ''' Copies the catalogue into vaccin_kept and empties it, so code numbering starts from nothing.
    ''' If an earlier run left vaccin_kept behind, it is dropped and the copy is taken afresh from
    ''' the current table.
    ''' </summary>
    Public Sub New()
        Db.Exec("DROP TABLE IF EXISTS vaccin_kept; CREATE TABLE vaccin_kept AS SELECT * FROM AP_Vaccin_Category; DELETE FROM AP_Vaccin_Category")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        ' Empties the catalogue before restoring, so rows the test added do not stay beside the
        ' restored ones. It also removes the customer VT01 that the hidden add-new test creates.
        Db.Exec("DELETE FROM AP_Vaccin_Category; INSERT INTO AP_Vaccin_Category SELECT * FROM vaccin_kept; DROP TABLE vaccin_kept; DELETE FROM AP_Customers WHERE Cust_id = 'VT01'")
    End Sub

    Private Sub Fill(ByVal f As WelleDor.Frm_Vaccin, ByVal lao As String, ByVal eng As String, ByVal age As String, ByVal qty As String, ByVal remark As String)
        ' Fills the boxes directly; txtrematk holds the remark.
        f.txtName_Lao.Text = lao : f.txtName_Eng.Text = eng : f.txtAge_Period.Text = age
        f.txtQuantity.Text = qty : f.txtrematk.Text = remark
    End Sub

    Private Sub Add(ByVal id As String, ByVal lao As String, ByVal eng As String)
        ' The other columns are derived from the id: "001" gives "a001", "q001" and "r001", which
        ' the open and list tests expect.
        Db.Exec("INSERT INTO AP_Vaccin_Category (Vaccin_ID, Name_Lao, Name_Eng, Age_Period, Quantity, Remark) VALUES (@p1, @p2, @p3, 'a' || @p1, 'q' || @p1, 'r' || @p1)", id, lao, eng)
    End Sub

    Private Function Grid(ByVal f As WelleDor.FrmVaccin_item) As List(Of String)
        ' Reads grid rows 1 to Rows-1, skipping header row 0, and joins each row's cells with "|".
        ' The first cell is the row number and the second the code.
        Return Run(Function() Enumerable.Range(1, f.Fg.Rows - 1).Select(Function(r) Join(Enumerable.Range(0, f.Fg.Columns.Count).Select(Function(c) f.Fg.TextMatrix(r, c)).ToArray(), "|")).ToList())
    End Function

    <Fact>
    Public Sub NewVaccineIsSavedAndWithoutEnglishNameNothingIs()
        Dim f = Open(Of WelleDor.Frm_Vaccin)("New", "Vaccine")
        Run(Sub() Fill(f, "ບີຊີຈີ", "", "0-1", "1 dose", "r"))
        ' Without an English name, saving shows the warning and writes nothing.
        Assert.Equal({"ກະລຸນາໃສ່ຊື່ຢາກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM AP_Vaccin_Category"))
        ' The book search left on the form opens no book picker, which would write a mother's name here.
        Dim picker = False
        ' The handler records any modal form of the program that opens; Button2 must open none.
        Dialogs(Sub() f.Button2.PerformClick(), Sub(p)
                                                     picker = True
                                                     p.Close()
                                                 End Sub)
        Assert.False(picker)

        Assert.Equal({"Save complete!"}, Messages(Sub()
                                                      f.txtName_Eng.Text = "BCG"
                                                      f.BtnSave.PerformClick()
                                                  End Sub))
        Dim row = Db.Rows("SELECT * FROM AP_Vaccin_Category").Single()
        ' The first code is "001"; stff_id and lst_usr come from the admin login.
        Assert.Equal({"001", "ບີຊີຈີ", "BCG", "0-1", "1 dose", "r", "U001", "admin"},
                     {row("vaccin_id"), row("name_lao"), row("name_eng"), row("age_period"), row("quantity"), row("remark"), row("stff_id"), row("lst_usr")})
    End Sub

    <Fact>
    Public Sub CodesCountOnFromTheHighest()
        Dim f = Open(Of WelleDor.Frm_Vaccin)("New", "Vaccine")
        Messages(Sub()
                     Fill(f, "ກ", "A", "", "", "")
                     f.BtnSave.PerformClick()
                     f.BtnAddNew.PerformClick()
                     Fill(f, "ຂ", "B", "", "", "")
                     f.BtnSave.PerformClick()
                 End Sub)
        ' Inserted behind the form's back, yet the next save gets 042. A new code is therefore the
        ' highest code plus one, padded to three digits, not the row count plus one, which would
        ' give 004.
        Add("041", "ຄ", "C")
        Messages(Sub()
                     f.BtnAddNew.PerformClick()
                     Fill(f, "ງ", "D", "", "", "")
                     f.BtnSave.PerformClick()
                 End Sub)
        Assert.Equal({"001 A", "002 B", "041 C", "042 D"},
                     Db.Rows("SELECT Vaccin_ID || ' ' || Name_Eng AS v FROM AP_Vaccin_Category ORDER BY 1").Select(Function(r) r("v")).ToArray())
    End Sub

    <Fact>
    Public Sub SavedVaccineOpensWithItsCodeLockedAndSavesAChange()
        Add("001", "ບີຊີຈີ", "BCG")
        ' "001" answers the input box that the menu item shows for the code to open.
        Dim f = Open(Of WelleDor.Frm_Vaccin)("Open saved", "Vaccine", "001")
        Run(Sub()
                Assert.Equal({"001", "ບີຊີຈີ", "BCG", "a001", "q001", "r001"},
                             {f.txtBill_no.Text, f.txtName_Lao.Text, f.txtName_Eng.Text, f.txtAge_Period.Text, f.txtQuantity.Text, f.txtrematk.Text})
                ' The code box is locked for a saved vaccine, and saving changes that row: the
                ' count stays 1.
                Assert.False(f.txtBill_no.Enabled)
            End Sub)
        Messages(Sub()
                     f.txtQuantity.Text = "2 doses"
                     f.BtnSave.PerformClick()
                 End Sub)
        Assert.Equal("2 doses", Db.Scalar("SELECT Quantity FROM AP_Vaccin_Category WHERE Vaccin_ID = '001'"))
        Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM AP_Vaccin_Category"))
    End Sub

    <Fact>
    Public Sub AddNewClearsTheFormAndCloseClosesIt()
        Add("001", "ບີຊີຈີ", "BCG")
        Dim f = Open(Of WelleDor.Frm_Vaccin)("Open saved", "Vaccine", "001")
        Run(Sub()
                f.BtnAddNew.PerformClick()
                Assert.True(f.txtBill_no.Enabled)
                Assert.Equal({"", "", "", "", "", ""}, {f.txtBill_no.Text, f.txtName_Lao.Text, f.txtName_Eng.Text, f.txtAge_Period.Text, f.txtQuantity.Text, f.txtrematk.Text})
                ' Button6 closes the form, which is then disposed.
                f.Button6.PerformClick()
                Assert.True(f.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub ListShowsTheVaccinesInCodeOrderWithTheChosenHeaders()
        Add("002", "ໂປລີໂອ", "OPV")
        Add("001", "ບີຊີຈີ", "BCG")
        Dim f = Open(Of WelleDor.FrmVaccin_item)("New", "Vaccine list")
        ' Rows come in code order although 002 was inserted first. With MDLanguage 0, the headers
        ' are in Lao.
        Assert.Equal({"1|001|ບີຊີຈີ|BCG|a001|q001|r001", "2|002|ໂປລີໂອ|OPV|a002|q002|r002"}, Grid(f))
        Assert.Equal("ລະຫັດຢາ", Run(Function() f.Fg.TextMatrix(0, 1)))
        Run(Sub() f.Close())
        ' MDLanguage 1 switches the headers to English. Finally resets it, so later tests see Lao
        ' headers even if the assertion fails.
        Run(Sub() WelleDor.AllUser.MDLanguage = 1)
        Try
            f = Open(Of WelleDor.FrmVaccin_item)("New", "Vaccine list")
            Assert.Equal("Vaccine code", Run(Function() f.Fg.TextMatrix(0, 1)))
        Finally
            Run(Sub() WelleDor.AllUser.MDLanguage = 0)
        End Try
    End Sub

    <Fact>
    Public Sub EachFilterBoxNarrowsTheListAsYouType()
        Add("001", "ບີຊີຈີ", "BCG")
        Add("002", "ໂປລີໂອ", "OPV")
        Add("010", "ຫັດ", "Measles")
        Dim f = Open(Of WelleDor.FrmVaccin_item)("New", "Vaccine list")
        Dim codes = Function() Grid(f).Select(Function(r) r.Split("|"c)(1)).ToArray()
        ' The code box matches codes containing "1", giving 001 and 010.
        Run(Sub() f.txtBK_no.Text = "1")
        Assert.Equal({"001", "010"}, codes())
        ' The code box still holds "1", yet 002 is listed, so the box typed in last decides the
        ' filter.
        Run(Sub() f.TextBox1.Text = "ໂປລີ")
        Assert.Equal({"002"}, codes())
        ' "measles" finds "Measles", so the English-name match ignores case.
        Run(Sub() f.txtmom_name.Text = "measles")
        Assert.Equal({"010"}, codes())
        Run(Sub() f.txtmom_name.Text = "xyz")
        ' No match leaves one blank data row rather than none.
        Assert.Equal({""}, codes())
    End Sub

    <Fact>
    Public Sub ClickPicksDoubleClickPicksAndClosesCloseCancels()
        Add("001", "ບີຊີຈີ", "BCG")
        Add("002", "ໂປລີໂອ", "OPV")
        Dim f = Open(Of WelleDor.FrmVaccin_item)("New", "Vaccine list")
        ' A pick writes the code and Lao name into both pairs of AllUser fields.
        Dim picked = Function() Run(Function() {WelleDor.AllUser.MDCusID, WelleDor.AllUser.MDCusName, WelleDor.AllUser.CustID, WelleDor.AllUser.CustNm})
        ' A single click picks 002 and leaves the list open; a double click picks and closes it.
        Run(Sub() ClickRow(f.Fg, 2))
        Assert.Equal({"002", "ໂປລີໂອ", "002", "ໂປລີໂອ"}, picked())
        Assert.True(Run(Function() f.Visible))
        Run(Sub() ClickRow(f.Fg, 1, True))
        Assert.Equal({"001", "ບີຊີຈີ", "001", "ບີຊີຈີ"}, picked())
        Assert.True(Run(Function() f.IsDisposed))

        f = Open(Of WelleDor.FrmVaccin_item)("New", "Vaccine list")
        Run(Sub() f.Button1.PerformClick())
        ' After the earlier pick of 001, Button1 closes the list and leaves CustID empty.
        Assert.Equal("", Run(Function() WelleDor.AllUser.CustID))
        Assert.True(Run(Function() f.IsDisposed))
    End Sub

    <Fact>
    Public Sub HiddenAddNewAddsACustomerAndListsTheCustomers()
        Dim f = Open(Of WelleDor.FrmVaccin_item)("New", "Vaccine list")
        Dim shown = Dialogs(Sub()
                                ' Button2 is hidden on this form, so it is shown before clicking;
                                ' it opens FrmCustomers as a dialog.
                                f.Button2.Visible = True
                                f.Button2.PerformClick()
                            End Sub,
                            Sub(d)
                                Dim c = DirectCast(d, WelleDor.FrmCustomers)
                                c.txtCust_id.Text = "VT01"
                                c.txtCust_nmL.Text = "ລູກຄ້າ"
                                ' BeginInvoke posts the save click, so it runs after the handler
                                ' returns, inside the dialog's message loop.
                                c.BeginInvoke(New Action(AddressOf c.BtnSave.PerformClick))
                            End Sub)
        Assert.Equal({"Save complete!"}, shown)
        Assert.Equal("ລູກຄ້າ", Db.Scalar("SELECT Cust_nmL FROM AP_Customers WHERE Cust_id = 'VT01'"))
        ' The list now shows customers, with the id and name in the second and third cells.
        Assert.Contains("VT01|ລູກຄ້າ", Grid(f).Select(Function(r) Join(r.Split("|"c).Skip(1).Take(2).ToArray(), "|")))
    End Sub
End Class
