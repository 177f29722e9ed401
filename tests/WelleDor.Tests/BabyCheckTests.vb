Imports System.Reflection
Imports WelleDor

''' <summary>Frm_baby_Check, the baby's postnatal check, and its baby picker FrmBaby_item.</summary>
Public Class BabyCheckTests
    Implements IDisposable

    ' The form numbers a check from character 14 of its Bill_no: book ids of 12 characters.
    Const One = "BBT-ONE-0001", Twins = "BBT-TWO-0002"
    ''' <summary>
    ''' The text the form saves as a condition's name when its combo is at index 1 (code b). The
    ''' save test reads it back from eyes in both tables, and the reopen test reads it from
    ''' txtNavel.
    ''' </summary>
    Const Abnormal = "ຜິດປົກກະຕິ"

    ''' <summary>
    ''' Clean runs first, so rows left behind by an earlier run cannot collide with the inserts.
    ''' Book One gets one baby and Twins gets two. Each birth date is the one the reopened form
    ''' shows in DT_Birth.
    ''' </summary>
    Public Sub New()
        Clean()
        Db.Exec("INSERT INTO AP_Books (Bill_no, Cust_nm, Bar_Code, Mobile1, Vl_Id, Birth_Date) VALUES" &
                " (@p1, 'Mother One', '8810000000017', '020 1', '010101', '2026-12-01'), (@p2, 'Mother Two', '8810000000031', '020 2', '010101', '2026-12-02')", One, Twins)
        ' Baby_ID is built in SQL as the book id plus .01 or .02, the id the tests type into
        ' txtbaby_id. Both twins share Brith_no BBT-B2 and differ only in id, barcode, name and
        ' time.
        Db.Exec("INSERT INTO AP_Brith_Data_list (Baby_ID, Brith_no, Book_id, Bar_Code, Bar_Code_Baby, M_Name, Baby_Name, B_Date, B_Time) VALUES" &
                " (@p1 || '.01', 'BBT-B1', @p1, '8810000000017', '8810000000024', 'Mother One', 'Baby One', '2026-12-01', '10:00')," &
                " (@p2 || '.01', 'BBT-B2', @p2, '8810000000031', '8810000000048', 'Mother Two', 'Twin A', '2026-12-02', '08:00')," &
                " (@p2 || '.02', 'BBT-B2', @p2, '8810000000031', '8810000000055', 'Mother Two', 'Twin B', '2026-12-02', '08:10')", One, Twins)
    End Sub

    ''' <summary>
    ''' Screens are closed before the seed rows go, and Clean is the same routine the constructor
    ''' runs. xUnit makes a new instance for each test, so every test starts from fresh rows.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        Clean()
    End Sub

    Private Sub Clean()
        ' Rows that reach a book through Book_id are removed before the books themselves. A DELETE
        ' that matches nothing does no harm, which lets the constructor call this on a clean
        ' database.
        For Each t In {"AP_Baby_Check_list", "AP_Baby_Check", "AP_Brith_Data_list"}
            Db.Exec("DELETE FROM " & t & " WHERE Book_id IN (@p1, @p2)", One, Twins)
        Next
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no IN (@p1, @p2)", One, Twins)
    End Sub

    ' Types the text into the box and presses Enter (inside Run).
    Private Sub Enter(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        Press(box)
    End Sub

    ''' <summary>
    ''' Opens the form with the "New" command. The reopen test passes "Open saved" and a bill number
    ''' to get a saved check instead.
    ''' </summary>
    Private Function NewCheck() As Frm_baby_Check
        Return Open(Of Frm_baby_Check)("New", "Baby check")
    End Function

    <Fact>
    Public Sub BookWithOneBabyFillsMotherBabyAndNumber()
        Dim f = NewCheck()
        ' A book with no birth date fills the form all the same.
        Db.Exec("UPDATE AP_Books SET Birth_Date = NULL WHERE Bill_no = @p1", One)
        Run(Sub()
                Enter(f.txtBook_Id, One)
                ' The book's id, code and mother fill the form, and so does its only baby. The
                ' bill number is the book id plus -00001, because no check of this book has been
                ' saved yet.
                Assert.Equal({"Mother One", "8810000000017", One & ".01", "Baby One", "8810000000024", One & "-00001"},
                             {f.txtName.Text, f.txtBar_Code.Text, f.txtbaby_id.Text, f.txt_Baby_Name.Text, f.txtBaby_Barcode.Text, f.txtBill_no.Text})
                ' With a single baby, the picking list stays hidden.
                Assert.False(f.GroupBox1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub BookWithTwoBabiesListsBothAndLoadsThePickedRow()
        Dim f = NewCheck()
        Run(Sub()
                Enter(f.txtBook_Id, Twins)
                ' Two babies show the list instead of loading one. Rows counts the header row, so
                ' 3 means header plus two babies.
                Assert.True(f.GroupBox1.Visible)
                Assert.Equal(3, f.FG2.Rows)
                Assert.Equal("", f.txtbaby_id.Text)
                ' The twins share a birth number, which is all the list is ordered by, so their rows come in either order.
                ClickRow(f.FG2, RowOf(f.FG2, 4, Twins & ".02"))
                ' A single click only selects a row. Button5 loads the selected baby into the
                ' form.
                f.Button5.PerformClick()
                Assert.Equal(Twins & ".02", f.txtbaby_id.Text)
                Assert.Equal("Twin B", f.txt_Baby_Name.Text)
                ' The third argument makes this a double-click, which loads the baby without
                ' Button5.
                ClickRow(f.FG2, RowOf(f.FG2, 4, Twins & ".01"), True)
                Assert.Equal(Twins & ".01", f.txtbaby_id.Text)
                Assert.Equal("8810000000048", f.txtBaby_Barcode.Text)
                ' Button3 hides the list again.
                f.Button3.PerformClick()
                Assert.False(f.GroupBox1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub MotherBarcodeBabyIdBabyBarcodeAndPickerEachFindTheBaby()
        Dim f = NewCheck()
        ' Each route starts from a cleared form and must land on the same baby. Nothing is saved
        ' in between, so the number stays -00001 every time.
        Dim found = Sub(how As Action)
                        Run(Sub() f.BtnAddNew.PerformClick())
                        how()
                        Run(Sub()
                                Assert.Equal({One & ".01", "Baby One", "Mother One", One & "-00001"}, {f.txtbaby_id.Text, f.txt_Baby_Name.Text, f.txtName.Text, f.txtBill_no.Text})
                            End Sub)
                    End Sub
        found(Sub() Run(Sub() Enter(f.txtBar_Code, "8810000000017")))
        found(Sub() Run(Sub() Enter(f.txtbaby_id, One & ".01")))
        found(Sub() Run(Sub() Enter(f.txtBaby_Barcode, "8810000000024")))
        ' In the picker's grid, column 3 is searched for the baby id. The test asserts that column
        ' 1 of that row holds the book id, and a double-click picks the baby.
        found(Sub() Dialogs(Sub() f.Button2.PerformClick(),
                            Sub(picker)
                                Dim fg = DirectCast(picker, FrmBaby_item).Fg
                                Dim row = RowOf(fg, 3, One & ".01")
                                Assert.Equal(One, fg.TextMatrix(row, 1))
                                ClickRow(fg, row, True)
                            End Sub))
        ' Closing the picker picks nothing.
        Run(Sub() f.BtnAddNew.PerformClick())
        ' Button1 closes the picker without choosing, so the book box stays empty.
        Dialogs(Sub() f.Button2.PerformClick(), Sub(picker) DirectCast(picker, FrmBaby_item).Button1.PerformClick())
        Run(Sub() Assert.Equal("", f.txtBook_Id.Text))
        ' A code of no book, after a book was found, finds no baby.
        Run(Sub()
                ' A barcode with no book, typed after a book was found, must clear the book id.
                ' The typed code stays in its box.
                Enter(f.txtBook_Id, One)
                Enter(f.txtBar_Code, "8810000000099")
                Assert.Equal({"", "8810000000099"}, {f.txtBook_Id.Text, f.txtBar_Code.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub ConditionCombosGiveCodesAndCommentBoxesAndWeightIsGrouped()
        Dim f = NewCheck()
        Run(Sub()
                ' Each triple is a combo, its code box and its comment box. Index 1 gives code b
                ' and shows the comment box. Going back to index 0 gives a, hides the box and
                ' empties it, so a note typed for index 1 does not survive.
                For Each pair In {Tuple.Create(f.txtBaby_State, f.txtBaby_State_id, f.txtBaby_State_Comment), Tuple.Create(f.txtEyes, f.txtEyes_ID, f.txtEyes_Comment),
                                  Tuple.Create(f.txtNavel, f.txtNavel_id, f.txtNavel_Comment), Tuple.Create(f.txtUrine, f.txtUrine_id, f.txtUrine_Comment),
                                  Tuple.Create(f.txtExcrements, f.txtExcrements_Id, f.txtExcrements_Comment)}
                    pair.Item1.SelectedIndex = 1
                    Assert.Equal("b", pair.Item2.Text)
                    Assert.True(pair.Item3.Visible)
                    pair.Item3.Text = "note"
                    pair.Item1.SelectedIndex = 0
                    Assert.Equal("a", pair.Item2.Text)
                    Assert.False(pair.Item3.Visible)
                    Assert.Equal("", pair.Item3.Text)
                Next
                Dim codes = ""
                ' The four items of this combo map by index to codes a to d. After index 3 its
                ' comment box is visible.
                For i = 0 To 3
                    f.txtMother_Powdered.SelectedIndex = i
                    codes &= f.txtMother_Powdered_ID.Text
                Next
                Assert.Equal("abcd", codes)
                Assert.True(f.txtMother_Powdered_Com.Visible)
                ' Setting the text regroups the digits: 3250 shows as 3,250.
                f.txtWeight.Text = "3250"
                Assert.Equal("3,250", f.txtWeight.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheVisitAndTheBooksLastCheck()
        Dim f = NewCheck()
        Run(Sub()
                Enter(f.txtBook_Id, One)
                Type(f.txtWeight, "3250")
                Assert.Equal("3,250", f.txtWeight.Text)
                f.txtEyes.SelectedIndex = 1
                f.txtEyes_Comment.Text = "red"
                ' Index 2 of this combo gives code c, as read back from mother_powdered_id.
                f.txtMother_Powdered.SelectedIndex = 2
            End Sub)
        Assert.Equal({"Save complete!"}, Messages(Sub() f.BtnSave.PerformClick()))
        ' Exactly one check row is written, numbered -00001 for the book.
        Dim row = Db.Rows("SELECT * FROM AP_Baby_Check_list WHERE Bill_no = @p1", One & "-00001").Single()
        Assert.Equal(One & ".01", row("baby_id"))
        ' The list table stores the weight as the number 3250, even though the box showed 3,250.
        Assert.Equal(3250D, row("weight"))
        ' Untouched combos save code a. Eyes saves code b, the Abnormal name and the typed
        ' comment.
        Assert.Equal({"a", "b", Abnormal, "red", "a", "c"}, {row("baby_state_id"), row("eyes_id"), row("eyes"), row("eyes_com"), row("navel_id"), row("mother_powdered_id")})
        ' The admin's place: the central hospital (Locat_ID 1) and its first centre.
        Assert.Equal({"1", "ໂຮງໝໍສູນກາງ", "H01", "0", "WD01"}, {row("place_id").ToString, row("place"), row("health_service_id"), row("moving_service_id").ToString, row("office")})
        ' The book's last check is kept here, found by book and office. Its weight stays the
        ' grouped text 3,250.
        Dim last = Db.Rows("SELECT * FROM AP_Baby_Check WHERE Book_id = @p1 AND Office = 'WD01'", One).Single()
        Assert.Equal({One & "-00001", "3,250", Abnormal}, {last("bill_no"), last("weight"), last("eyes")})
    End Sub

    <Fact>
    Public Sub SaveWithoutNameOrBookShowsTheFormsMessageAndWritesNothing()
        Dim f = NewCheck()
        ' The name is checked before the book, so with both empty only the name message shows.
        Assert.Equal({"ກະລຸນາເລືອກລູກຄ້າກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        Run(Sub() f.txtName.Text = "Mother One")
        Assert.Equal({"ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        ' Neither failed save may leave a row.
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM AP_Baby_Check_list WHERE M_Name = 'Mother One'"))
    End Sub

    <Fact>
    Public Sub SavedCheckOpensFromTheMainWindowAndSavesAgain()
        Dim f = NewCheck()
        Run(Sub()
                Enter(f.txtBook_Id, Twins)
                ClickRow(f.FG2, RowOf(f.FG2, 4, Twins & ".02"), True)
                f.txtWeight.Text = "2900"
                f.txtNavel.SelectedIndex = 1
            End Sub)
        Messages(Sub() f.BtnSave.PerformClick())
        ' Opening by bill number gives a new form instance loaded from the saved row.
        Dim g = Open(Of Frm_baby_Check)("Open saved", "Baby check", Twins & "-00001")
        Run(Sub()
                Assert.NotSame(f, g)
                Assert.Equal(Twins & "-00001", g.txtBill_no.Text)
                ' The birth date 2026-12-02 shows as 02/12/2026, day first.
                Assert.Equal({Twins & ".02", "Twin B", "Mother Two", "2,900", Abnormal, "b", "02/12/2026"},
                             {g.txtbaby_id.Text, g.txt_Baby_Name.Text, g.txtName.Text, g.txtWeight.Text, g.txtNavel.Text, g.txtNavel_id.Text, g.DT_Birth.Text})
                g.txtWeight.Text = "3100"
            End Sub)
        Assert.Equal({"Save complete!"}, Messages(Sub() g.BtnSave.PerformClick()))
        Dim rows = Db.Rows("SELECT * FROM AP_Baby_Check_list WHERE Book_id = @p1", Twins)
        ' Saving a reopened check replaces its row rather than adding one: still a single row,
        ' -00001, now with weight 3100.
        Assert.Equal({Twins & "-00001"}, rows.Select(Function(r) r("bill_no")))
        Assert.Equal({3100D, "b"}, {rows(0)("weight"), rows(0)("navel_id")})
        ' The last-check table's weight follows as the grouped text 3,100.
        Assert.Equal("3,100", Db.Scalar("SELECT Weight FROM AP_Baby_Check WHERE Book_id = @p1", Twins))
        ' A weight that can't be read stops the save before the saved visit is deleted.
        Assert.ThrowsAny(Of Exception)(Sub() Messages(Sub()
                                                          g.txtWeight.Text = ""
                                                          g.BtnSave.PerformClick()
                                                      End Sub))
        ' The list row still holds 3100 after the failed save.
        Assert.Equal(3100D, Db.Scalar("SELECT Weight FROM AP_Baby_Check_list WHERE Book_id = @p1", Twins))
    End Sub

    <Fact>
    Public Sub AddNewClearsTheFormAndCloseClosesIt()
        Dim f = NewCheck()
        Run(Sub()
                Enter(f.txtBook_Id, Twins)
                f.txtWeight.Text = "3000"
                f.txtEyes.SelectedIndex = 1
                f.BtnAddNew.PerformClick()
                ' AddNew empties the texts, resets the weight to 0 and the eye code to a, and
                ' hides the list.
                Assert.Equal({"", "", "", "", "0", "a"}, {f.txtBook_Id.Text, f.txtName.Text, f.txtBill_no.Text, f.txtBar_Code.Text, f.txtWeight.Text, f.txtEyes_ID.Text})
                Assert.False(f.GroupBox1.Visible)
                ' Button6 closes the form, which disposes it.
                f.Button6.PerformClick()
                Assert.True(f.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChecksAreNumberedOnWithinTheirBook()
        Dim f = NewCheck()
        ' The first saved check of One is -00002's predecessor, -00001.
        Run(Sub() Enter(f.txtBook_Id, One))
        Messages(Sub() f.BtnSave.PerformClick())
        Run(Sub()
                f.BtnAddNew.PerformClick()
                Enter(f.txtBook_Id, One)
                ' The next number comes from the saved rows of the book: one saved gives -00002.
                Assert.Equal(One & "-00002", f.txtBill_no.Text)
            End Sub)
        Messages(Sub() f.BtnSave.PerformClick())
        Assert.Equal(2L, Db.Scalar("SELECT count(*) FROM AP_Baby_Check_list WHERE Book_id = @p1", One))
        ' The counter is read as a number: after -00009 comes -00010; another book starts at 1.
        Db.Exec("UPDATE AP_Baby_Check_list SET Bill_no = @p1 WHERE Bill_no = @p2", One & "-00009", One & "-00002")
        Run(Sub()
                Enter(f.txtBook_Id, One)
                Assert.Equal(One & "-00010", f.txtBill_no.Text)
                Enter(f.txtBook_Id, Twins)
                ' Twins has no saved check, so its count starts at -00001.
                Assert.Equal(Twins & "-00001", f.txtBill_no.Text)
            End Sub)
    End Sub
End Class
