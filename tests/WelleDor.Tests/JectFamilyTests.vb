Imports System.Reflection
Imports WelleDor

''' <summary>Frm_Ject (tetanus doses) and Frm_family_plane (family-planning visits), from the main window.</summary>
Public Class JectFamilyTests
    Implements IDisposable

    ''' <summary>
    ''' Eight-character book numbers. The constructor builds each fixture book's name and barcode
    ''' from them.
    ''' </summary>
    Private Const Book As String = "JT800001"
    Private Const Book2 As String = "JT800002"
    ''' <summary>
    ''' The bill number a first family-planning visit of Book gets: the book followed by -00001,
    ''' with no JT part.
    ''' </summary>
    Private Const Saved As String = "JT800001-00001"
    Private Const Done As String = "Save complete!"

    ''' <summary>
    ''' Each book gets a name made of a fixed prefix plus the book id, and a barcode of 88 plus the
    ''' book id, which the find tests type.
    ''' </summary>
    Public Sub New()
        Dispose()
        For Each b In {Book, Book2}
            Db.Exec("INSERT INTO AP_Books (Bill_no, Book_id, Cust_nm, Bar_Code, Mobile1, Vl_Id) VALUES (@p1, 'WD01', @p2, @p3, '020 5555', '010101')",
                    b, "ນາງ " & b, "88" & b)
        Next
    End Sub

    ''' <summary>
    ''' Deletes rows for both book ids from the three visit tables, then from AP_Books.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        For Each t In {"AP_Ject_list", "AP_Ject", "AP_Family_plane"}
            Db.Exec("DELETE FROM " & t & " WHERE Book_id IN (@p1, @p2)", Book, Book2)
        Next
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no IN (@p1, @p2)", Book, Book2)
    End Sub

    ''' <summary>Presses Enter in a box, as the keyboard does.</summary>
    Private Sub Enter(ByVal box As TextBox)
        Press(box)
    End Sub

    ''' <summary>
    ''' Reads only Book's dose lines, ordered by bill number.
    ''' </summary>
    Private Function Doses() As List(Of Dictionary(Of String, Object))
        Return Db.Rows("SELECT Bill_no, TimeTh, Inject_By, Place, M_Nm, VL_ID, Office FROM AP_Ject_list WHERE Book_id = @p1 ORDER BY Bill_no", Book)
    End Function

    <Fact>
    Public Sub JectRecordsADoseFromThePickedBookAndUpdatesItFromTheGrid()
        ' The FrmCustomer_item picker is filtered to the book, and a double click on its first row
        ' fills the form. The first dose of a book is numbered book-JT00001.
        Dim f = Open(Of Frm_Ject)("New", "Tetanus doses")
        Dialogs(Sub() f.Button2.PerformClick(),
                Sub(picker)
                    Dim p = DirectCast(picker, FrmCustomer_item)
                    p.txtFind.Text = Book
                    ClickRow(p.Fg, 1, True)
                End Sub)
        Run(Sub()
                Assert.Equal("ນາງ " & Book, f.txtCust_ID.Text)
                ' The village name comes from the book's Vl_Id 010101.
                Assert.Equal("ບ້ານໂພນໄຊ", f.txtVL_Nm.Text)
                Assert.Equal(Book & "-JT00001", f.txtBill_no.Text)
                ' Index 1 is dose 1. Index 0 is the placeholder that Save refuses.
                f.txt_TimeTh.SelectedIndex = 1
                f.txt_Place.SelectedIndex = 1
                f.txt_Inject_By.Text = "Dr A"
            End Sub)
        Assert.Equal({Done}, Messages(Sub() f.BtnSave.PerformClick()))
        ' One save writes a header row in AP_Ject for the book and customer, and one dose line in
        ' AP_Ject_list.
        Assert.Equal(1L, CLng(Db.Scalar("SELECT count(*) FROM AP_Ject WHERE Book_id = @p1 AND Cust_id = @p2", Book, "ນາງ " & Book)))
        Dim d = Doses().Single()
        Assert.Equal({Book & "-JT00001", "1", "ໂຮງໝໍແຂວງ", "010101", "WD01"}, {CStr(d("bill_no")), CStr(d("timeth")), CStr(d("place")), CStr(d("vl_id")), CStr(d("office"))})

        ' Found again by its barcode, the grid lists the dose; a double-click opens it and Save updates it.
        Run(Sub()
                f.txtBar_Code.Text = "88" & Book
                Enter(f.txtBar_Code)
                ' Found again, the book is offered JT00002 as its next number, while the grid
                ' (header plus one line) lists the saved dose.
                Assert.Equal(Book & "-JT00002", f.txtBill_no.Text)
                Assert.Equal(2, f.FG.Rows)
                Assert.Equal(Book & "-JT00001", f.FG.TextMatrix(1, 1))
                ' The place is changed before the double click so the check below shows that the
                ' dose's own place was reloaded.
                f.txt_Place.SelectedIndex = 0
                ClickRow(f.FG, 1, True)
                Assert.Equal(Book & "-JT00001", f.txtBill_no.Text)
                Assert.Equal("Dr A", f.txt_Inject_By.Text)
                Assert.Equal("ໂຮງໝໍແຂວງ", f.txt_Place.Text)
                f.txt_TimeTh.SelectedIndex = 2
                f.txt_Inject_By.Text = "Dr B"
            End Sub)
        Assert.Equal({Done}, Messages(Sub() f.BtnSave.PerformClick()))
        ' Saving an opened dose updates it: there is still one line, now dose 2 by Dr B, and still
        ' one header row.
        d = Doses().Single()
        Assert.Equal({"2", "Dr B"}, {CStr(d("timeth")), CStr(d("inject_by"))})
        Assert.Equal(1L, CLng(Db.Scalar("SELECT count(*) FROM AP_Ject WHERE Book_id = @p1", Book)))
    End Sub

    <Fact>
    Public Sub JectSaveNeedsNameBookAndADoseFromOneToSix()
        ' Save checks the name, then the book, then that a dose number was chosen. The list is a
        ' placeholder at index 0 followed by 1 to 6, and index 6 is saved as 6.
        Dim f = Open(Of Frm_Ject)("New", "Tetanus doses")
        Assert.Equal({"ກະລຸນາເລືອກລູກຄ້າກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        Run(Sub() f.txtCust_ID.Text = "ນາງ " & Book)
        Assert.Equal({"ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        Run(Sub()
                f.txtBook_Id.Text = Book
                Enter(f.txtBook_Id)
                Assert.Equal({"ເລືອກ", "1", "2", "3", "4", "5", "6"}, f.txt_TimeTh.Items.Cast(Of String)())
                Assert.Equal(0, f.txt_TimeTh.SelectedIndex)
            End Sub)
        Assert.Equal({"ກະລຸນາເລືອກລຳດັບເຂັມກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        ' Nothing is written while any check fails.
        Assert.Empty(Doses())
        Run(Sub() f.txt_TimeTh.SelectedIndex = 6)
        Assert.Equal({Done}, Messages(Sub() f.BtnSave.PerformClick()))
        Assert.Equal("6", Doses().Single()("timeth").ToString)
    End Sub

    <Fact>
    Public Sub JectNumbersDosesPerBookAndOfficeAcrossTheDigits()
        ' Numbering takes the highest number of this book in this office plus one. JT00009 in WD01
        ' gives JT00010, crossing into two digits, while JT00030 of office XX99 is ignored and the
        ' grid lists only the WD01 line.
        Db.Exec("INSERT INTO AP_Ject_list (Bill_no, Bill_Dt, Book_id, TimeTh, VL_ID, Office) VALUES (@p1, CURRENT_DATE, @p2, 1, '010101', 'WD01'), (@p3, CURRENT_DATE, @p2, 2, '010101', 'XX99')",
                Book & "-JT00009", Book, Book & "-JT00030")
        Dim f = Open(Of Frm_Ject)("New", "Tetanus doses")
        Run(Sub()
                f.txtBook_Id.Text = Book
                Enter(f.txtBook_Id)
                Assert.Equal(Book & "-JT00010", f.txtBill_no.Text)
                Assert.Equal(2, f.FG.Rows)
                f.txt_TimeTh.SelectedIndex = 2
            End Sub)
        Messages(Sub() f.BtnSave.PerformClick())
        Run(Sub()
                ' After the save, the next number is JT00011 and the grid holds two dose lines.
                Assert.Equal(Book & "-JT00011", f.txtBill_no.Text)
                Assert.Equal(3, f.FG.Rows)
                ' Another book starts at 1; an unknown book clears the form.
                f.txtBook_Id.Text = Book2
                Enter(f.txtBook_Id)
                Assert.Equal(Book2 & "-JT00001", f.txtBill_no.Text)
                ' JT899999 matches no book, so the fields clear and the number loses its book
                ' prefix, becoming -JT00001.
                f.txtBook_Id.Text = "JT899999"
                Enter(f.txtBook_Id)
                Assert.Equal({"", "", "-JT00001"}, {f.txtBook_Id.Text, f.txtCust_ID.Text, f.txtBill_no.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub JectBarcodeButtonMakesAnUnusedEan13()
        ' Button4 puts a 13-digit code in the barcode box. Digits at odd positions weigh 3 and the
        ' others 1, and the last digit tops the sum up to a multiple of 10. For example,
        ' 123456789012 sums to 92, so the code ends in 8. The outer Mod 10 turns a top-up of 10
        ' into 0.
        Dim f = Open(Of Frm_Ject)("New", "Tetanus doses")
        Dim code = Run(Function()
                           f.Button4.PerformClick()
                           Return f.txtBar_Code.Text
                       End Function)
        Assert.Matches("^\d{13}$", code)
        Dim sum = Enumerable.Range(0, 12).Sum(Function(i) Val(code(i)) * If(i Mod 2 = 1, 3, 1))
        Assert.Equal((10 - sum Mod 10) Mod 10, Val(code(12)))
        ' The generated code is not yet on any book.
        Assert.Equal(0L, CLng(Db.Scalar("SELECT count(*) FROM AP_Books WHERE Bar_Code = @p1", code)))
    End Sub

    <Fact>
    Public Sub JectThirdPlaceShowsHealthCentresAndFourthTheFreePlace()
        ' The place id is the item index plus one. Index 2 shows the health-centre combo, index 3
        ' shows the free-text place, and index 0 hides both.
        Dim f = Open(Of Frm_Ject)("New", "Tetanus doses")
        Run(Sub()
                f.txt_Place.SelectedIndex = 2
                Assert.Equal("3", f.txt_Place_ID.Text)
                Assert.True(f.Cmb_Health.Visible AndAlso f.Label13.Visible)
                Assert.False(f.txtLocat.Visible)
                f.txt_Place.SelectedIndex = 3
                Assert.Equal("4", f.txt_Place_ID.Text)
                Assert.True(f.txtLocat.Visible AndAlso f.Label14.Visible)
                Assert.False(f.Cmb_Health.Visible)
                f.txt_Place.SelectedIndex = 0
                Assert.False(f.txtLocat.Visible OrElse f.Cmb_Health.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub FamilyPlaneSavesTheTickedMethodsAndCounsellingAndOpensTheVisitAgain()
        ' Before a book is chosen, the number is just -00001, and Save refuses with the same
        ' message Frm_Ject gives for a missing book.
        Dim f = Open(Of Frm_family_plane)("New", "Family planning")
        Assert.Equal("-00001", Run(Function() f.txtBill_no.Text))
        Assert.Equal({"ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        Run(Sub()
                f.txtBook_Id.Text = Book
                Enter(f.txtBook_Id)
                Assert.Equal({"ນາງ " & Book, "88" & Book, Saved}, {f.txtName.Text, f.txtBar_Code.Text, f.txtBill_no.Text})
                f.txt_dt.Value = New Date(2026, 3, 4)
                ' Ticking a method fills its id with 1 and its quantity with 0, and the quantity
                ' can then be typed.
                f.Chk1.Checked = True
                Assert.Equal({"1", "0"}, {f.txtid1.Text, f.txtqty1.Text})
                f.txtqty1.Text = "10"
                f.chk5.Checked = True
                f.txtqty5.Text = "1"
                f.txtPlace.SelectedIndex = 1
                f.txtrematk.Text = "r1"
            End Sub)
        Assert.Equal({Done}, Messages(Sub() f.BtnSave.PerformClick()))
        ' The unticked method 2 is stored as 0 and 0. Place index 1 is stored as id 2 together
        ' with its name.
        Dim r = Db.Rows("SELECT * FROM AP_Family_plane WHERE Book_id = @p1", Book).Single()
        Assert.Equal({Saved, "1", "10", "1", "1", "0", "0", "2", "ແພດບໍລິການຢູ່ບ້ານ", "WD01", "ນາງ " & Book},
                     {"bill_no", "txtid1", "txtqty1", "txtid5", "txtqty5", "txtid2", "txtqty2", "plne_id", "plane_nm", "office", "m_name"}.Select(Function(c) CStr(r(c))))

        ' Open saved reads the visit back from AP_Family_plane.
        Dim g = Open(Of Frm_family_plane)("Open saved", "Family planning", Saved)
        ' Open saved gives a second form instance, filled from the stored visit, with its bill box
        ' disabled.
        Run(Sub()
                Assert.NotSame(f, g)
                Assert.Equal({Saved, Book, "88" & Book, "ນາງ " & Book, "ແພດບໍລິການຢູ່ບ້ານ", "r1"},
                             {g.txtBill_no.Text, g.txtBook_Id.Text, g.txtBar_Code.Text, g.txtName.Text, g.txtPlace.Text, g.txtrematk.Text})
                Assert.Equal(New Date(2026, 3, 4), g.txt_dt.Value.Date)
                Assert.False(g.txtBill_no.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddNewClearsAndCloseClosesBothForms()
        ' These rows stand for an earlier tetanus visit, which Open saved finds by book number.
        ' AddNew on Frm_Ject empties the bill number, while on Frm_family_plane it resets it to
        ' -00001.
        Db.Exec("INSERT INTO AP_Ject (Book_id, Bill_Dt, Cust_id, VL_ID, Mobile, Office) VALUES (@p1, CURRENT_DATE, @p2, '010101', '020 5555', 'WD01')", Book, "ນາງ " & Book)
        Db.Exec("INSERT INTO AP_Ject_list (Bill_no, Bill_Dt, Book_id, TimeTh, VL_ID, Office) VALUES (@p1, CURRENT_DATE, @p2, 1, '010101', 'WD01')", Book & "-JT00001", Book)
        Dim j = Open(Of Frm_Ject)("Open saved", "Tetanus doses", Book)
        Run(Sub()
                Assert.Equal({Book, "ນາງ " & Book, "ບ້ານໂພນໄຊ"}, {j.txtBook_Id.Text, j.txtCust_ID.Text, j.txtVL_Nm.Text})
                Assert.Equal(2, j.FG.Rows)
                j.BtnAddNew.PerformClick()
                Assert.Equal({"", "", "", ""}, {j.txtBook_Id.Text, j.txtCust_ID.Text, j.txtVL_Nm.Text, j.txtBill_no.Text})
                Assert.Equal("", j.FG.TextMatrix(1, 1))
                j.Button6.PerformClick()
                Assert.True(j.IsDisposed)
            End Sub)
        Dim f = Open(Of Frm_family_plane)("New", "Family planning")
        Run(Sub()
                f.txtBook_Id.Text = Book
                Enter(f.txtBook_Id)
                f.BtnAddNew.PerformClick()
                Assert.Equal({"", "", "", "-00001"}, {f.txtBook_Id.Text, f.txtName.Text, f.txtBar_Code.Text, f.txtBill_no.Text})
                f.Button6.PerformClick()
                Assert.True(f.IsDisposed)
            End Sub)
    End Sub
End Class
