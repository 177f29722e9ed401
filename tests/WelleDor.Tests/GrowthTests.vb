Imports System.Reflection
Imports WelleDor

''' <summary>Growth: Frm_baby_Chart's measurements and the two charts that plot them.</summary>
Public Class GrowthTests
    Implements IDisposable

    ' A book with one baby (GRW-1), and a book with twins (GRW-2), born on 10 Jan 2026.
    Public Sub New()
        ' Clearing first means each test starts from only the rows inserted here, even after a run
        ' that stopped before Dispose.
        Dispose()
        Db.Exec("INSERT INTO AP_Books (Bill_no, Book_id, Cust_nm, Bar_Code, Vl_Id, Baby_Name, Birth_Date, Mobile1) VALUES" &
                " ('GRW-1', 'WD01', 'Mother One', 'GRWBC1', '010101', 'Baby One', '2026-01-10', '020 1')," &
                " ('GRW-2', 'WD01', 'Mother Two', 'GRWBC2', '010101', 'Twin', '2026-01-10', '020 2')")
        ' The children are these birth rows. GRW-1 has one and GRW-2 has two, and each has its own
        ' Baby_ID and baby barcode for the find tests to look up.
        Db.Exec("INSERT INTO AP_Brith_Data_list (Baby_ID, Brith_no, Book_id, Bar_Code, Bar_Code_Baby, M_Name, Baby_Name, B_Date) VALUES" &
                " ('GRW-1.01', 'GRWB1', 'GRW-1', 'GRWBC1', 'GRWBB1', 'Mother One', 'Baby One', '2026-01-10')," &
                " ('GRW-2.01', 'GRWB2', 'GRW-2', 'GRWBC2', 'GRWBB21', 'Mother Two', 'Twin A', '2026-01-10')," &
                " ('GRW-2.02', 'GRWB3', 'GRW-2', 'GRWBC2', 'GRWBB22', 'Mother Two', 'Twin B', '2026-01-10')")
    End Sub

    ''' <summary>
    ''' The constructor also calls this, so it runs when there is nothing to delete. Screens close
    ''' before their rows go, and chart rows, children and books are deleted in that order.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        Db.Exec("DELETE FROM AP_Baby_Chart WHERE Baby_ID LIKE 'GRW-%'")
        Db.Exec("DELETE FROM AP_Brith_Data_list WHERE Book_id LIKE 'GRW-%'")
        Db.Exec("DELETE FROM AP_Books WHERE Bill_no LIKE 'GRW-%'")
    End Sub

    ''' <summary>
    ''' Adds a measurement taken a number of days after the fixed 10 Jan 2026 birth date, so days is
    ''' the age the charts convert. For example, 90 gives a DT_in of 10 Apr 2026. Book_id is always
    ''' GRW-1, even for a twin's row.
    ''' </summary>
    Private Sub Chart(ByVal baby As String, ByVal days As Integer, ByVal weight As Integer, ByVal height As Integer)
        Db.Exec("INSERT INTO AP_Baby_Chart (DT_in, Birth_Date, Book_id, Baby_ID, Weight, Height) VALUES (@p1, '2026-01-10', 'GRW-1', @p2, @p3, @p4)",
                New Date(2026, 1, 10).AddDays(days), baby, weight, height)
    End Sub

    ''' <summary>
    ''' With one child, the book number fills the form directly. With several, the form waits for a
    ''' pick from the twin list, made either by selecting a row and pressing Button5 or by a double
    ''' click.
    ''' </summary>
    <Fact>
    Public Sub FindByBookFillsTheOnlyBabyAndListsTwinsToPick()
        Dim f = Open(Of Frm_baby_Chart)("Growth", "(Measurement)")
        ' A book with no birth date lists its babies all the same.
        Db.Exec("UPDATE AP_Books SET Birth_Date = NULL WHERE Bill_no = 'GRW-2'")
        Run(Sub()
                f.txtBook_Id.Text = "GRW-1"
                Press(f.txtBook_Id, Keys.Enter)
                Assert.Equal({"GRW-1.01", "Baby One", "Mother One", "GRWBC1"}, {f.txtbaby_id.Text, f.txt_Baby_Name.Text, f.txtName.Text, f.txtBar_Code.Text})
                Assert.Equal(New Date(2026, 1, 10), f.Birth_DT.Value.Date)
                f.txtBook_Id.Text = "GRW-2"
                Press(f.txtBook_Id, Keys.Enter)
                ' With two children, GroupBox1 shows FG2 with a header and one row per twin (3
                ' rows), and the child fields stay empty until a twin is picked.
                Assert.True(f.GroupBox1.Visible)
                Assert.Equal("", f.txtbaby_id.Text)
                Assert.Equal(3, f.FG2.Rows)
                ' Row 2 holds the second twin, and Button5 applies the selection.
                ClickRow(f.FG2, 2)
                f.Button5.PerformClick()
                Assert.Equal({"GRW-2.02", "Twin B"}, {f.txtbaby_id.Text, f.txt_Baby_Name.Text})
                ' The pick is the child the chart openers start from.
                Assert.Equal("GRW-2.02", AllUser.SaleID)
                ' Passing True makes the row click itself pick the child, with no Button5.
                ClickRow(f.FG2, 1, True)
                Assert.Equal("GRW-2.01", f.txtbaby_id.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' Each of the three code boxes finds the child: the baby id, the baby barcode, or the book
    ''' barcode. For twins, the book barcode shows the pick list just as the book number does.
    ''' </summary>
    <Fact>
    Public Sub FindByBarcodesBabyIdAndThePicker()
        Dim f = Open(Of Frm_baby_Chart)("Growth", "(Measurement)")
        ' GRW-1.01 gets 12 Jan while its book keeps 10 Jan, so the barcode lookup below shows
        ' which date the form takes.
        Db.Exec("UPDATE AP_Brith_Data_list SET B_Date = '2026-01-12' WHERE Baby_ID = 'GRW-1.01'")
        Run(Sub()
                ' The birth date saved with a measurement is the child's.
                f.txtbaby_id.Text = "GRW-2.02"
                Press(f.txtbaby_id, Keys.Enter)
                Assert.Equal({"GRW-2", "Twin B", "Mother Two"}, {f.txtBook_Id.Text, f.txt_Baby_Name.Text, f.txtName.Text})
                Assert.Equal(New Date(2026, 1, 10), f.Birth_DT.Value.Date)
                f.txtBaby_Barcode.Text = "GRWBB1"
                Press(f.txtBaby_Barcode, Keys.Enter)
                Assert.Equal({"GRW-1", "GRW-1.01"}, {f.txtBook_Id.Text, f.txtbaby_id.Text})
                ' 12 Jan proves the birth date comes from the child's row, not the book's.
                Assert.Equal(New Date(2026, 1, 12), f.Birth_DT.Value.Date)
                ' A code of no book finds no child.
                f.txtBar_Code.Text = "GRWBC9"
                Press(f.txtBar_Code, Keys.Enter)
                ' An unknown code leaves the book box empty but keeps what was typed in the
                ' barcode box.
                Assert.Equal({"", "GRWBC9"}, {f.txtBook_Id.Text, f.txtBar_Code.Text})
                f.txtBar_Code.Text = "GRWBC2"
                Press(f.txtBar_Code, Keys.Enter)
                Assert.Equal(3, f.FG2.Rows)
            End Sub)
        ' Button2 opens the FrmBaby_item picker. The row found by RowOf for column 3 and GRW-2.01
        ' selects that twin's book, and the twin list shows again.
        Dialogs(Sub() f.Button2.PerformClick(),
                Sub(picker)
                    Dim grid = DirectCast(picker, FrmBaby_item).Fg
                    ClickRow(grid, RowOf(grid, 3, "GRW-2.01"), True)
                End Sub)
        Run(Sub()
                Assert.Equal("GRW-2", f.txtBook_Id.Text)
                Assert.True(f.GroupBox1.Visible)
            End Sub)
    End Sub

    ''' <summary>
    ''' Save keeps one AP_Baby_Chart row per child and day. A second save for the same child today
    ''' replaces the first row instead of adding one.
    ''' </summary>
    <Fact>
    Public Sub SaveWritesOneRowPerChildAndDate()
        Dim f = Open(Of Frm_baby_Chart)("Growth", "(Measurement)")
        Dim shown = Messages(Sub()
                                 f.txtBook_Id.Text = "GRW-1"
                                 Press(f.txtBook_Id, Keys.Enter)
                                 f.txtHeight.Text = "60"
                                 Type(f.txtWeight, "5800")
                                 f.BtnSave.PerformClick()
                             End Sub)
        Assert.Equal({"Save complete!"}, shown)
        ' DT_in is today because the date box was left at its default. The birth date comes from
        ' the book.
        Dim row = Db.Rows("SELECT * FROM AP_Baby_Chart WHERE Baby_ID = 'GRW-1.01'").Single()
        Assert.Equal({Date.Today, New Date(2026, 1, 10)}, {row("dt_in"), row("birth_date")})
        Assert.Equal({"GRW-1", "60", "5800", "WD01"}, {row("book_id"), row("height").ToString, row("weight").ToString, row("office")})
        Messages(Sub()
                     f.txtHeight.Text = "61"
                     f.BtnSave.PerformClick()
                 End Sub)
        ' Height reads back as Decimal, hence 61D. A count of 1 shows that the second save
        ' replaced the row.
        Assert.Equal(61D, Db.Scalar("SELECT Height FROM AP_Baby_Chart WHERE Baby_ID = 'GRW-1.01'"))
        Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM AP_Baby_Chart WHERE Baby_ID = 'GRW-1.01'"))
    End Sub

    ''' <summary>
    ''' The checks run in order: an empty name is refused first, then an empty book. No row is
    ''' written either way, and the Baby_ID = '' test also catches a row saved with no child.
    ''' </summary>
    <Fact>
    Public Sub SaveWantsTheMotherAndTheBook()
        Dim f = Open(Of Frm_baby_Chart)("Growth", "(Measurement)")
        Assert.Equal({"ກະລຸນາເລືອກລູກຄ້າກ່ອນ !"}, Messages(Sub() f.BtnSave.PerformClick()))
        Assert.Equal({"ກະລຸນາໃສ່ເລກທີ່ປື້ມກ່ອນ !"}, Messages(Sub()
                                                                  f.txtName.Text = "Mother One"
                                                                  f.BtnSave.PerformClick()
                                                              End Sub))
        Assert.Equal(0L, Db.Scalar("SELECT count(*) FROM AP_Baby_Chart WHERE Baby_ID LIKE 'GRW-%' OR Baby_ID = ''"))
    End Sub

    <Fact>
    Public Sub OpenSavedMeasurementShowsItsValues()
        ' Day 50 after 10 Jan is 1 Mar 2026, the date passed to the opener, so the form finds this
        ' row by child and date. Weight shows with a thousands separator and height shows plain.
        Chart("GRW-1.01", 50, 4900, 57)
        Dim f = Open(Of Frm_baby_Chart)("Growth", "(Open measurement)", "GRW-1.01", "2026-03-01")
        Run(Sub()
                Assert.Equal({"GRW-1", "GRW-1.01", "Mother One", "Baby One", "57", "4,900"},
                             {f.txtBook_Id.Text, f.txtbaby_id.Text, f.txtName.Text, f.txt_Baby_Name.Text, f.txtHeight.Text, f.txtWeight.Text})
                Assert.Equal(New Date(2026, 3, 1), f.txt_dt.Value.Date)
                Assert.Equal(New Date(2026, 1, 10), f.Birth_DT.Value.Date)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddNewClearsTheChildAndCloseCloses()
        ' AddNew empties the child fields, refills the staff box with admin, hides the twin list
        ' and puts the date back to today even after it was set to 2 Feb. Button6 disposes the
        ' form.
        Dim f = Open(Of Frm_baby_Chart)("Growth", "(Measurement)")
        Run(Sub()
                f.txtBook_Id.Text = "GRW-2"
                Press(f.txtBook_Id, Keys.Enter)
                f.txt_dt.Value = New Date(2026, 2, 2)
                f.BtnAddNew.PerformClick()
                Assert.Equal({"", "", "", "", "admin"}, {f.txtBook_Id.Text, f.txtName.Text, f.txtBar_Code.Text, f.txt_Baby_Name.Text, f.txtStff_NmL.Text})
                Assert.False(f.GroupBox1.Visible)
                Assert.Equal(Date.Today, f.txt_dt.Value.Date)
                f.Button6.PerformClick()
                Assert.True(f.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' The weight grid lists only the chosen child, leaving out the GRW-2.01 row. It has one row
    ''' per measurement after the header, with age in months: days 0, 90 and 180 give 0, 3 and 6.
    ''' Markers move right with age and up with weight, from 3.2 kg at 75,499 to 7.4 kg at 174,428.
    ''' </summary>
    <Fact>
    Public Sub WeightChartListsMonthsAndPlacesMarkersByDaysAndKg()
        Chart("GRW-1.01", 0, 3200, 50)
        Chart("GRW-1.01", 90, 5800, 60)
        Chart("GRW-1.01", 180, 7400, 66)
        Chart("GRW-2.01", 10, 9000, 90)
        Dim f = Open(Of FrmHealth)("Growth", "(Weight for age)", "GRW-1.01")
        Run(Sub()
                Assert.Equal(4, f.FG.Rows)
                Assert.Equal({"1|0|3,200", "2|3|5,800", "3|6|7,400"}, Enumerable.Range(1, 3).Select(Function(r) String.Join("|", Enumerable.Range(0, 3).Select(Function(c) f.FG.TextMatrix(r, c)))))
                Assert.Equal({"75,499", "124,446", "174,428"}, Markers(f))
                Assert.Equal({"GRW-1.01", "Baby One"}, {f.Label3.Text, f.Label4.Text})
            End Sub)
    End Sub

    ''' <summary>
    ''' The height chart has its own scale: day 180 sits at left 169 here, against 174 on the weight
    ''' chart. 730 days is exactly two years from 10 Jan 2026, so it shows as month 24.
    ''' </summary>
    <Fact>
    Public Sub HeightChartUsesItsScaleAndBandOffsets()
        Chart("GRW-1.01", 0, 3200, 50)
        Chart("GRW-1.01", 180, 7400, 70)
        Chart("GRW-1.01", 730, 12000, 90)
        Dim f = Open(Of FrmHealth_heigth_for_age_Giels)("Growth", "(Height for age)", "GRW-1.01")
        Run(Sub()
                Assert.Equal({"1|0|50", "2|6|70", "3|24|90"}, Enumerable.Range(1, 3).Select(Function(r) String.Join("|", Enumerable.Range(0, 3).Select(Function(c) f.FG.TextMatrix(r, c)))))
                Assert.Equal({"75,485", "169,349", "457,212"}, Markers(f))
                Assert.Equal({"GRW-1.01", "Baby One"}, {f.Label3.Text, f.Label4.Text})
            End Sub)
    End Sub

    ''' <summary>
    ''' A one-day age already shows as month 1 in the grid. The single expected marker pins two
    ''' things together: its left of 76, one past the day-0 position 75, and its top, taken from the
    ''' rounded weight.
    ''' </summary>
    <Fact>
    Public Sub AgesCountBoundariesAsDatediffDoesAndWeightPlotsInWholeKg()
        ' 31 Jan to 1 Feb: one day, and one month boundary; 2.5 kg rounds to even, 2 kg.
        Db.Exec("INSERT INTO AP_Baby_Chart (DT_in, Birth_Date, Book_id, Baby_ID, Weight) VALUES ('2026-02-01', '2026-01-31', 'GRW-1', 'GRW-1.01', 2500)")
        Dim f = Open(Of FrmHealth)("Growth", "(Weight for age)", "GRW-1.01")
        Run(Sub()
                Assert.Equal("1", f.FG.TextMatrix(1, 1))
                Assert.Equal({"76,517"}, Markers(f))
            End Sub)
    End Sub

    ''' <summary>
    ''' Heights sit on both sides of each band edge (59/60, 64/65 and so on), one every 10 days, so
    ''' the markers sort in the array's order. Each expected top pins that band's offset, so moving
    ''' any edge by 1 cm changes a value.
    ''' </summary>
    <Fact>
    Public Sub HeightBandsEachHaveTheirOffset()
        Dim heights = {59, 60, 64, 65, 75, 76, 85, 86, 105, 106, 149, 150}
        For i = 0 To heights.Length - 1
            Chart("GRW-1.01", 10 * i, 3000, heights(i))
        Next
        Dim f = Open(Of FrmHealth_heigth_for_age_Giels)("Growth", "(Height for age)", "GRW-1.01")
        Assert.Equal({"438", "413", "392", "375", "323", "300", "253", "233", "134", "109", "-115", "-35"},
                     Run(Function() Markers(f).Select(Function(m) m.Split(","c)(1)).ToArray()))
    End Sub

    ''' <summary>Left,Top of each distinct green marker, left to right.</summary>
    Private Function Markers(ByVal f As Form) As String()
        ' Only labels reading O with a green background count, and Distinct merges identical
        ' positions. Sorting on the numeric left keeps 75 before 124, which a string sort would
        ' reverse.
        Return f.Controls.OfType(Of Label)().Where(Function(l) l.Text = "O" AndAlso l.BackColor = Drawing.Color.Green).
            Select(Function(l) l.Left & "," & l.Top).Distinct().OrderBy(Function(s) CInt(s.Split(","c)(0))).ToArray()
    End Function
End Class
