Imports System.Reflection
Imports WelleDor

''' <summary>Frm_Check, the antenatal visit, as the main window opens it. Book ids have 11 characters.</summary>
Public Class CheckTests
    Implements IDisposable

    ''' <summary>
    ''' Every id used here starts with CHKTEST, so Dispose can delete them all with LIKE. That
    ''' includes the 15-character book one test adds.
    ''' </summary>
    Private Const Book As String = "CHKTEST0001"
    Private Const Code As String = "9900000000017"
    Private Const Mother As String = "ນາງ ທົດສອບ"
    ''' <summary>
    ''' The place added by the place-list test; Dispose removes it by name.
    ''' </summary>
    Private Const Clinic As String = "ໂຮງໝໍເອກະຊົນ"

    ''' <summary>
    ''' Dispose runs first to wipe leftovers and reset the login scope. The expect date inserted
    ''' here is what the tests read back as txt_Birth_Date, expect_date and vaccin_date.
    ''' </summary>
    Public Sub New()
        Dispose()
        Db.Exec("INSERT INTO AP_Books (Bill_no, Cust_nm, Bar_Code, Mobile1, Vl_Id, Expect_Date) VALUES (@p1, @p2, @p3, '020555', '010101', '2026-08-20')", Book, Mother, Code)
    End Sub

    ''' <summary>
    ''' Visits go before the book items and books. Scope(0) puts the login back to level 0 with the
    ''' first radio and no district box, which tests that open without OpenAs rely on.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t In {"AP_Check_list", "AP_Check"}
            Db.Exec("DELETE FROM " & t & " WHERE Book_id LIKE 'CHKTEST%'")
        Next
        Db.Exec("DELETE FROM AP_Books_Item WHERE Bill_no LIKE 'CHKTEST%'")
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no LIKE 'CHKTEST%'")
        Db.Exec("DELETE FROM AP_Location_ForCheck WHERE Locat_nm = @p1", Clinic)
        Scope(0)
        CloseScreens()
    End Sub

    ' Types text into a box and presses Enter, as at the keyboard.
    Private Sub Enter(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        Press(box)
    End Sub

    ' Sets the login's permission level and scope (FrmLogin's radio and district box).
    Private Sub Scope(ByVal permiss As Integer, Optional ByVal province As Boolean = False, Optional ByVal district As Boolean = False)
        ' The two radios are always set opposite, so exactly one of them is checked.
        Run(Sub()
                AllUser.Mpermiss_ID = permiss
                Forms.FrmLogin.RadioButton1.Checked = Not province
                Forms.FrmLogin.RadioButton2.Checked = province
                Forms.FrmLogin.CheckBox1.Checked = district
            End Sub)
    End Sub

    ''' <summary>
    ''' Scope runs after Login, so the level and boxes it sets are the ones in force when the form
    ''' opens.
    ''' </summary>
    Private Function OpenAs(ByVal permiss As Integer, Optional ByVal province As Boolean = False, Optional ByVal district As Boolean = False) As Frm_Check
        Login()
        Scope(permiss, province, district)
        Return Open(Of Frm_Check)("New", "Antenatal visit")
    End Function

    ''' <summary>
    ''' Joins the place combo's items with | so they can be compared with the string_agg text from
    ''' the database.
    ''' </summary>
    Private Function Places(ByVal f As Frm_Check) As String
        Return Run(Function() String.Join("|", f.txt_Place.Items.Cast(Of String)()))
    End Function

    <Fact>
    Public Sub BookTypedFillsTheMotherAndNumbersTheVisit()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Run(Sub()
                Enter(f.txtBook_Id, Book)
                Assert.Equal(Mother, f.txtName.Text)
                Assert.Equal(Code, f.txtBar_Code.Text)
                Assert.Equal("020555", f.txt_Mobile.Text)
                ' The book's Expect_Date fills the birth-date picker.
                Assert.Equal(#8/20/2026#, f.txt_Birth_Date.Value.Date)
                Assert.Equal(Book & "-00001", f.txtBill_no.Text)
                ' The first visit of a book gets number -00001 and count 1.
                Assert.Equal("1", f.txtcount.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BarcodeTypedFindsTheBook()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Run(Sub()
                Enter(f.txtBar_Code, Code)
                Assert.Equal(Book, f.txtBook_Id.Text)
                Assert.Equal(Mother, f.txtName.Text)
                Assert.Equal(Book & "-00001", f.txtBill_no.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BookPickedThroughThePickerOrNoneOnClose()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        ' Button1 closes the picker without a choice, so no book is filled.
        Dialogs(Sub() f.Button2.PerformClick(), Sub(p) CType(p, FrmCustomer_item).Button1.PerformClick())
        Run(Sub() Assert.Equal("", f.txtBook_Id.Text))
        Dialogs(Sub() f.Button2.PerformClick(),
                Sub(p)
                    Dim picker = CType(p, FrmCustomer_item)
                    ' Typing the book id filters the picker's grid so the book is row 1. Column 2
                    ' holds the mother.
                    picker.txtFind.Text = Book
                    Assert.Equal(Mother, picker.Fg.TextMatrix(1, 2))
                    ClickRow(picker.Fg, 1, True)
                End Sub)
        Run(Sub()
                Assert.Equal(Book, f.txtBook_Id.Text)
                Assert.Equal(Mother, f.txtName.Text)
                Assert.Equal(Book & "-00001", f.txtBill_no.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlaceAndSubPlaceFillTheHiddenIds()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Run(Sub()
                ' At level 0 the form opens on place 1 with its first centre, H01. Choosing the
                ' second centre gives H02.
                Assert.Equal("ໂຮງໝໍສູນກາງ", f.txt_Place.Text)
                Assert.Equal("1", f.txt_Place_ID.Text)
                Assert.Equal("H01", f.txtcenter_ID.Text)
                f.Cmb_Center.SelectedIndex = 1
                Assert.Equal("H02", f.txtcenter_ID.Text)
            End Sub)
        f = OpenAs(2)
        Run(Sub()
                ' Setting the place's text selects it and fills the hidden ids: place 2 with
                ' province 01, then place 3, whose second district gives 0102. Place 4 starts on
                ' health service 0101, and its second entry gives 0102.
                f.txt_Place.Text = "ໂຮງໝໍແຂວງ"
                Assert.Equal("2", f.txt_Place_ID.Text)
                Assert.Equal("01", f.txtProv_id.Text)
                Assert.Equal("ນະຄອນຫຼວງວຽງຈັນ", f.Cmb_Prov.SelectedItem)
                f.txt_Place.Text = "ໂຮງໝໍເມືອງ"
                Assert.Equal("3", f.txt_Place_ID.Text)
                f.Cmb_HDist.SelectedIndex = 1
                Assert.Equal("0102", f.txt_Dist_id.Text)
                f.txt_Place.Text = "ສຸກສາລາ"
                Assert.Equal("4", f.txt_Place_ID.Text)
                Assert.Equal("0101", f.txtHealth_ID.Text)
                f.Cmb_Health.SelectedIndex = 1
                Assert.Equal("0102", f.txtHealth_ID.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlaceListFollowsThePermissionLevelAndScope()
        ' Each case is level, province radio, district box and the Locat_IDs expected. Level 0
        ' alone gives {1}; level 3 gives 2 to 5; level 5 gives 3 to 5. The province radio at level
        ' 0 gives 2 to 5. The district box at level 2 gives 3 to 5.
        For Each c In {(0, False, False, {1}), (3, False, False, {2, 3, 4, 5}), (5, False, False, {3, 4, 5}),
                       (0, True, False, {2, 3, 4, 5}), (2, False, True, {3, 4, 5})}
            Dim f = OpenAs(c.Item1, c.Item2, c.Item3)
            ' The expected list is read from the table in Locat_ID order, so the names are not
            ' written into the test. The ids go in as an array for = ANY.
            Assert.Equal(Db.Scalar("SELECT string_agg(Locat_nm, '|' ORDER BY Locat_ID) FROM AP_Location_ForCheck WHERE Locat_ID = ANY(@p1)", c.Item4), Places(f))
            Next
    End Sub

    <Fact>
    Public Sub SaveWritesTheVisitTheBookAndTheDose()
        Dim f = OpenAs(4)
        Dim shown = Messages(Sub()
                                 Enter(f.txtBook_Id, Book)
                                 f.txt_dt.Value = #3/25/2026#
                                 f.txt_Weight.Text = "60.5"
                                 f.txt_Blood_Pressure.Text = "120"
                                 f.txt_Blood_Pressure2.Text = "80"
                                 f.txt_Pregn_Age.Text = "30"
                                 f.txt_Uterus_Heigth.Text = "28"
                                 f.txt_HearthBeat.Text = "140"
                                 ' Position index 3 saves code d, with the typed text kept in
                                 ' position_other.
                                 f.txt_Position.SelectedIndex = 3
                                 f.txt_Position_Other.Text = "ອຽງ"
                                 ' Choosing place 4 is what doctor_place_id 4 and
                                 ' health_service_id 0101 come from.
                                 f.txt_Place.Text = "ສຸກສາລາ"
                                 f.Chk_90Unit.Checked = True
                                 f.chk_next_day.Checked = True
                                 f.txt_Next_Day.Value = #4/24/2026#
                                 f.CheckBox2.Checked = True
                                 f.BtnSave.PerformClick()
                             End Sub)
        Assert.Equal({"Save complete!"}, shown.ToArray())
        Dim v = Db.Rows("SELECT * FROM AP_Check_list WHERE Book_id = @p1", Book).Single()
        Assert.Equal(Book & "-00001", v("bill_no"))
        Assert.Equal(#3/25/2026#, v("bill_dt"))
        Assert.Equal({60.5D, 120D, 80D, 30D, 28D}, {v("weight"), v("blood_pressure"), v("blood_pressure2"), v("pregn_age"), v("uterus_heigth")})
        ' The heartbeat is stored as text. Baby movement, left alone, saves code a, and the office
        ' is WD01.
        Assert.Equal({"140", "d", "ອຽງ", "a", "WD01", "0101"}, {v("hearthbeat"), v("position_id"), v("position_other"), v("baby_move_id"), v("office"), v("health_service_id")})
        Assert.Equal({1, 4, 1, 0, 1, 0}, {v("count_check"), v("doctor_place_id"), v("have_90_unit"), v("hiv"), v("anaemic_id"), v("moving_service_id")})
        Assert.Equal({#4/24/2026#, #8/20/2026#}, {v("next_day"), v("expect_date")})
        Assert.Equal(1D, v("timeth"))
        Dim s = Db.Rows("SELECT * FROM AP_Check WHERE Book_id = @p1", Book).Single()
        Assert.Equal({Book & "-00001", "120", "0101"}, {s("bill_no"), s("blood_pressure"), s("health_service_id")})
        Assert.Equal({1, 1}, {s("count_check"), s("have_90_unit")})
        Dim b = Db.Rows("SELECT * FROM AP_Books WHERE Bill_no = @p1", Book).Single()
        ' Saving also marks the book: dose 1, with vaccin_date taken from the expect date. A book
        ' item for dose 1 records the visit date 2026-03-25.
        Assert.Equal({1, #8/20/2026#, 0}, {b("vaccin_no"), b("vaccin_date"), b("vaccin_check")})
        Assert.Equal(#3/25/2026#, Db.Scalar("SELECT Vacin_Date FROM AP_Books_Item WHERE Bill_no = @p1 AND Vaccin_No = '1'", Book))
    End Sub

    <Fact>
    Public Sub SaveWithoutNameOrBookShowsTheMessageAndWritesNothing()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        ' As on the baby form, the name is checked before the book number.
        Assert.Equal({"ກະລຸນາເລືອກລູກຄ້າກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()).ToArray())
        Assert.Equal({"ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !"}, Messages(Sub()
                                                                  f.txtName.Text = Mother
                                                                  f.BtnSave.PerformClick()
                                                              End Sub).ToArray())
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM AP_Check_list WHERE M_Name = @p1", Mother))
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM AP_Check WHERE M_Name = @p1", Mother))
    End Sub

    <Fact>
    Public Sub SavedVisitOpensForEditAndSavesTheChange()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Messages(Sub()
                     Enter(f.txtBook_Id, Book)
                     f.txt_dt.Value = #3/25/2026#
                     f.txt_Weight.Text = "60"
                     f.txt_HearthBeat.Text = "140"
                     f.BtnSave.PerformClick()
                     f.Close()
                 End Sub)
        ' Reopening by bill number must bring back the date, the values and the count of the saved
        ' visit.
        f = Open(Of Frm_Check)("Open saved", "Antenatal visit", Book & "-00001")
        Run(Sub()
                Assert.Equal(Book & "-00001", f.txtBill_no.Text)
                Assert.Equal(#3/25/2026#, f.txt_dt.Value.Date)
                Assert.Equal(Mother, f.txtName.Text)
                Assert.Equal("60", f.txt_Weight.Text)
                Assert.Equal("140", f.txt_HearthBeat.Text)
                Assert.Equal("1", f.txtcount.Text)
            End Sub)
        Assert.Equal({"Save complete!"}, Messages(Sub()
                                                      f.txt_Weight.Text = "62"
                                                      f.BtnSave.PerformClick()
                                                      f.Close()
                                                  End Sub).ToArray())
        Dim v = Db.Rows("SELECT Bill_no, Weight, Count_Check FROM AP_Check_list WHERE Book_id = @p1", Book).Single()
        ' Editing replaces the row: still -00001 and count 1, now with weight 62.
        Assert.Equal({Book & "-00001", 62D, 1D}, {v("bill_no"), v("weight"), CDec(v("count_check"))})
        Assert.Equal(62D, Db.Scalar("SELECT Weight FROM AP_Check WHERE Book_id = @p1", Book))
        ' A weight that can't be read stops the save before the saved visit is deleted.
        f = Open(Of Frm_Check)("Open saved", "Antenatal visit", Book & "-00001")
        Assert.ThrowsAny(Of Exception)(Sub() Messages(Sub()
                                                          f.txt_Weight.Text = ""
                                                          f.BtnSave.PerformClick()
                                                      End Sub))
        Assert.Equal(62D, Db.Scalar("SELECT Weight FROM AP_Check WHERE Book_id = @p1", Book))
    End Sub

    <Fact>
    Public Sub VisitNumberFollowsTheLastOfTheBookAtThisOffice()
        ' Three visits are seeded: -00007 with count 1 and -00009 with count 2 at WD01, and one at
        ' WD99 with count 3. From these rows the form must give -00010 and count 4.
        Db.Exec("INSERT INTO AP_Check_list (Bill_no, Book_id, Office, Count_Check) VALUES (@p1, @p2, 'WD01', 1), (@p3, @p2, 'WD01', 2), ('X-' || @p2, @p2, 'WD99', 3)",
                Book & "-00007", Book, Book & "-00009")
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Run(Sub()
                Enter(f.txtBook_Id, Book)
                Assert.Equal(Book & "-00010", f.txtBill_no.Text)
                Assert.Equal("4", f.txtcount.Text)
            End Sub)
        ' A district login's book ids have 15 characters.
        Dim longBook = "CHKTEST00000002"
        Db.Exec("INSERT INTO AP_Books (Bill_no, Cust_nm, Vl_Id) VALUES (@p1, @p2, '010101')", longBook, Mother)
        ' For a 15-character id, the number after its dash, 00041, must be read to give 00042 and
        ' count 2.
        Db.Exec("INSERT INTO AP_Check_list (Bill_no, Book_id, Office, Count_Check) VALUES (@p1, @p2, 'WD01', 1)", longBook & "-00041", longBook)
        f = OpenAs(0, district:=True)
        Run(Sub()
                Enter(f.txtBook_Id, longBook)
                Assert.Equal(longBook & "-00042", f.txtBill_no.Text)
                Assert.Equal("2", f.txtcount.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BarcodeButtonMakesAnEan13Code()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Dim made = Run(Function()
                           f.Button4.PerformClick()
                           Return f.txtBar_Code.Text
                       End Function)
        Assert.Matches("^\d{13}$", made)
        ' Worked example of the EAN-13 check. The first 12 digits are weighted 1, 3, 1, 3 from the
        ' first. A sum of 87 gives (10 - 7) Mod 10 = 3, and a sum of 90 gives 0.
        Dim sum = Enumerable.Range(0, 12).Sum(Function(i) Val(made(i)) * If(i Mod 2 = 0, 1, 3))
        Assert.Equal((10 - sum Mod 10) Mod 10, Val(made(12)))
    End Sub

    <Fact>
    Public Sub PlaceAddedInThePlaceListAppearsInTheList()
        Dim f = OpenAs(2)
        Dim list As Frm_Location_ForCheck = Nothing
        ' Button3 opens the place list. An added place appears there as an item ending in two
        ' spaces and its name.
        Dialogs(Sub() f.Button3.PerformClick(),
                Sub(p)
                    list = CType(p, Frm_Location_ForCheck)
                    list.txtLocat_nm.Text = Clinic
                    list.BtnAdd.PerformClick()
                    Assert.Contains(list.LstPlace.Items.Cast(Of String)(), Function(i) i.EndsWith("  " & Clinic))
                    list.Close()
                End Sub)
        ' Proves the dialog really appeared and the callback ran.
        Assert.NotNull(list)
        ' AddNew reloads the places, and the level-2 list must now end with the new clinic.
        Run(Sub() f.BtnAddNew.PerformClick())
        Assert.EndsWith("|" & Clinic, Places(f))
    End Sub

    <Fact>
    Public Sub AddNewClearsTheFormAndCloseClosesIt()
        Dim f = Open(Of Frm_Check)("New", "Antenatal visit")
        Run(Sub()
                Enter(f.txtBook_Id, Book)
                f.txt_Weight.Text = "60"
                ' Set beforehand, so the test can show that AddNew clears the edit flag.
                AllUser.EditActive = True
                f.BtnAddNew.PerformClick()
                Assert.Equal({"", "", "", "", "0"}, {f.txtBook_Id.Text, f.txtName.Text, f.txtBar_Code.Text, f.txtBill_no.Text, f.txt_Weight.Text})
                Assert.False(AllUser.EditActive)
                f.Button6.PerformClick()
                ' Button6 closes the form, taking it out of the open forms.
                Assert.DoesNotContain(f, Application.OpenForms.Cast(Of Form)())
            End Sub)
    End Sub
End Class
