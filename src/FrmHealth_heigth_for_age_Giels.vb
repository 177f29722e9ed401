' Plots one baby's recorded heights against age on a picture-box chart and lists the same records
' in a grid. On load, loaddata queries the chart rows for the baby identified by SaleID into the
' shared recordset RSC and adds a green marker label for each row. The load handler then reuses
' RSC for a second query that fills grid rows with age in months and height. HeightTop turns a
' height into a vertical pixel position for both the loaded markers and Button1, which moves the
' single marker LBW1 for a typed height and date range.
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Public Class FrmHealth_heigth_for_age_Giels
    ''' <summary>
    ''' x and y keep the coordinates of the last marker plotted by loaddata.
    ''' </summary>
    Dim i, x, y As Integer
    Private Sub CndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim XX, YY As Integer
        ' MousePosition is in screen coordinates, so it is converted to form client coordinates
        ' before LBW1 is moved to the click point.
        XX = Me.PointToClient(MousePosition).X
        YY = Me.PointToClient(MousePosition).Y
        LBW1.Left = XX
        LBW1.Top = YY


    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' These are raw screen coordinates, not picture-box coordinates.
        LBX.Text = MousePosition.X.ToString
        LBY.Text = MousePosition.Y.ToString
    End Sub
    Private Sub FrmHealth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FG.FormatString = "ລ/ດ|>ອາຍຸ (ດ)|>ລວງສູງ (Cm)"
        ' loaddata runs first because both steps share RSC, and the next LoadRs replaces its
        ' recordset.
        Call loaddata()
        ' Keeps only the header row so the grid holds just this baby's records.
        FG.Rows = 1
        With RSC
            Dim strS As String
            'load data 
            strS = " select     AP_Baby_Chart.Height,   DATEDIFF(month,AP_Baby_Chart.Birth_Date,AP_Baby_Chart.dt_in) as month  from AP_Baby_Chart   where   AP_Baby_Chart.Baby_ID=N'" & Replace(SaleID, "'", "''") & "' order by  AP_Baby_Chart.DT_in "
            ' Single quotes in SaleID are doubled before it goes into the SQL literal;
            ' DATEDIFF(month, …) counts month boundaries crossed, not whole elapsed months.
            LoadRs(strS, RSC)
            ' An empty result adds no grid rows.
            If .RecordCount Then
                Do Until .EOF
                    ' The row number comes from the recordset position, and the height is shown
                    ' rounded to a whole number.
                    FG.AddItem(.AbsolutePosition & vbTab & Trim(RSC.Fields("month").Value.ToString) & vbTab & Format(CDbl(.Fields("Height").Value), "#,##0"))
                    .MoveNext()
                Loop
            End If
        End With
    End Sub
    Private Sub loaddata()
        Dim sqlc As String
        Dim i, ii As Integer
        Dim point As New System.Drawing.Point()

        With RSC
            sqlc = " SELECT     AP_Baby_Chart.Book_id, AP_Baby_Chart.Baby_ID, AP_Baby_Chart.Bar_Code,AP_Books.Baby_Name,  AP_Brith_Data_List.Baby_Name AS Expr2,  AP_Baby_Chart.Bar_Code_Baby, AP_Baby_Chart.DT_in, AP_Baby_Chart.Birth_Date,       AP_Baby_Chart.Weight, AP_Baby_Chart.Weight, AP_Baby_Chart.Height, AP_Baby_Chart.Remark, AP_Books.Mobile1,              DATEDIFF(day,AP_Baby_Chart.Birth_Date,AP_Baby_Chart.dt_in) as days      FROM         AP_Baby_Chart INNER JOIN      AP_Books ON AP_Baby_Chart.Book_id = AP_Books.Bill_no  INNER JOIN    AP_Brith_Data_List ON AP_Baby_Chart.Baby_ID = AP_Brith_Data_List.Baby_ID   where   AP_Baby_Chart.Baby_ID=N'" & Replace(SaleID, "'", "''") & "'  order by  AP_Baby_Chart.DT_in"
            LoadRs(sqlc, RSC)
            If .RecordCount Then
                ii = .RecordCount
                Dim LB(ii) As Label
                Do Until .EOF
                    For i = 0 To ii
                        Label3.Text = .Fields("Baby_ID").Value.ToString
                        Label4.Text = .Fields("Expr2").Value.ToString
                        txtWgt.Text = .Fields("Height").Value.ToString
                        txtDay.Text = .Fields("days").Value.ToString
                        ' The day count text is divided as a number and rounded, e.g. 382 days /
                        ' 1.91 = 200, so the marker's Left becomes 275.
                        x = CInt(txtDay.Text / 1.91)
                        y = CInt(txtWgt.Text)
                        point.X = x
                        point.Y = y
                        LB(i) = New Label
                        LB(i).Name = "LBW" & i
                        LB(i).Text = "O"
                        LB(i).ForeColor = Color.Green
                        LB(i).BackColor = Color.Green
                        LB(i).BringToFront()
                        LB(i).AutoSize = True
                        ' The picture box is sent behind the form's other controls so the markers
                        ' added here appear on top of the chart.
                        PictureBox1.SendToBack()
                        LB(i).Top = HeightTop(y)

                        LB(i).Left = x + 75
                        LB(i).Visible = True
                        Me.Controls.Add(LB(i))
                    Next
                    .MoveNext()

                Loop
            End If
        End With
    End Sub

    Private Sub FrmHealth_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        LBX.Text = MousePosition.X.ToString
        LBY.Text = MousePosition.Y.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim n, day As Integer
        txtDay.Text = CStr(DateDiff(DateInterval.Day, dtB.Value, dtMS.Value))
        ' Same scaling idea with a different divisor, e.g. 365 days / 1.825 = 200 gives Left 275.
        day = CInt(txtDay.Text / 1.825)
        n = CInt(txtWgt.Text)
        LBW1.Top = HeightTop(n)
        LBW1.Left = day + 75
    End Sub

    ''' <summary>
    ''' Maps a height to a Top value using 5.2 pixels per unit, with a band-specific offset, e.g. 70
    ''' gives 615 − 364 + 98 = 349 and 100 gives 615 − 520 + 65 = 160.
    ''' </summary>
    Private Function HeightTop(ByVal y As Integer) As Integer
        If y > 59 And y < 65 Then Return CInt(615 - (y * 5.2) + 110)
        If y > 64 And y < 76 Then Return CInt(615 - (y * 5.2) + 98)
        If y >= 76 And y < 86 Then Return CInt(615 - (y * 5.2) + 80)
        If y >= 86 And y < 106 Then Return CInt(615 - (y * 5.2) + 65)
        If y >= 106 And y < 150 Then Return CInt(615 - (y * 5.2) + 45)
        ' Heights of 59 or less, or 150 and above, fall through to offset 130.
        Return CInt(615 - (y * 5.2) + 130)
    End Function


    Private Sub Label114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LBW73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
