' Prepares this form for entering a check visit. On load, it fills the place list from
' AP_Location_ForCheck according to the shared permission level. It then either resets every field
' for a new entry, or, when the shared edit flag is set, stamps the current user and calls
' LoadData. The add-new button resets the fields through Addnew and clears that flag. Place
' loading is duplicated in Load and Addnew, so the filters must be changed in both.
Partial Public Class Frm_Check
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()

    End Sub
    Private Sub BtnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddNew.Click
        Addnew()
        ' Clearing the shared flag after the reset means later code sees the form as holding a new
        ' record, not an edited one.
        AllUser.EditActive = False

    End Sub
    Private Sub Addnew()


        txtqty_Baby.SelectedIndex = 0
        chk_Birth_Date.Checked = True
        txt_Birth_Date.Value = Today
        ' A checked RadioButton2 on the login form forces permission level 2, overriding the
        ' stored level before the place filter is chosen.
        If FrmLogin.RadioButton2.Checked = True Then
            AllUser.Mpermiss_ID = 2
        End If
        ' Clearing first stops the reload from appending to items already loaded by
        ' Frm_Books_Load.
        txt_Place.Items.Clear()
        ' Levels 2 and 3 get Locat_ID above 1, levels 4 and 5 get above 2, and any other level,
        ' such as 1, gets below 2. The count check avoids setting SelectedIndex 0 on an empty
        ' list, which throws.
        If AllUser.Mpermiss_ID = 2 Or AllUser.Mpermiss_ID = 3 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck where  Locat_ID > 1  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        ElseIf AllUser.Mpermiss_ID = 4 Or AllUser.Mpermiss_ID = 5 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck  where Locat_ID > 2  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        Else
            txt_Place.Enabled = True
            txt_Place.Items.Clear()
            load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID <2    ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        End If
        CheckBox2.Enabled = True

        txt_Anaemic1.SelectedIndex = 0
        Radio1.Checked = True
        txt_Anaemic2.Text = ""
        txt_Anaemic3.Text = ""
        txt_Baby_Move.SelectedIndex = 0
        txt_HearthBeat.SelectedIndex = 0
        txt_Position.SelectedIndex = 0
        txt_Blood_Pressure.SelectedIndex = 0
        txt_Blood_Pressure2.SelectedIndex = 0
        txt_Uterus_Heigth.SelectedIndex = 0
        CheckBox2.Checked = False
        chk_next_day.Checked = False
        ' chk_Birth_Date is cleared here, but it is checked again further down, so it ends up
        ' checked.
        chk_Birth_Date.Checked = False
        Chk_90Unit.Checked = False
        Chk_HIV.Checked = False
        chk_CheckHIV.Checked = False
        txt_Weight.Text = 0
        txt_Pregn_Age.Text = 0

        txt_Other_State.Text = ""
        txt_Doc_Remark.Text = ""
        txt_Mobile.Text = ""

        txtBar_Code.Text = ""
        txt_TimeTh.SelectedIndex = 0
        txtBook_Id.Text = ""
        txtName.Text = ""
        txtCust_Nm.Text = ""
        txtStff_Id.Text = AllUser.MUserID
        txtStff_NmL.Text = AllUser.MUserName
        txtBill_no.Enabled = False

        txtBill_no.Text = ""
        ' An empty work setting means today's date. Otherwise the string is converted implicitly
        ' to a date, so it must hold date text that VB can convert.
        If AllUser.MWorkSetting = "" Then
            txt_dt.Value = Date.Today
        Else
            txt_dt.Value = AllUser.MWorkSetting
        End If
        txt_Next_Day.Value = Today
        txt_Birth_Date.Value = Today
        chk_Birth_Date.Checked = True
        Radio2.Checked = False
        Radio3.Checked = False

    End Sub

    Private Sub Frm_Books_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FrmLogin.RadioButton2.Checked = True Then
            AllUser.Mpermiss_ID = 2
        End If
        ' This is the same permission filter as in Addnew. For a new entry, Addnew runs next and
        ' clears and reloads this list anyway.
        If AllUser.Mpermiss_ID = 2 Or AllUser.Mpermiss_ID = 3 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck where  Locat_ID > 1  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        ElseIf AllUser.Mpermiss_ID = 4 Or AllUser.Mpermiss_ID = 5 Then
            load_Cmb(" SELECT *  FROM  AP_Location_ForCheck  where Locat_ID > 2  ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        Else
            txt_Place.Enabled = True
            txt_Place.Items.Clear()
            load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID <2   ORDER BY Locat_ID ", "Locat_nm", txt_Place)
            If txt_Place.Items.Count > 0 Then
                txt_Place.SelectedIndex = 0
            End If
        End If

        ' A false flag means a new entry. In both branches a checked CheckBox1 on the login form
        ' replaces the list with Locat_ID above 2, whatever the permission level.
        If AllUser.EditActive = False Then
            Addnew()
            If FrmLogin.CheckBox1.Checked = True Then
                txt_Place.Enabled = True
                txt_Place.Items.Clear()
                load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   ORDER BY Locat_ID ", "Locat_nm", txt_Place)
                If txt_Place.Items.Count > 0 Then
                    txt_Place.SelectedIndex = 0
                End If
            End If

        Else
            If FrmLogin.CheckBox1.Checked = True Then
                txt_Place.Enabled = True
                txt_Place.Items.Clear()
                load_Cmb(" SELECT *  FROM AP_Location_ForCheck where Locat_ID >2   ORDER BY Locat_ID ", "Locat_nm", txt_Place)
                If txt_Place.Items.Count > 0 Then
                    txt_Place.SelectedIndex = 0
                End If
            End If
            ' The current user is written as staff before LoadData fills the remaining fields.
            txtStff_Id.Text = AllUser.MUserID
            txtStff_NmL.Text = AllUser.MUserName

            Me.LoadData()
        End If

        ' Both paths end with the first time option selected.
        txt_TimeTh.SelectedIndex = 0

    End Sub

End Class
