Partial Class Frm_Check
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Check))
        Me.txtBill_no = New System.Windows.Forms.TextBox
        Me.txt_dt = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnAddNew = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtCust_Nm = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBook_Id = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtBar_Code = New System.Windows.Forms.TextBox
        Me.txt_Doc_Remark = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtrematk = New System.Windows.Forms.TextBox
        Me.txt_Mobile = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_Weight = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt_Other_State = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_Next_Day = New System.Windows.Forms.DateTimePicker
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker
        Me.chk_next_day = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtStff_Id = New System.Windows.Forms.TextBox
        Me.txtStff_NmL = New System.Windows.Forms.TextBox
        Me.txtPlace = New System.Windows.Forms.TextBox
        Me.txt_Place_ID = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.txt_Place = New System.Windows.Forms.ComboBox
        Me.txt_TimeTh = New System.Windows.Forms.ComboBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLocat = New System.Windows.Forms.TextBox
        Me.Cmb_Health = New System.Windows.Forms.ComboBox
        Me.LBHS = New System.Windows.Forms.Label
        Me.txt_Uterus_Heigth = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_Blood_Pressure = New System.Windows.Forms.ComboBox
        Me.txt_Blood_Pressure2 = New System.Windows.Forms.ComboBox
        Me.txt_Position = New System.Windows.Forms.ComboBox
        Me.txt_Position_Other = New System.Windows.Forms.TextBox
        Me.txt_Baby_Move = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_Anaemic1 = New System.Windows.Forms.ComboBox
        Me.txt_Anaemic2 = New System.Windows.Forms.ComboBox
        Me.txt_HearthBeat = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Radio3 = New System.Windows.Forms.CheckBox
        Me.Radio2 = New System.Windows.Forms.CheckBox
        Me.Radio1 = New System.Windows.Forms.CheckBox
        Me.txt_Anaemic3 = New System.Windows.Forms.ComboBox
        Me.Chk_90Unit = New System.Windows.Forms.CheckBox
        Me.Chk_HIV = New System.Windows.Forms.CheckBox
        Me.chk_CheckHIV = New System.Windows.Forms.CheckBox
        Me.txt_Position_ID = New System.Windows.Forms.TextBox
        Me.txt_Baby_Move_ID = New System.Windows.Forms.TextBox
        Me.chk_HepB = New System.Windows.Forms.CheckBox
        Me.txtcount = New System.Windows.Forms.TextBox
        Me.Cmb_HDist = New System.Windows.Forms.ComboBox
        Me.Lab_Hdist = New System.Windows.Forms.Label
        Me.txt_Dist_id = New System.Windows.Forms.TextBox
        Me.txtHealth_ID = New System.Windows.Forms.TextBox
        Me.txtdist_id = New System.Windows.Forms.TextBox
        Me.txt_Pregn_Age = New System.Windows.Forms.ComboBox
        Me.Cmb_Center = New System.Windows.Forms.ComboBox
        Me.txtcenter_ID = New System.Windows.Forms.TextBox
        Me.Cmb_Prov = New System.Windows.Forms.ComboBox
        Me.txtProv_id = New System.Windows.Forms.TextBox
        Me.Chk_LBLocat = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtdocter = New System.Windows.Forms.TextBox
        Me.Chk_30Unit = New System.Windows.Forms.CheckBox
        Me.Chk_60Unit = New System.Windows.Forms.CheckBox
        Me.txtqty_Baby = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBill_no
        '
        Me.txtBill_no.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBill_no.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBill_no.Location = New System.Drawing.Point(171, 55)
        Me.txtBill_no.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBill_no.Name = "txtBill_no"
        Me.txtBill_no.ReadOnly = True
        Me.txtBill_no.Size = New System.Drawing.Size(317, 35)
        Me.txtBill_no.TabIndex = 329
        Me.txtBill_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_dt
        '
        Me.txt_dt.CustomFormat = "dd/MM/yyyy"
        Me.txt_dt.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.Location = New System.Drawing.Point(170, 91)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.ShowUpDown = True
        Me.txt_dt.Size = New System.Drawing.Size(152, 35)
        Me.txt_dt.TabIndex = 332
        Me.txt_dt.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(380, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 43)
        Me.Button1.TabIndex = 336
        Me.Button1.Text = "ພີມ"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(92, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 28)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "ວັນທີ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(270, 4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(108, 43)
        Me.BtnSave.TabIndex = 335
        Me.BtnSave.Text = "ບັນທຶກ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(91, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 28)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "ເລກທີ່:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddNew.Image = Global.WelleDor.My.Resources.Resources.New2
        Me.BtnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddNew.Location = New System.Drawing.Point(170, 4)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 43)
        Me.BtnAddNew.TabIndex = 334
        Me.BtnAddNew.Text = "ເພີ່ມໃໝ່"
        Me.BtnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(12, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 43)
        Me.Button6.TabIndex = 333
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.Image = Global.WelleDor.My.Resources.Resources.Search
        Me.Button5.Location = New System.Drawing.Point(261, 199)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(34, 34)
        Me.Button5.TabIndex = 345
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtCust_Nm
        '
        Me.txtCust_Nm.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtCust_Nm.Location = New System.Drawing.Point(261, 199)
        Me.txtCust_Nm.Name = "txtCust_Nm"
        Me.txtCust_Nm.Size = New System.Drawing.Size(227, 35)
        Me.txtCust_Nm.TabIndex = 344
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(170, 199)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(318, 35)
        Me.txtName.TabIndex = 343
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 205)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 24)
        Me.Label3.TabIndex = 346
        Me.Label3.Text = "ຊື່ ແລະນາມສະກຸນ ແມ່:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(51, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 24)
        Me.Label5.TabIndex = 348
        Me.Label5.Text = "Barcode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBook_Id
        '
        Me.txtBook_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBook_Id.Location = New System.Drawing.Point(170, 126)
        Me.txtBook_Id.Name = "txtBook_Id"
        Me.txtBook_Id.Size = New System.Drawing.Size(278, 35)
        Me.txtBook_Id.TabIndex = 349
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(59, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 24)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "ລະຫັດປື້ມ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = Global.WelleDor.My.Resources.Resources.Refresh
        Me.Button4.Location = New System.Drawing.Point(452, 162)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(36, 34)
        Me.Button4.TabIndex = 352
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtBar_Code
        '
        Me.txtBar_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBar_Code.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBar_Code.Location = New System.Drawing.Point(170, 162)
        Me.txtBar_Code.Name = "txtBar_Code"
        Me.txtBar_Code.Size = New System.Drawing.Size(318, 35)
        Me.txtBar_Code.TabIndex = 351
        '
        'txt_Doc_Remark
        '
        Me.txt_Doc_Remark.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Doc_Remark.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Doc_Remark.Location = New System.Drawing.Point(703, 307)
        Me.txt_Doc_Remark.Name = "txt_Doc_Remark"
        Me.txt_Doc_Remark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Doc_Remark.Size = New System.Drawing.Size(486, 35)
        Me.txt_Doc_Remark.TabIndex = 392
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(530, -17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(475, 73)
        Me.Label19.TabIndex = 394
        Me.Label19.Text = "ບັນທຶກການຕິດຕາມການກວດທ້ອງ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(60, 274)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 24)
        Me.Label6.TabIndex = 395
        Me.Label6.Text = "ນໍ້າໜັກ (Kg):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrematk
        '
        Me.txtrematk.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtrematk.Location = New System.Drawing.Point(705, 566)
        Me.txtrematk.Name = "txtrematk"
        Me.txtrematk.Size = New System.Drawing.Size(488, 35)
        Me.txtrematk.TabIndex = 397
        '
        'txt_Mobile
        '
        Me.txt_Mobile.BackColor = System.Drawing.Color.White
        Me.txt_Mobile.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Mobile.Location = New System.Drawing.Point(170, 235)
        Me.txt_Mobile.Name = "txt_Mobile"
        Me.txt_Mobile.ReadOnly = True
        Me.txt_Mobile.Size = New System.Drawing.Size(318, 35)
        Me.txt_Mobile.TabIndex = 404
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(59, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 24)
        Me.Label11.TabIndex = 405
        Me.Label11.Text = "ເບີໂທ:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Weight
        '
        Me.txt_Weight.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Weight.Location = New System.Drawing.Point(171, 272)
        Me.txt_Weight.Name = "txt_Weight"
        Me.txt_Weight.Size = New System.Drawing.Size(151, 35)
        Me.txt_Weight.TabIndex = 406
        Me.txt_Weight.Text = "0"
        Me.txt_Weight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 307)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(161, 35)
        Me.Label12.TabIndex = 408
        Me.Label12.Text = "ຄວາມດັນ ເລືອດ:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 345)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 31)
        Me.Label13.TabIndex = 409
        Me.Label13.Text = "ອາຍຸຖືພາ (ອາທິດ):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 384)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(158, 24)
        Me.Label14.TabIndex = 412
        Me.Label14.Text = "ລວງສູງ ມົດລູກ (ຊມ):"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(543, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 24)
        Me.Label15.TabIndex = 414
        Me.Label15.Text = "ທ່າ/ລວງ ຂອງເດັກ:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(516, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(185, 24)
        Me.Label17.TabIndex = 418
        Me.Label17.Text = "ການເໜັງຕີງ ຂອງເດັກ:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(415, 273)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(284, 32)
        Me.Label21.TabIndex = 422
        Me.Label21.Text = "ອາການອື່ນໆຜິດປົກະຕິ ຫລືການວິເຄາະອື່ນໆ:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Other_State
        '
        Me.txt_Other_State.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Other_State.Location = New System.Drawing.Point(702, 271)
        Me.txt_Other_State.Name = "txt_Other_State"
        Me.txt_Other_State.Size = New System.Drawing.Size(488, 35)
        Me.txt_Other_State.TabIndex = 421
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(516, 316)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(185, 24)
        Me.Label23.TabIndex = 424
        Me.Label23.Text = "ຄຳເຫັນຂອງແພດກວດ:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Next_Day
        '
        Me.txt_Next_Day.CustomFormat = "dd/MM/yyyy"
        Me.txt_Next_Day.Enabled = False
        Me.txt_Next_Day.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Next_Day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Next_Day.Location = New System.Drawing.Point(704, 527)
        Me.txt_Next_Day.Name = "txt_Next_Day"
        Me.txt_Next_Day.ShowUpDown = True
        Me.txt_Next_Day.Size = New System.Drawing.Size(152, 35)
        Me.txt_Next_Day.TabIndex = 428
        Me.txt_Next_Day.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = Global.WelleDor.My.Resources.Resources.Search
        Me.Button2.Location = New System.Drawing.Point(454, 128)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 34)
        Me.Button2.TabIndex = 431
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(38, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 24)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "ສະຖານທີ່ກວດ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(498, 103)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(195, 24)
        Me.Label22.TabIndex = 433
        Me.Label22.Text = "ສຽງຫົວໃຈໃນເດັກ ເທື່ອ/ນາທີ:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chk_Birth_Date
        '
        Me.chk_Birth_Date.AutoSize = True
        Me.chk_Birth_Date.Location = New System.Drawing.Point(863, 531)
        Me.chk_Birth_Date.Name = "chk_Birth_Date"
        Me.chk_Birth_Date.Size = New System.Drawing.Size(132, 28)
        Me.chk_Birth_Date.TabIndex = 435
        Me.chk_Birth_Date.Text = "ຄາດຄະເນມື້ເກີດ:"
        Me.chk_Birth_Date.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_Birth_Date.UseVisualStyleBackColor = True
        '
        'txt_Birth_Date
        '
        Me.txt_Birth_Date.CustomFormat = "dd/MM/yyyy"
        Me.txt_Birth_Date.Enabled = False
        Me.txt_Birth_Date.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Birth_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Birth_Date.Location = New System.Drawing.Point(996, 525)
        Me.txt_Birth_Date.Name = "txt_Birth_Date"
        Me.txt_Birth_Date.ShowUpDown = True
        Me.txt_Birth_Date.Size = New System.Drawing.Size(152, 35)
        Me.txt_Birth_Date.TabIndex = 434
        Me.txt_Birth_Date.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'chk_next_day
        '
        Me.chk_next_day.Location = New System.Drawing.Point(548, 535)
        Me.chk_next_day.Name = "chk_next_day"
        Me.chk_next_day.Size = New System.Drawing.Size(154, 26)
        Me.chk_next_day.TabIndex = 436
        Me.chk_next_day.Text = "ມື້ນັດຄັ້ງຕໍ່ໄປ:"
        Me.chk_next_day.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_next_day.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(509, 569)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 24)
        Me.Label8.TabIndex = 437
        Me.Label8.Text = "ໝາຍເຫດ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStff_Id
        '
        Me.txtStff_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_Id.Location = New System.Drawing.Point(1272, 4)
        Me.txtStff_Id.Name = "txtStff_Id"
        Me.txtStff_Id.Size = New System.Drawing.Size(36, 35)
        Me.txtStff_Id.TabIndex = 438
        Me.txtStff_Id.Visible = False
        '
        'txtStff_NmL
        '
        Me.txtStff_NmL.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_NmL.Location = New System.Drawing.Point(1272, 4)
        Me.txtStff_NmL.Name = "txtStff_NmL"
        Me.txtStff_NmL.Size = New System.Drawing.Size(36, 35)
        Me.txtStff_NmL.TabIndex = 439
        Me.txtStff_NmL.Visible = False
        '
        'txtPlace
        '
        Me.txtPlace.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(1272, 4)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(36, 35)
        Me.txtPlace.TabIndex = 440
        Me.txtPlace.Visible = False
        '
        'txt_Place_ID
        '
        Me.txt_Place_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Place_ID.Location = New System.Drawing.Point(885, 383)
        Me.txt_Place_ID.Name = "txt_Place_ID"
        Me.txt_Place_ID.ReadOnly = True
        Me.txt_Place_ID.Size = New System.Drawing.Size(71, 35)
        Me.txt_Place_ID.TabIndex = 443
        Me.txt_Place_ID.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.Image = Global.WelleDor.My.Resources.Resources.AddCus
        Me.Button3.Location = New System.Drawing.Point(1274, 54)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 34)
        Me.Button3.TabIndex = 442
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txt_Place
        '
        Me.txt_Place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_Place.FormattingEnabled = True
        Me.txt_Place.Location = New System.Drawing.Point(149, 7)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(176, 32)
        Me.txt_Place.TabIndex = 441
        '
        'txt_TimeTh
        '
        Me.txt_TimeTh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_TimeTh.Enabled = False
        Me.txt_TimeTh.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_TimeTh.FormattingEnabled = True
        Me.txt_TimeTh.Items.AddRange(New Object() {"ເລືອກ", "1", "2", "3", "4", "5"})
        Me.txt_TimeTh.Location = New System.Drawing.Point(786, 385)
        Me.txt_TimeTh.Name = "txt_TimeTh"
        Me.txt_TimeTh.Size = New System.Drawing.Size(94, 32)
        Me.txt_TimeTh.TabIndex = 450
        '
        'CheckBox2
        '
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(549, 389)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(162, 26)
        Me.CheckBox2.TabIndex = 451
        Me.CheckBox2.Text = "ສັກຢາກັນບາດທະຍັກ:"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(707, 389)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 24)
        Me.Label9.TabIndex = 452
        Me.Label9.Text = "ສັກເຂັມທີ່"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocat
        '
        Me.txtLocat.Enabled = False
        Me.txtLocat.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtLocat.Location = New System.Drawing.Point(336, 46)
        Me.txtLocat.Name = "txtLocat"
        Me.txtLocat.Size = New System.Drawing.Size(325, 35)
        Me.txtLocat.TabIndex = 455
        '
        'Cmb_Health
        '
        Me.Cmb_Health.FormattingEnabled = True
        Me.Cmb_Health.Location = New System.Drawing.Point(408, 8)
        Me.Cmb_Health.Name = "Cmb_Health"
        Me.Cmb_Health.Size = New System.Drawing.Size(253, 32)
        Me.Cmb_Health.TabIndex = 454
        Me.Cmb_Health.Visible = False
        '
        'LBHS
        '
        Me.LBHS.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LBHS.Location = New System.Drawing.Point(326, 13)
        Me.LBHS.Name = "LBHS"
        Me.LBHS.Size = New System.Drawing.Size(75, 24)
        Me.LBHS.TabIndex = 453
        Me.LBHS.Text = "ສຸກສາລາ:"
        Me.LBHS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBHS.Visible = False
        '
        'txt_Uterus_Heigth
        '
        Me.txt_Uterus_Heigth.FormattingEnabled = True
        Me.txt_Uterus_Heigth.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.txt_Uterus_Heigth.Location = New System.Drawing.Point(172, 380)
        Me.txt_Uterus_Heigth.Name = "txt_Uterus_Heigth"
        Me.txt_Uterus_Heigth.Size = New System.Drawing.Size(150, 32)
        Me.txt_Uterus_Heigth.TabIndex = 459
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(328, 306)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 35)
        Me.Label10.TabIndex = 460
        Me.Label10.Text = "/"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Blood_Pressure
        '
        Me.txt_Blood_Pressure.FormattingEnabled = True
        Me.txt_Blood_Pressure.Items.AddRange(New Object() {"70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250"})
        Me.txt_Blood_Pressure.Location = New System.Drawing.Point(170, 308)
        Me.txt_Blood_Pressure.Name = "txt_Blood_Pressure"
        Me.txt_Blood_Pressure.Size = New System.Drawing.Size(152, 32)
        Me.txt_Blood_Pressure.TabIndex = 461
        '
        'txt_Blood_Pressure2
        '
        Me.txt_Blood_Pressure2.FormattingEnabled = True
        Me.txt_Blood_Pressure2.Items.AddRange(New Object() {"20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200"})
        Me.txt_Blood_Pressure2.Location = New System.Drawing.Point(354, 308)
        Me.txt_Blood_Pressure2.Name = "txt_Blood_Pressure2"
        Me.txt_Blood_Pressure2.Size = New System.Drawing.Size(133, 32)
        Me.txt_Blood_Pressure2.TabIndex = 462
        '
        'txt_Position
        '
        Me.txt_Position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_Position.FormattingEnabled = True
        Me.txt_Position.Items.AddRange(New Object() {"ທ່າຫົວ", "ທ່າກົ້ນ", "ທ່າຂວາງ", "ອື່ນໆ"})
        Me.txt_Position.Location = New System.Drawing.Point(704, 58)
        Me.txt_Position.Name = "txt_Position"
        Me.txt_Position.Size = New System.Drawing.Size(176, 32)
        Me.txt_Position.TabIndex = 463
        '
        'txt_Position_Other
        '
        Me.txt_Position_Other.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Position_Other.Location = New System.Drawing.Point(886, 56)
        Me.txt_Position_Other.Name = "txt_Position_Other"
        Me.txt_Position_Other.Size = New System.Drawing.Size(304, 35)
        Me.txt_Position_Other.TabIndex = 464
        Me.txt_Position_Other.WordWrap = False
        '
        'txt_Baby_Move
        '
        Me.txt_Baby_Move.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_Baby_Move.FormattingEnabled = True
        Me.txt_Baby_Move.Items.AddRange(New Object() {"ເໜັງຕີງດີ", "ເໜັງຕີງບໍ່ດີ", "ບໍ່ເໜັງຕີງ"})
        Me.txt_Baby_Move.Location = New System.Drawing.Point(704, 129)
        Me.txt_Baby_Move.Name = "txt_Baby_Move"
        Me.txt_Baby_Move.Size = New System.Drawing.Size(176, 32)
        Me.txt_Baby_Move.TabIndex = 466
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(568, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(133, 24)
        Me.Label16.TabIndex = 467
        Me.Label16.Text = "ອາການ ຂາດເລືອດ:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Anaemic1
        '
        Me.txt_Anaemic1.Enabled = False
        Me.txt_Anaemic1.FormattingEnabled = True
        Me.txt_Anaemic1.Items.AddRange(New Object() {"ປົກກະຕິ", "ຈືດມ້ານ"})
        Me.txt_Anaemic1.Location = New System.Drawing.Point(306, 0)
        Me.txt_Anaemic1.Name = "txt_Anaemic1"
        Me.txt_Anaemic1.Size = New System.Drawing.Size(223, 32)
        Me.txt_Anaemic1.TabIndex = 468
        '
        'txt_Anaemic2
        '
        Me.txt_Anaemic2.Enabled = False
        Me.txt_Anaemic2.FormattingEnabled = True
        Me.txt_Anaemic2.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.txt_Anaemic2.Location = New System.Drawing.Point(453, 35)
        Me.txt_Anaemic2.Name = "txt_Anaemic2"
        Me.txt_Anaemic2.Size = New System.Drawing.Size(74, 32)
        Me.txt_Anaemic2.TabIndex = 469
        '
        'txt_HearthBeat
        '
        Me.txt_HearthBeat.FormattingEnabled = True
        Me.txt_HearthBeat.Items.AddRange(New Object() {"80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200"})
        Me.txt_HearthBeat.Location = New System.Drawing.Point(705, 93)
        Me.txt_HearthBeat.Name = "txt_HearthBeat"
        Me.txt_HearthBeat.Size = New System.Drawing.Size(176, 32)
        Me.txt_HearthBeat.TabIndex = 471
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Radio3)
        Me.Panel1.Controls.Add(Me.Radio2)
        Me.Panel1.Controls.Add(Me.Radio1)
        Me.Panel1.Controls.Add(Me.txt_Anaemic3)
        Me.Panel1.Controls.Add(Me.txt_Anaemic2)
        Me.Panel1.Controls.Add(Me.txt_Anaemic1)
        Me.Panel1.Location = New System.Drawing.Point(702, 162)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 108)
        Me.Panel1.TabIndex = 474
        '
        'Radio3
        '
        Me.Radio3.Location = New System.Drawing.Point(3, 68)
        Me.Radio3.Name = "Radio3"
        Me.Radio3.Size = New System.Drawing.Size(440, 26)
        Me.Radio3.TabIndex = 45846
        Me.Radio3.Text = "ການກວດເລືອດ ວັດແທກຄວາມເຂັ້ມຂຸ້ນຂອງເລືອດ (%) Hematocrit"
        Me.Radio3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Radio3.UseVisualStyleBackColor = True
        '
        'Radio2
        '
        Me.Radio2.Location = New System.Drawing.Point(4, 36)
        Me.Radio2.Name = "Radio2"
        Me.Radio2.Size = New System.Drawing.Size(440, 26)
        Me.Radio2.TabIndex = 45845
        Me.Radio2.Text = "ການກວດເລືອດ ວັດແທກເມັດສີເລືອດ (g/dl)  Hemoglobin"
        Me.Radio2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Radio2.UseVisualStyleBackColor = True
        '
        'Radio1
        '
        Me.Radio1.Location = New System.Drawing.Point(4, 3)
        Me.Radio1.Name = "Radio1"
        Me.Radio1.Size = New System.Drawing.Size(162, 26)
        Me.Radio1.TabIndex = 45844
        Me.Radio1.Text = "ການສັງເກດ"
        Me.Radio1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Radio1.UseVisualStyleBackColor = True
        '
        'txt_Anaemic3
        '
        Me.txt_Anaemic3.Enabled = False
        Me.txt_Anaemic3.FormattingEnabled = True
        Me.txt_Anaemic3.Items.AddRange(New Object() {"15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60"})
        Me.txt_Anaemic3.Location = New System.Drawing.Point(453, 69)
        Me.txt_Anaemic3.Name = "txt_Anaemic3"
        Me.txt_Anaemic3.Size = New System.Drawing.Size(74, 32)
        Me.txt_Anaemic3.TabIndex = 475
        '
        'Chk_90Unit
        '
        Me.Chk_90Unit.Location = New System.Drawing.Point(170, 471)
        Me.Chk_90Unit.Name = "Chk_90Unit"
        Me.Chk_90Unit.Size = New System.Drawing.Size(251, 26)
        Me.Chk_90Unit.TabIndex = 475
        Me.Chk_90Unit.Text = "ໄດ້ຮັບທາດເຫຼັກ/ກົດໂຟລິກ 90 ເມັດ"
        Me.Chk_90Unit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_90Unit.UseVisualStyleBackColor = True
        '
        'Chk_HIV
        '
        Me.Chk_HIV.Location = New System.Drawing.Point(170, 504)
        Me.Chk_HIV.Name = "Chk_HIV"
        Me.Chk_HIV.Size = New System.Drawing.Size(251, 30)
        Me.Chk_HIV.TabIndex = 476
        Me.Chk_HIV.Text = "ທີ່ໄດ້ຮັບຄຳປຶກສາກ່ຽວກັບເອດສ"
        Me.Chk_HIV.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_HIV.UseVisualStyleBackColor = True
        '
        'chk_CheckHIV
        '
        Me.chk_CheckHIV.Location = New System.Drawing.Point(170, 540)
        Me.chk_CheckHIV.Name = "chk_CheckHIV"
        Me.chk_CheckHIV.Size = New System.Drawing.Size(251, 26)
        Me.chk_CheckHIV.TabIndex = 477
        Me.chk_CheckHIV.Text = "ໄດ້ກວດຫາເຊື້ອເຮັສໄອວີ"
        Me.chk_CheckHIV.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chk_CheckHIV.UseVisualStyleBackColor = True
        '
        'txt_Position_ID
        '
        Me.txt_Position_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Position_ID.Location = New System.Drawing.Point(910, 10)
        Me.txt_Position_ID.Name = "txt_Position_ID"
        Me.txt_Position_ID.Size = New System.Drawing.Size(73, 35)
        Me.txt_Position_ID.TabIndex = 478
        Me.txt_Position_ID.Visible = False
        '
        'txt_Baby_Move_ID
        '
        Me.txt_Baby_Move_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Baby_Move_ID.Location = New System.Drawing.Point(807, 126)
        Me.txt_Baby_Move_ID.Name = "txt_Baby_Move_ID"
        Me.txt_Baby_Move_ID.Size = New System.Drawing.Size(73, 35)
        Me.txt_Baby_Move_ID.TabIndex = 479
        Me.txt_Baby_Move_ID.Visible = False
        '
        'chk_HepB
        '
        Me.chk_HepB.Location = New System.Drawing.Point(170, 572)
        Me.chk_HepB.Name = "chk_HepB"
        Me.chk_HepB.Size = New System.Drawing.Size(239, 26)
        Me.chk_HepB.TabIndex = 480
        Me.chk_HepB.Text = "ໄດ້ກວດຫາເຊື້ອຕັບອັກເສບສະນິດB"
        Me.chk_HepB.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_HepB.UseVisualStyleBackColor = True
        '
        'txtcount
        '
        Me.txtcount.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtcount.Location = New System.Drawing.Point(1191, 4)
        Me.txtcount.Name = "txtcount"
        Me.txtcount.Size = New System.Drawing.Size(73, 35)
        Me.txtcount.TabIndex = 481
        Me.txtcount.Visible = False
        '
        'Cmb_HDist
        '
        Me.Cmb_HDist.FormattingEnabled = True
        Me.Cmb_HDist.Location = New System.Drawing.Point(404, 8)
        Me.Cmb_HDist.Name = "Cmb_HDist"
        Me.Cmb_HDist.Size = New System.Drawing.Size(257, 32)
        Me.Cmb_HDist.TabIndex = 483
        Me.Cmb_HDist.Visible = False
        '
        'Lab_Hdist
        '
        Me.Lab_Hdist.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lab_Hdist.Location = New System.Drawing.Point(331, 15)
        Me.Lab_Hdist.Name = "Lab_Hdist"
        Me.Lab_Hdist.Size = New System.Drawing.Size(55, 24)
        Me.Lab_Hdist.TabIndex = 482
        Me.Lab_Hdist.Text = "ໂຮງໝໍ"
        Me.Lab_Hdist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lab_Hdist.Visible = False
        '
        'txt_Dist_id
        '
        Me.txt_Dist_id.Location = New System.Drawing.Point(1197, 380)
        Me.txt_Dist_id.Name = "txt_Dist_id"
        Me.txt_Dist_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Dist_id.TabIndex = 45830
        Me.txt_Dist_id.Visible = False
        '
        'txtHealth_ID
        '
        Me.txtHealth_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHealth_ID.Location = New System.Drawing.Point(1067, 382)
        Me.txtHealth_ID.Name = "txtHealth_ID"
        Me.txtHealth_ID.ReadOnly = True
        Me.txtHealth_ID.Size = New System.Drawing.Size(71, 35)
        Me.txtHealth_ID.TabIndex = 457
        Me.txtHealth_ID.Visible = False
        '
        'txtdist_id
        '
        Me.txtdist_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtdist_id.Location = New System.Drawing.Point(974, 382)
        Me.txtdist_id.Name = "txtdist_id"
        Me.txtdist_id.ReadOnly = True
        Me.txtdist_id.Size = New System.Drawing.Size(71, 35)
        Me.txtdist_id.TabIndex = 458
        Me.txtdist_id.Visible = False
        '
        'txt_Pregn_Age
        '
        Me.txt_Pregn_Age.FormattingEnabled = True
        Me.txt_Pregn_Age.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40"})
        Me.txt_Pregn_Age.Location = New System.Drawing.Point(170, 344)
        Me.txt_Pregn_Age.Name = "txt_Pregn_Age"
        Me.txt_Pregn_Age.Size = New System.Drawing.Size(152, 32)
        Me.txt_Pregn_Age.TabIndex = 45831
        '
        'Cmb_Center
        '
        Me.Cmb_Center.FormattingEnabled = True
        Me.Cmb_Center.Location = New System.Drawing.Point(337, 8)
        Me.Cmb_Center.Name = "Cmb_Center"
        Me.Cmb_Center.Size = New System.Drawing.Size(324, 32)
        Me.Cmb_Center.TabIndex = 45832
        Me.Cmb_Center.Visible = False
        '
        'txtcenter_ID
        '
        Me.txtcenter_ID.Location = New System.Drawing.Point(1220, 539)
        Me.txtcenter_ID.Name = "txtcenter_ID"
        Me.txtcenter_ID.Size = New System.Drawing.Size(46, 35)
        Me.txtcenter_ID.TabIndex = 45833
        Me.txtcenter_ID.Visible = False
        '
        'Cmb_Prov
        '
        Me.Cmb_Prov.FormattingEnabled = True
        Me.Cmb_Prov.Location = New System.Drawing.Point(404, 7)
        Me.Cmb_Prov.Name = "Cmb_Prov"
        Me.Cmb_Prov.Size = New System.Drawing.Size(257, 32)
        Me.Cmb_Prov.TabIndex = 45835
        Me.Cmb_Prov.Visible = False
        '
        'txtProv_id
        '
        Me.txtProv_id.Location = New System.Drawing.Point(1254, 427)
        Me.txtProv_id.Name = "txtProv_id"
        Me.txtProv_id.Size = New System.Drawing.Size(54, 35)
        Me.txtProv_id.TabIndex = 45834
        '
        'Chk_LBLocat
        '
        Me.Chk_LBLocat.AutoSize = True
        Me.Chk_LBLocat.Location = New System.Drawing.Point(152, 53)
        Me.Chk_LBLocat.Name = "Chk_LBLocat"
        Me.Chk_LBLocat.Size = New System.Drawing.Size(173, 28)
        Me.Chk_LBLocat.TabIndex = 45836
        Me.Chk_LBLocat.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ"
        Me.Chk_LBLocat.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Chk_LBLocat.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Cmb_Center)
        Me.Panel2.Controls.Add(Me.LBHS)
        Me.Panel2.Controls.Add(Me.Chk_LBLocat)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Cmb_Prov)
        Me.Panel2.Controls.Add(Me.txt_Place)
        Me.Panel2.Controls.Add(Me.Cmb_Health)
        Me.Panel2.Controls.Add(Me.Lab_Hdist)
        Me.Panel2.Controls.Add(Me.Cmb_HDist)
        Me.Panel2.Controls.Add(Me.txtLocat)
        Me.Panel2.Location = New System.Drawing.Point(574, 423)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(674, 98)
        Me.Panel2.TabIndex = 45837
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(516, 353)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(185, 24)
        Me.Label18.TabIndex = 45839
        Me.Label18.Text = "ຊື່ແພດຜູ້ກວດ:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtdocter
        '
        Me.txtdocter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtdocter.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtdocter.Location = New System.Drawing.Point(703, 344)
        Me.txtdocter.Name = "txtdocter"
        Me.txtdocter.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtdocter.Size = New System.Drawing.Size(486, 35)
        Me.txtdocter.TabIndex = 45838
        '
        'Chk_30Unit
        '
        Me.Chk_30Unit.Location = New System.Drawing.Point(170, 411)
        Me.Chk_30Unit.Name = "Chk_30Unit"
        Me.Chk_30Unit.Size = New System.Drawing.Size(251, 26)
        Me.Chk_30Unit.TabIndex = 45840
        Me.Chk_30Unit.Text = "ໄດ້ຮັບທາດເຫຼັກ/ກົດໂຟລິກ 30 ເມັດ"
        Me.Chk_30Unit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_30Unit.UseVisualStyleBackColor = True
        '
        'Chk_60Unit
        '
        Me.Chk_60Unit.Location = New System.Drawing.Point(170, 441)
        Me.Chk_60Unit.Name = "Chk_60Unit"
        Me.Chk_60Unit.Size = New System.Drawing.Size(251, 26)
        Me.Chk_60Unit.TabIndex = 45841
        Me.Chk_60Unit.Text = "ໄດ້ຮັບທາດເຫຼັກ/ກົດໂຟລິກ 60 ເມັດ"
        Me.Chk_60Unit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_60Unit.UseVisualStyleBackColor = True
        '
        'txtqty_Baby
        '
        Me.txtqty_Baby.FormattingEnabled = True
        Me.txtqty_Baby.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.txtqty_Baby.Location = New System.Drawing.Point(1040, 126)
        Me.txtqty_Baby.Name = "txtqty_Baby"
        Me.txtqty_Baby.Size = New System.Drawing.Size(149, 32)
        Me.txtqty_Baby.TabIndex = 45843
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(891, 131)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(151, 24)
        Me.Label20.TabIndex = 45842
        Me.Label20.Text = "ຖືພາຄັ້ງນີ້ມີເດັກຈັກຄົນ:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frm_Check
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1320, 629)
        Me.Controls.Add(Me.txt_Baby_Move)
        Me.Controls.Add(Me.txtqty_Baby)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Chk_60Unit)
        Me.Controls.Add(Me.Chk_30Unit)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtdocter)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtProv_id)
        Me.Controls.Add(Me.txtcenter_ID)
        Me.Controls.Add(Me.txt_Pregn_Age)
        Me.Controls.Add(Me.txt_Dist_id)
        Me.Controls.Add(Me.txtcount)
        Me.Controls.Add(Me.chk_HepB)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt_Baby_Move_ID)
        Me.Controls.Add(Me.txt_Position_ID)
        Me.Controls.Add(Me.chk_CheckHIV)
        Me.Controls.Add(Me.Chk_HIV)
        Me.Controls.Add(Me.Chk_90Unit)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txt_HearthBeat)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt_Position_Other)
        Me.Controls.Add(Me.txt_Position)
        Me.Controls.Add(Me.txt_Blood_Pressure2)
        Me.Controls.Add(Me.txt_Blood_Pressure)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_Uterus_Heigth)
        Me.Controls.Add(Me.txtdist_id)
        Me.Controls.Add(Me.txtHealth_ID)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.txt_TimeTh)
        Me.Controls.Add(Me.txt_Place_ID)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.txtPlace)
        Me.Controls.Add(Me.txtStff_NmL)
        Me.Controls.Add(Me.txtStff_Id)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chk_next_day)
        Me.Controls.Add(Me.chk_Birth_Date)
        Me.Controls.Add(Me.txt_Birth_Date)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txt_Weight)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txt_Next_Day)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txt_Other_State)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_Mobile)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtrematk)
        Me.Controls.Add(Me.txtCust_Nm)
        Me.Controls.Add(Me.txtBar_Code)
        Me.Controls.Add(Me.txt_Doc_Remark)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBook_Id)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBill_no)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.Button6)
        Me.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.Name = "Frm_Check"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Books"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
