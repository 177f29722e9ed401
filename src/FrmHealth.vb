''' <summary>
''' Draws a baby's recorded weights against age as green markers over a chart image, and lists the
''' same visits in the FG grid, for the baby whose ID is in SaleID. On load, loaddata reads every
''' chart record and places one marker set per visit. The load handler then clears the grid to its
''' header and runs a second query whose rows fill the grid. Both queries go through the shared RSC
''' recordset, so the second load replaces what loaddata read. LBW1 acts as a movable marker, placed
''' by a click on the picture or by Button1_Click, while LBX and LBY show the pointer position.
''' </summary>
Public Class FrmHealth
    ''' <summary>
    ''' x holds days divided by 1.825 and y holds grams divided by 1000, both converted to Integer
    ''' by loaddata before a marker is placed.
    ''' </summary>
    Dim i, x, y As Integer
    Private Sub CndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim xx, yy As Integer
        ' PointToClient turns the screen pointer position into this form's coordinates, the space
        ' the marker labels use, so LBW1 lands where the user clicked.
        xx = Me.PointToClient(MousePosition).X
        yy = Me.PointToClient(MousePosition).Y
        LBW1.Left = xx
        LBW1.Top = yy
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' MousePosition is in screen coordinates, so these readouts differ from the form-relative
        ' values used to place markers.
        LBX.Text = System.Windows.Forms.Control.MousePosition.X
        LBY.Text = System.Windows.Forms.Control.MousePosition.Y
    End Sub

    Private Sub FrmHealth_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FG.FormatString = "ລ/ດ|>ອາຍຸ (ດ)|>ນ້ຳນັກ (ກຼາມ)"

        loaddata()
        ' Keeps only the header row set by FormatString, so visit rows are added after it.
        FG.Rows = 1

        With RSC
            ' Quotes in SaleID are doubled so the ID stays inside the N'' literal; DATEDIFF with
            ' month counts the month boundaries crossed between birth and each visit, and rows
            ' come in visit-date order.
            MDConnection.LoadRs(" select     AP_Baby_Chart.Weight,   DATEDIFF(month,AP_Baby_Chart.Birth_Date,AP_Baby_Chart.dt_in) as month  from AP_Baby_Chart   where   AP_Baby_Chart.Baby_ID=N'" & Replace(SaleID, "'", "''") & "' order by  AP_Baby_Chart.DT_in ", RSC)
            ' With no visits the grid keeps only its header.
            If .RecordCount = 0 Then Exit Sub
            While Not .EOF
                ' The row number comes from the recordset position, and a weight of 3500 is shown
                ' as "3,500".
                FG.AddItem(.AbsolutePosition & vbTab & Trim(RSC.Fields("month").Value.ToString) & vbTab & Format(CDbl(.Fields("Weight").Value), "#,##0"))
                .MoveNext()
            End While
        End With

    End Sub

    Private Sub loaddata()
        With RSC
            MDConnection.LoadRs(" SELECT     AP_Baby_Chart.Book_id, AP_Baby_Chart.Baby_ID, AP_Baby_Chart.Bar_Code,AP_Books.Baby_Name, AP_Brith_Data_List.Baby_Name AS Expr2,   AP_Baby_Chart.Bar_Code_Baby, AP_Baby_Chart.DT_in, AP_Baby_Chart.Birth_Date,       AP_Baby_Chart.Weight, AP_Baby_Chart.Weight, AP_Baby_Chart.Height, AP_Baby_Chart.Remark, AP_Books.Mobile1,              DATEDIFF(day,AP_Baby_Chart.Birth_Date,AP_Baby_Chart.dt_in) as days      FROM         AP_Baby_Chart INNER JOIN      AP_Books ON AP_Baby_Chart.Book_id = AP_Books.Bill_no INNER JOIN     AP_Brith_Data_List ON AP_Baby_Chart.Baby_ID = AP_Brith_Data_List.Baby_ID   where   AP_Baby_Chart.Baby_ID=N'" & Replace(SaleID, "'", "''") & "'  order by  AP_Baby_Chart.DT_in", RSC)
            ' With no rows no markers are created, and the labels and text boxes keep their
            ' designer values.
            If .RecordCount = 0 Then Exit Sub
            Dim i, ie As Integer
            ie = .RecordCount
            ' The array is sized from the record count so indexes 0 through ie are all valid.
            Dim LBW(0 To ie) As Label
            While Not .EOF
                For i = 0 To ie
                    Label3.Text = .Fields("Baby_ID").Value.ToString
                    Label4.Text = .Fields("Expr2").Value.ToString

                    txtWgt.Text = .Fields("Weight").Value.ToString
                    txtDay.Text = .Fields("days").Value.ToString
                    ' For example, 365 days gives 365 / 1.825 = 200, and 3000 grams gives y = 3.
                    x = txtDay.Text / 1.825
                    y = txtWgt.Text / 1000
                    Dim point As New Point(x, y)

                    LBW(i) = New System.Windows.Forms.Label
                    LBW(i).Name = "LBW" & i
                    LBW(i).Text = "O"
                    LBW(i).ForeColor = Color.Green
                    LBW(i).BackColor = Color.Green

                    LBW(i).BringToFront()

                    LBW(i).AutoSize = True

                    ' Keeps the chart image behind the marker labels added to the form.
                    PictureBox1.SendToBack()
                    ' Each kilogram raises the marker 17.8 pixels; 3 kg gives 615 - 35.6 - 80 =
                    ' 499.4, stored as 499, and x = 200 gives Left 275.
                    LBW(i).Top = 615 - ((y - 1) * 17.8) - 80
                    LBW(i).Left = (x) + 75
                    LBW(i).Visible = True
                    Me.Controls.Add(LBW(i))
                Next
                .MoveNext()
            End While
        End With
    End Sub
    Private Sub FrmHealth_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        LBX.Text = System.Windows.Forms.Control.MousePosition.X
        LBY.Text = System.Windows.Forms.Control.MousePosition.Y

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Counts days from the birth-date picker to the measurement-date picker, then places LBW1
        ' with the same offsets as loaddata, using txtWgt as entered.
        txtDay.Text = DateDiff(DateInterval.Day, dtB.Value, dtMS.Value)

        Dim x As Integer = txtDay.Text / 1.825
        Dim y As Integer = txtWgt.Text
        LBW1.Top = 615 - ((y - 1) * 17.8) - 80
        LBW1.Left = x + 75
    End Sub

    Private Sub Label114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LBW73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label84_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
