Imports System.Reflection
Imports WelleDor

''' <summary>
''' The mother's postnatal checks (Frm_Mom_Check) and treatments (Frm_Mon_Treat), opened from the
''' main window. The shared jobs run on both forms, which name their controls alike.
''' </summary>
Public Class MomTests
    Implements IDisposable

    ' Books of 8 and 11 characters, the lengths the mother and antenatal forms were written for.
    Private Const CheckBook As String = "MOMC0001", TreatBook As String = "MOMT0000123"
    Private Const CheckCode As String = "8850000000107", TreatCode As String = "8850000000206"
    Private Const NoMother As String = "ກະລຸນາເລືອກລູກຄ້າກ່ອນ !", NoBook As String = "ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !"
    ''' <summary>
    ''' The permission level at construction. Tests change AllUser.Mpermiss_ID, and Dispose puts
    ''' this value back.
    ''' </summary>
    Private ReadOnly level As Integer

    ''' <summary>
    ''' Logging in first gives AllUser a user and a level to record. Cleanup before the inserts
    ''' clears rows a stopped run may have left.
    ''' </summary>
    Public Sub New()
        Login()
        level = Run(Function() AllUser.Mpermiss_ID)
        Cleanup()
        Db.Exec("INSERT INTO AP_Books (Bill_no, Book_id, Cust_nm, Bar_Code, Mobile1, Vl_Id) VALUES " &
                "(@p1, 'WD01', 'Mother C', @p2, '020 555', '010101'), (@p3, 'WD01', 'Mother T', @p4, '020 556', '010101')",
                CheckBook, CheckCode, TreatBook, TreatCode)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        Run(Sub()
                AllUser.Mpermiss_ID = level
            End Sub)
        Cleanup()
    End Sub

    ''' <summary>
    ''' Visit lines and each book's header row go first, and the books last.
    ''' </summary>
    Private Sub Cleanup()
        For Each table In {"AP_Mom_Check_list", "AP_Mom_Check", "AP_Mom_Treat_list", "AP_Mom_Treat"}
            Db.Exec("DELETE FROM " & table & " WHERE Book_id IN (@p1, @p2)", CheckBook, TreatBook)
        Next
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no IN (@p1, @p2)", CheckBook, TreatBook)
    End Sub

    ''' <summary>Opens the form new from the menu, as a user of the permission level given.</summary>
    Private Function OpenNew(ByVal form As String, Optional ByVal permission As Integer = 0) As Form
        ' The level is set before the form opens because the places a form offers depend on it.
        ' Any form name other than check opens Frm_Mon_Treat.
        Run(Sub() AllUser.Mpermiss_ID = permission)
        If form = "check" Then Return Open(Of Frm_Mom_Check)("New", "Mother check")
        Return Open(Of Frm_Mon_Treat)("New", "Mother treatment")
    End Function

    ''' <summary>
    ''' Searches all nested controls and takes the first match. A name that is not found throws
    ''' IndexOutOfRangeException on the empty array.
    ''' </summary>
    Private Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Sub Click(ByVal f As Form, ByVal button As String)
        Ctl(Of Button)(f, button).PerformClick()
    End Sub

    ''' <summary>Types the text into the box and presses Enter.</summary>
    Private Sub Enter(ByVal f As Form, ByVal box As String, ByVal text As String)
        Dim b = Ctl(Of TextBox)(f, box)
        b.Text = text
        Press(b)
    End Sub

    Private Sub Choose(ByVal f As Form, ByVal combo As String, ByVal item As String)
        Dim c = Ctl(Of ComboBox)(f, combo)
        ' IndexOf gives -1 for an item not in the list, which leaves nothing selected instead of
        ' failing.
        c.SelectedIndex = c.Items.IndexOf(item)
    End Sub

    ''' <summary>
    ''' Texts come back in the order given and joined with |, so an empty box shows as nothing
    ''' between two bars, as in ||||.
    ''' </summary>
    Private Function Texts(ByVal f As Form, ByVal ParamArray names() As String) As String
        Return Run(Function() String.Join("|", names.Select(Function(n) Ctl(Of Control)(f, n).Text)))
    End Function

    Private Function Saved(ByVal f As Form) As List(Of String)
        Return Messages(Sub() Click(f, "BtnSave"))
    End Function

    <Theory>
    <InlineData("check", CheckBook, CheckCode, "Mother C")>
    <InlineData("treatment", TreatBook, TreatCode, "Mother T")>
    Public Sub FindsTheBookByNumberBarcodeOrPicker(ByVal form As String, ByVal book As String, ByVal code As String, ByVal mother As String)
        ' All three ways of finding a book must show the same book, barcode, mother and first bill
        ' number, book-00001. AddNew before the barcode and the picker makes each start from an
        ' empty form.
        Dim f = OpenNew(form)
        Dim found = String.Join("|", book, code, mother, book & "-00001")
        Dim shown = {"txtBook_Id", "txtBar_Code", "txtName", "txtBill_no"}
        Run(Sub() Enter(f, "txtBook_Id", book))
        Assert.Equal(found, Texts(f, shown))
        Run(Sub()
                Click(f, "BtnAddNew")
                Enter(f, "txtBar_Code", code)
            End Sub)
        Assert.Equal(found, Texts(f, shown))
        Dialogs(Sub()
                    Click(f, "BtnAddNew")
                    Click(f, "Button2")
                End Sub,
                Sub(picker)
                    CType(picker, FrmCustomer_item).txtFind.Text = book
                    ClickRow(CType(picker, FrmCustomer_item).Fg, 1, True)
                End Sub)
        Assert.Equal(found, Texts(f, shown))
    End Sub

    <Theory>
    <InlineData("check")>
    <InlineData("treatment")>
    Public Sub ChoosingAPlaceShowsItsSubPlaceAndKeepsTheIds(ByVal form As String)
        ' Level 2 offers the three places tried here. Each case lists the place item, the expected
        ' place id, the one sub-combo of the four that becomes visible, the item picked in it, the
        ' id box that pick fills and the id expected. For example, the third case shows only
        ' Cmb_Health and sets txtHealth_ID to 0102.
        Dim f = OpenNew(form, 2)
        For Each c In {({"ໂຮງໝໍແຂວງ", "2", "Cmb_Prov", "ນະຄອນຫຼວງວຽງຈັນ", "txtProv_id", "01"}),
                        ({"ໂຮງໝໍເມືອງ", "3", "Cmb_HDist", "ສີໂຄດຕະບອງ", "txt_Dist_id", "0102"}),
                        ({"ສຸກສາລາ", "4", "Cmb_Health", "ສຸກສາລາດົງປ່າລານ", "txtHealth_ID", "0102"})}
            Run(Sub()
                    Choose(f, "txt_Place", c(0))
                    Assert.Equal(c(1), Ctl(Of TextBox)(f, "txt_Place_ID").Text)
                    Assert.Equal({c(2)}, {"Cmb_Prov", "Cmb_HDist", "Cmb_Health", "Cmb_Center"}.Where(Function(n) Ctl(Of ComboBox)(f, n).Visible))
                    Choose(f, c(2), c(3))
                    Assert.Equal(c(3), Ctl(Of ComboBox)(f, c(2)).SelectedItem)
                    Assert.Equal(c(3), Ctl(Of ComboBox)(f, c(2)).Text)
                    Assert.Equal(c(5), Ctl(Of TextBox)(f, c(4)).Text)
                End Sub)
        Next
        ' Only the check form has the breast-milk boxes.
        If form <> "check" Then Return
        Run(Sub()
                Dim milk = CType(f, Frm_Mom_Check)
                ' Index 1 shows the comment box, and going back to index 0 hides it and empties
                ' what was typed.
                milk.txtBreast_Milk.SelectedIndex = 1
                Assert.True(milk.txtBreast_Milk_Comment.Visible)
                milk.txtBreast_Milk_Comment.Text = "cracked nipple"
                milk.txtBreast_Milk.SelectedIndex = 0
                Assert.False(milk.txtBreast_Milk_Comment.Visible)
                Assert.Equal("", milk.txtBreast_Milk_Comment.Text)
            End Sub)
    End Sub

    <Theory>
    <InlineData("check")>
    <InlineData("treatment")>
    Public Sub ThePermissionLevelDecidesThePlacesOffered(ByVal form As String)
        ' Level 0 offers a single item, the central-hospital one. Level 5 offers the level-3 list
        ' without its first item, the one whose sub-combo is Cmb_Prov.
        For Each c In {({0, "ໂຮງໝໍສູນກາງ"}), ({3, "ໂຮງໝໍແຂວງ ໂຮງໝໍເມືອງ ສຸກສາລາ ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ"}), ({5, "ໂຮງໝໍເມືອງ ສຸກສາລາ ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ"})}
            Dim f = OpenNew(form, c(0))
            Assert.Equal(c(1), Run(Function() String.Join(" ", Ctl(Of ComboBox)(f, "txt_Place").Items.Cast(Of String)())))
            ' Each form is closed before the next level opens a new one.
            Run(Sub() f.Close())
        Next
        ' The central hospital lists the office's hospitals.
        Dim central = OpenNew(form)
        ' At level 0, picking a hospital in Cmb_Center sets place id 1 and that hospital's own id,
        ' H02.
        Run(Sub()
                Choose(central, "Cmb_Center", "ໂຮງໝໍມິດຕະພາບ")
                Assert.True(Ctl(Of ComboBox)(central, "Cmb_Center").Visible)
                Assert.Equal("1|H02", Ctl(Of TextBox)(central, "txt_Place_ID").Text & "|" & Ctl(Of TextBox)(central, "txtcenter_ID").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub MomCheckSavesTheVisitAndTheBooksLastCheck()
        ' At level 4 with Cmb_Health left unpicked, the form saves health centre 0101. Breast-milk
        ' index 0 stores its item text, and no outside place stores Moving_Service_id 0.
        Dim f = CType(OpenNew("check", 4), Frm_Mom_Check)
        Run(Sub()
                Enter(f, "txtBook_Id", CheckBook)
                f.txtBlood_Pressure.Text = "110" : f.txtUterus_Position.Text = "12"
                f.txtUterus_Hole.Text = "closed" : f.txtWatering.Text = "normal" : f.txtBreast_Milk.SelectedIndex = 0
                Choose(f, "txt_Place", "ສຸກສາລາ")
                f.txtrematk.Text = "first"
            End Sub)
        Assert.Equal({"Save complete!"}, Saved(f))
        Dim row = Db.Rows("SELECT * FROM AP_Mom_Check_list WHERE Book_id = @p1", CheckBook).Single()
        Assert.Equal(CheckBook & "-00001|110|12|closed|normal|ປົກກະຕິ|4|ສຸກສາລາ|0101|ສຸກສາລາໂພນໄຊ|0|WD01|first",
                     String.Join("|", {"bill_no", "blood_pressure", "uterus_position", "uterus_hole", "watering", "breast_milk", "place_id", "place",
                                       "health_service_id", "health_service", "moving_service_id", "office", "remark"}.Select(Function(k) row(k).ToString)))
        ' AP_Mom_Check holds the book's last check, and the Blood_Pressure condition shows it
        ' copies the visit's values.
        Assert.Equal(CheckBook & "-00001", Db.Scalar("SELECT Bill_no FROM AP_Mom_Check WHERE Book_id = @p1 AND Blood_Pressure = '110'", CheckBook))
        ' Saving again replaces the visit.
        Run(Sub() f.txtrematk.Text = "second")
        ' A second save keeps one list row, now with the new remark, and one header row.
        Assert.Equal({"Save complete!"}, Saved(f))
        Assert.Equal("second", Db.Rows("SELECT Remark FROM AP_Mom_Check_list WHERE Book_id = @p1", CheckBook).Single()("remark"))
        Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM AP_Mom_Check WHERE Book_id = @p1", CheckBook))
    End Sub

    <Fact>
    Public Sub MomTreatSavesTheTreatmentAndTheBooksLastOne()
        Dim f = CType(OpenNew("treatment", 4), Frm_Mon_Treat)
        Run(Sub()
                Enter(f, "txtBook_Id", TreatBook)
                f.txtSymptom.Text = "fever" : f.txtRecommend.Text = "paracetamol"
                Choose(f, "txt_Place", "ສຸກສາລາ")
                ' Ticking Chk_LBLocat stores Moving_Service_id 1 and the typed place as
                ' Moving_Service.
                f.Chk_LBLocat.Checked = True : f.txtLocat.Text = "Ban Phonxay"
            End Sub)
        Assert.Equal({"Save complete!"}, Saved(f))
        Dim row = Db.Rows("SELECT * FROM AP_Mom_Treat_list WHERE Book_id = @p1", TreatBook).Single()
        Assert.Equal(TreatBook & "-00001|fever|paracetamol|4|ສຸກສາລາ|0101|1|Ban Phonxay|WD01",
                     String.Join("|", {"bill_no", "symptom", "recommend", "place_id", "place", "health_service_id", "moving_service_id", "moving_service", "office"}.Select(Function(k) row(k).ToString)))
        Assert.Equal(TreatBook & "-00001", Db.Scalar("SELECT Bill_no FROM AP_Mom_Treat WHERE Book_id = @p1 AND Symptom = 'fever'", TreatBook))
        ' Saving again replaces the visit; unticking the outside place clears it.
        Run(Sub() f.Chk_LBLocat.Checked = False)
        Assert.Equal({"Save complete!"}, Saved(f))
        row = Db.Rows("SELECT * FROM AP_Mom_Treat_list WHERE Book_id = @p1", TreatBook).Single()
        ' Unticked, the id is 0 and Moving_Service is empty.
        Assert.Equal("0|", row("moving_service_id").ToString & "|" & row("moving_service").ToString)
        Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM AP_Mom_Treat WHERE Book_id = @p1", TreatBook))
    End Sub

    <Theory>
    <InlineData("check", CheckBook, "AP_Mom_Check")>
    <InlineData("treatment", TreatBook, "AP_Mom_Treat")>
    Public Sub SavingWithoutMotherOrBookShowsTheMessageAndWritesNothing(ByVal form As String, ByVal book As String, ByVal table As String)
        Dim f = OpenNew(form)
        Assert.Equal({NoMother}, Saved(f))
        ' Typing the book fills the mother's name. Clearing only the book box then gives the
        ' missing-book message, and the combined list and header counts must stay 0.
        Run(Sub()
                Enter(f, "txtBook_Id", book)
                Ctl(Of TextBox)(f, "txtBook_Id").Text = ""
            End Sub)
        Assert.Equal({NoBook}, Saved(f))
        Assert.Equal(0L, Db.Scalar("SELECT (SELECT count(*) FROM " & table & "_list WHERE Book_id = @p1) + (SELECT count(*) FROM " & table & " WHERE Book_id = @p1)", book))
    End Sub

    <Theory>
    <InlineData("check", CheckBook, "AP_Mom_Check")>
    <InlineData("check", TreatBook, "AP_Mom_Check")>
    <InlineData("treatment", TreatBook, "AP_Mom_Treat")>
    <InlineData("treatment", CheckBook, "AP_Mom_Treat")>
    Public Sub TheNextVisitOfABookIsNumberedOnAndTheBookKeepsTheLast(ByVal form As String, ByVal book As String, ByVal table As String)
        ' Runs each form with each book length. After a save, AddNew and the same book propose
        ' book-00002. The list keeps both visits, while the header keeps only the latest.
        Dim f = OpenNew(form)
        Run(Sub() Enter(f, "txtBook_Id", book))
        Assert.Equal({"Save complete!"}, Saved(f))
        Run(Sub()
                Click(f, "BtnAddNew")
                Enter(f, "txtBook_Id", book)
            End Sub)
        Assert.Equal(book & "-00002", Texts(f, "txtBill_no"))
        Assert.Equal({"Save complete!"}, Saved(f))
        Assert.Equal({book & "-00001", book & "-00002"}, Db.Rows("SELECT Bill_no FROM " & table & "_list WHERE Book_id = @p1 ORDER BY Bill_no", book).Select(Function(r) r("bill_no")))
        Assert.Equal({book & "-00002"}, Db.Rows("SELECT Bill_no FROM " & table & " WHERE Book_id = @p1", book).Select(Function(r) r("bill_no")))
    End Sub

    <Fact>
    Public Sub MomCheckOpensSavedWithItsValuesAndSavesAgain()
        Db.Exec("INSERT INTO AP_Mom_Check_list (Bill_no, Vaccin_Date, Book_id, Bar_Code, M_Name, Blood_Pressure, Uterus_Position, Uterus_Hole, Watering, Breast_Milk, Place_id, Place, " &
                "Health_Service_id, Health_Service, Moving_Service_id, Moving_Service, Remark, Stff_Id, office) VALUES " &
                "(@p1, '2026-03-04', @p2, @p3, 'Mother C', '120', '15', 'open', 'red', 'ຜິດປົກກະຕິ', '4', 'ສຸກສາລາ', '0102', 'ສຸກສາລາດົງປ່າລານ', 1, 'Ban Phonxay', 'seen', 'U001', 'WD01')",
                CheckBook & "-00003", CheckBook, CheckCode)
        Run(Sub() AllUser.Mpermiss_ID = 4)
        ' Open saved takes a bill number and fills every field from the list row, including the
        ' health centre, the outside place and a ticked Chk_LBLocat.
        Dim f = Open(Of Frm_Mom_Check)("Open saved", "Mother check", CheckBook & "-00003")
        Assert.Equal(CheckBook & "-00003|" & CheckBook & "|" & CheckCode & "|Mother C|120|15|open|red|ຜິດປົກກະຕິ|ສຸກສາລາ|ສຸກສາລາດົງປ່າລານ|Ban Phonxay|seen",
                     Texts(f, "txtBill_no", "txtBook_Id", "txtBar_Code", "txtName", "txtBlood_Pressure", "txtUterus_Position", "txtUterus_Hole", "txtWatering",
                           "txtBreast_Milk", "txt_Place", "Cmb_Health", "txtLocat", "txtrematk"))
        Run(Sub()
                Assert.Equal(#3/4/2026#, f.txt_dt.Value.Date)
                Assert.True(f.Chk_LBLocat.Checked)
                f.txtrematk.Text = "seen again"
            End Sub)
        Assert.Equal({"Save complete!"}, Saved(f))
        Dim row = Db.Rows("SELECT * FROM AP_Mom_Check_list WHERE Book_id = @p1", CheckBook).Single()
        ' Saving an opened visit rewrites its row under the same bill -00003 and date, keeping the
        ' saved health centre and outside-place ids, and the header now holds this bill.
        Assert.Equal(CheckBook & "-00003|2026-03-04|seen again|0102|1", String.Join("|", row("bill_no"), Format(row("vaccin_date"), "yyyy-MM-dd"), row("remark"), row("health_service_id"), row("moving_service_id")))
        Assert.Equal(CheckBook & "-00003", Db.Scalar("SELECT Bill_no FROM AP_Mom_Check WHERE Book_id = @p1", CheckBook))
    End Sub

    <Fact>
    Public Sub MomTreatOpensSavedWithItsValuesAndSavesAgain()
        Db.Exec("INSERT INTO AP_Mom_Treat_list (Bill_no, Bill_Dt, Book_id, Bar_Code, M_Name, Symptom, Recommend, Place_ID, Place, Health_Service_id, Health_Service, " &
                "Moving_Service_id, Remark, Stff_Id, office) VALUES (@p1, '2026-03-04', @p2, @p3, 'Mother T', 'fever', 'rest', '3', 'ໂຮງໝໍເມືອງ', '0101', 'ຈັນທະບູລີ', 0, 'seen', 'U001', 'WD01')",
                TreatBook & "-00003", TreatBook, TreatCode)
        Run(Sub() AllUser.Mpermiss_ID = 4)
        Dim f = Open(Of Frm_Mon_Treat)("Open saved", "Mother treatment", TreatBook & "-00003")
        Assert.Equal(TreatBook & "-00003|" & TreatBook & "|" & TreatCode & "|Mother T|fever|rest|ໂຮງໝໍເມືອງ|seen",
                     Texts(f, "txtBill_no", "txtBook_Id", "txtBar_Code", "txtName", "txtSymptom", "txtRecommend", "txt_Place", "txtrematk"))
        Run(Sub()
                Assert.Equal(#3/4/2026#, f.txt_dt.Value.Date)
                f.txtRecommend.Text = "rest and fluids"
            End Sub)
        Assert.Equal({"Save complete!"}, Saved(f))
        Dim row = Db.Rows("SELECT * FROM AP_Mom_Treat_list WHERE Book_id = @p1", TreatBook).Single()
        ' Only the recommendation changes. Bill, date, place id 3 and health centre 0101 stay as
        ' saved, and the header row takes bill -00003.
        Assert.Equal(TreatBook & "-00003|2026-03-04|rest and fluids|3|0101", String.Join("|", row("bill_no"), Format(row("bill_dt"), "yyyy-MM-dd"), row("recommend"), row("place_id"), row("health_service_id")))
        Assert.Equal(TreatBook & "-00003", Db.Scalar("SELECT Bill_no FROM AP_Mom_Treat WHERE Book_id = @p1", TreatBook))
    End Sub

    <Theory>
    <InlineData("check", CheckBook)>
    <InlineData("treatment", TreatBook)>
    Public Sub AddNewClearsTheFormAndCloseClosesIt(ByVal form As String, ByVal book As String)
        Dim f = OpenNew(form)
        Run(Sub()
                Enter(f, "txtBook_Id", book)
                Ctl(Of TextBox)(f, "txtrematk").Text = "note"
                Click(f, "BtnAddNew")
            End Sub)
        ' AddNew empties book, barcode, name, bill and remark. The place goes back to the single
        ' level-0 item and the staff box to admin, and Button6 then disposes the form.
        Assert.Equal("||||", Texts(f, "txtBook_Id", "txtBar_Code", "txtName", "txtBill_no", "txtrematk"))
        Assert.Equal("ໂຮງໝໍສູນກາງ|admin", Texts(f, "txt_Place", "txtStff_NmL"))
        Run(Sub() Click(f, "Button6"))
        Assert.True(Run(Function() f.IsDisposed))
    End Sub
End Class
