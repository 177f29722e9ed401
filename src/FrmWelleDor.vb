''' <summary>
''' The main window. Its menu opens every screen: an entry form in new mode, or a saved record in
''' edit mode with the keys the form reads (EditActive, SaleID and what else that form needs).
''' </summary>
Public Class FrmWelleDor

    Public Sub New()
        InitializeComponent()
        ' Each lambda creates its form only when the item is clicked, so clicking twice opens two
        ' separate windows.
        Add(MnuEntry, "ກວດທ້ອງ (Antenatal visit)", Sub() OpenNew(New Frm_Check))
        Add(MnuEntry, "ກວດເດັກ (Baby check)", Sub() OpenNew(New Frm_baby_Check))
        Add(MnuEntry, "ກວດແມ່ຫຼັງເກີດ (Mother check)", Sub() OpenNew(New Frm_Mom_Check))
        Add(MnuEntry, "ການປິ່ນປົວແມ່ (Mother treatment)", Sub() OpenNew(New Frm_Mon_Treat))
        Add(MnuEntry, "ສັກຢາກັນບາດທະຍັກ (Tetanus doses)", Sub() OpenNew(New Frm_Ject))
        Add(MnuEntry, "ວາງແຜນຄອບຄົວ (Family planning)", Sub() OpenNew(New Frm_family_plane))
        Add(MnuEntry, "ຢາກັນພະຍາດ (Vaccine)", Sub() OpenNew(New Frm_Vaccin))
        ' The vaccine list opens without touching EditActive or SaleID.
        Add(MnuEntry, "ລາຍການຢາກັນພະຍາດ (Vaccine list)", Sub() Call New FrmVaccin_item().Show())

        ' The second argument is only the prompt shown in the InputBox. The key always goes to
        ' SaleID.
        Add(MnuOpen, "ກວດທ້ອງ (Antenatal visit)...", Sub() OpenSaved(New Frm_Check, "Bill no"))
        Add(MnuOpen, "ກວດເດັກ (Baby check)...", Sub() OpenSaved(New Frm_baby_Check, "Bill no"))
        Add(MnuOpen, "ກວດແມ່ຫຼັງເກີດ (Mother check)...", Sub() OpenSaved(New Frm_Mom_Check, "Bill no"))
        ' Treatment has its own routine because the form also needs the book id, which is looked
        ' up from the bill number.
        Add(MnuOpen, "ການປິ່ນປົວແມ່ (Mother treatment)...", AddressOf OpenSavedTreatment)
        Add(MnuOpen, "ສັກຢາກັນບາດທະຍັກ (Tetanus doses)...", Sub() OpenSaved(New Frm_Ject, "Book id"))
        Add(MnuOpen, "ວາງແຜນຄອບຄົວ (Family planning)...", Sub() OpenSaved(New Frm_family_plane, "Bill no"))
        Add(MnuOpen, "ຢາກັນພະຍາດ (Vaccine)...", Sub() OpenSaved(New Frm_Vaccin, "Vaccine code"))

        Add(MnuGrowth, "ບັນທຶກການຈະເລີນເຕີບໂຕ (Measurement)", Sub() OpenNew(New Frm_baby_Chart))
        Add(MnuGrowth, "ເປີດການວັດແທກ (Open measurement)...", AddressOf OpenSavedMeasurement)
        Add(MnuGrowth, "ນ້ຳໜັກຕາມອາຍຸ (Weight for age)...", Sub() OpenChart(New FrmHealth))
        Add(MnuGrowth, "ລວງສູງຕາມອາຍຸ (Height for age)...", Sub() OpenChart(New FrmHealth_heigth_for_age_Giels))

        ' Reports open directly, with no key and no change to EditActive.
        Add(MnuReport, "ກວດເດັກ (Baby checks)", Sub() Call New Frm_Report_Baby_Check().Show())
        Add(MnuReport, "ຢາກັນພະຍາດເດັກ (Baby vaccines)", Sub() Call New Frm_Report_Baby_Vaccin().Show())
        Add(MnuReport, "ການເກີດ (Births)", Sub() Call New Frm_Report_Brith().Show())
        Add(MnuReport, "ກວດທ້ອງ (Antenatal visits)", Sub() Call New Frm_Report_MomCheck().Show())
        Add(MnuReport, "ສັກຢາແມ່ (Tetanus doses)", Sub() Call New Frm_Report_Mom_Vaccin().Show())

        ' My.Forms keeps one instance, so repeated clicks show the same logo window.
        Add(MnuSetting, "ໂລໂກ້ (Logo)", Sub() My.Forms.FrmAirline_Info.Show())
    End Sub

    Private Sub Add(ByVal menu As ToolStripMenuItem, ByVal text As String, ByVal open As Action)
        ' Sender and event args are ignored, so each item just runs its own action when clicked.
        menu.DropDownItems.Add(text, Nothing, Sub(s, e) open())
    End Sub

    Private Sub OpenNew(ByVal frm As Form)
        ' EditActive is global. Without this reset, a new form would see the True left by the last
        ' saved record opened.
        AllUser.EditActive = False
        frm.Show()
    End Sub

    ''' <summary>Asks for the key of a saved record and opens it in edit mode; nothing given, nothing opens.</summary>
    Private Sub OpenSaved(ByVal frm As Form, ByVal keyName As String)
        ' A cancel returns an empty string and Trim turns blank input into one, so both open
        ' nothing.
        Dim key As String = Trim(InputBox(keyName, frm.Text))
        If key = "" Then
            ' The caller has already constructed the form, so it is disposed here and not left
            ' unshown.
            frm.Dispose()
            Exit Sub
        End If
        ' Both keys are set before Show, so they are in place when the form starts.
        AllUser.SaleID = key
        AllUser.EditActive = True
        frm.Show()
    End Sub

    ''' <summary>Frm_Mon_Treat reads the plain book id of the treatment too.</summary>
    Private Sub OpenSavedTreatment()
        Dim key As String = Trim(InputBox("Bill no", "Frm_Mon_Treat"))
        If key = "" Then Exit Sub
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        ' The typed bill number goes in as a parameter, and only Book_id is read, from the current
        ' row.
        cmd.CommandText = "SELECT Book_id FROM AP_Mom_Treat_list WHERE Bill_no = ?"
        Dim rs As ADODB.Recordset = cmd.Execute(Nothing, New Object() {key})
        ' When there is no match, no form is created and the shared keys keep their earlier
        ' values.
        If rs.RecordCount = 0 Then
            MsgBox("Not found: " & key)
            Exit Sub
        End If
        AllUser.Book_id = rs.Fields("Book_id").Value.ToString
        AllUser.SaleID = key
        AllUser.EditActive = True
        Call New Frm_Mon_Treat().Show()
    End Sub

    ''' <summary>A measurement is found by the child and the date it was taken.</summary>
    Private Sub OpenSavedMeasurement()
        ' The last SaleID is offered as the default, so the child worked on last can be confirmed
        ' with Enter.
        Dim baby As String = Trim(InputBox("Baby ID", "Frm_baby_Chart", AllUser.SaleID))
        If baby = "" Then Exit Sub
        ' Today's date is offered in the pattern the prompt names. IsDate follows the current
        ' culture, and a cancel gives "" and fails it, so nothing opens.
        Dim taken As String = Trim(InputBox("Date (yyyy-MM-dd)", "Frm_baby_Chart", Format(Date.Today, "yyyy-MM-dd")))
        If Not IsDate(taken) Then Exit Sub
        ' Here SaleID carries the baby id, and Vaccin_Date keeps the typed text as it was entered,
        ' not reformatted.
        AllUser.SaleID = baby
        AllUser.Vaccin_Date = taken
        AllUser.EditActive = True
        Call New Frm_baby_Chart().Show()
    End Sub

    ''' <summary>A chart shows one child: the one last picked, or the one asked for.</summary>
    Private Sub OpenChart(ByVal frm As Form)
        ' This uses the same default as the measurement prompt. EditActive is left as it was,
        ' since a chart needs only the child's id.
        Dim baby As String = Trim(InputBox("Baby ID", frm.Text, AllUser.SaleID))
        If baby = "" Then
            frm.Dispose()
            Exit Sub
        End If
        AllUser.SaleID = baby
        frm.Show()
    End Sub

    Private Sub FrmWelleDor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FrmLogin was only hidden after login, so it is closed here together with the main
        ' window.
        FrmLogin.Close()
    End Sub
End Class
