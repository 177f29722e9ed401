''' <summary>
''' The start: checks the user against AP_Users_Item, fills AllUser and the scope controls that
''' the other forms read, then hides itself (it is never closed) and shows FrmWelleDor.
''' </summary>
Public Class FrmLogin

    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        ' Only the user name is checked here, so an empty password still goes to the query.
        If Trim(txtUser.Text) = "" Then
            MsgBox("ກະລຸນາໃສ່ຊື່ຜູ້ໃຊ້ (Please enter the user name)")
            Exit Sub
        End If
        ' The settings are copied into AllUser on every attempt, before the connection check
        ' below.
        AllUser.MDServerName = My.Settings.Server
        AllUser.MDDatabaName = My.Settings.Database
        AllUser.MDServerUser = My.Settings.User
        AllUser.MDServerPassword = My.Settings.Password
        Try
            ' State 1 is ADO's open state, so a connection left open by an earlier try is reused
            ' and a missing or closed one is opened again.
            If Conn Is Nothing OrElse Conn.State <> 1 Then OpenConnection()
        Catch ex As Exception
            MsgBox("Cannot connect to the database: " & ex.Message)
            Exit Sub
        End Try

        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = "SELECT * FROM AP_Users_Item WHERE User_nm = ? AND User_Pass = ?"
        ' The user name is trimmed but the password is sent as typed, so spaces around the
        ' password count.
        Dim rs As ADODB.Recordset = cmd.Execute(Nothing, New Object() {Trim(txtUser.Text), txtPassword.Text})
        If rs.RecordCount = 0 Then
            MsgBox("ຊື່ຜູ້ໃຊ້ ຫຼື ລະຫັດບໍ່ຖືກຕ້ອງ (Wrong user name or password)")
            Exit Sub
        End If

        MUserName = rs.Fields("User_nm").Value.ToString
        MUserID = rs.Fields("User_ID").Value.ToString
        MDST = rs.Fields("Office").Value.ToString
        Prov_Id = rs.Fields("Prov_Id").Value.ToString
        Mpermiss = rs.Fields("Permiss").Value.ToString
        Mpermiss_ID = CInt(rs.Fields("Permiss_ID").Value)
        MWorkSetting = rs.Fields("Work_Setting").Value.ToString

        ' The scope: 1 facility, 2 province, 3 district, 4 health centre.
        Dim scope As String = rs.Fields("Login_Type").Value.ToString
        ' All four boxes are set from the same code, so exactly one is checked for codes 1 to 4
        ' and none for any other value.
        RadioButton1.Checked = (scope = "1")
        RadioButton2.Checked = (scope = "2")
        CheckBox1.Checked = (scope = "3")
        CheckBox2.Checked = (scope = "4")
        txtHost_id.Text = rs.Fields("Host_id").Value.ToString
        txt_Bk_ID.Text = MDST
        txtDis_id.Text = rs.Fields("Dis_id").Value.ToString
        txtHSV_id.Text = rs.Fields("HSV_id").Value.ToString

        ' A district login sees only its district's places.
        If scope = "3" Then
            ' Quotes are doubled and the filters start with AND so other forms can append them
            ' after a WHERE. Dis_id 05 gives " AND Dt_id=N'05'".
            Dist = " AND Dt_id=N'" & Replace(txtDis_id.Text, "'", "''") & "'"
            Location_Dist_id = " AND Dist_ID=N'" & Replace(txtDis_id.Text, "'", "''") & "'"
        Else
            ' Cleared for every other scope, so a district filter from an earlier login in this
            ' session is not kept.
            Dist = ""
            Location_Dist_id = ""
        End If
        longset = ""

        FrmWelleDor.Label1.Text = rs.Fields("Host_nm").Value.ToString
        FrmWelleDor.Label4.Text = rs.Fields("Location_nm").Value.ToString
        ' The login form is hidden, not closed, and FrmWelleDor closes it when the main window
        ' closes.
        Me.Hide()
        FrmWelleDor.Show()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
