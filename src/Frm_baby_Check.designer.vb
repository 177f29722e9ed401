Partial Class Frm_baby_Check
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_baby_Check))
        Me.txtBill_no = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBook_Id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBar_Code = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtrematk = New System.Windows.Forms.TextBox()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.txtbaby_id = New System.Windows.Forms.TextBox()
        Me.txt_Next_Day = New System.Windows.Forms.DateTimePicker()
        Me.txt_TimeTh = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox()
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker()
        Me.chk_next_day = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtStff_Id = New System.Windows.Forms.TextBox()
        Me.txtStff_NmL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FG2 = New AxVSFlex8U.AxVSFlexGrid()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.chk_EatMil1 = New System.Windows.Forms.CheckBox()
        Me.txt_Baby_Name = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DT_Birth = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtBaby_Barcode = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_Place_ID = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.txt_Place = New System.Windows.Forms.ComboBox()
        Me.txtdist_id = New System.Windows.Forms.TextBox()
        Me.txtHealth_ID = New System.Windows.Forms.TextBox()
        Me.txtEyes_Comment = New System.Windows.Forms.TextBox()
        Me.txtEyes = New System.Windows.Forms.ComboBox()
        Me.txtBaby_State_Comment = New System.Windows.Forms.TextBox()
        Me.txtBaby_State = New System.Windows.Forms.ComboBox()
        Me.txtNavel_Comment = New System.Windows.Forms.TextBox()
        Me.txtNavel = New System.Windows.Forms.ComboBox()
        Me.txtUrine = New System.Windows.Forms.ComboBox()
        Me.txtExcrements_Comment = New System.Windows.Forms.TextBox()
        Me.txtExcrements = New System.Windows.Forms.ComboBox()
        Me.txtMother_Powdered = New System.Windows.Forms.ComboBox()
        Me.txtUrine_Comment = New System.Windows.Forms.TextBox()
        Me.txtBaby_State_id = New System.Windows.Forms.TextBox()
        Me.txtEyes_ID = New System.Windows.Forms.TextBox()
        Me.txtNavel_id = New System.Windows.Forms.TextBox()
        Me.txtUrine_id = New System.Windows.Forms.TextBox()
        Me.txtExcrements_Id = New System.Windows.Forms.TextBox()
        Me.txtMother_Powdered_ID = New System.Windows.Forms.TextBox()
        Me.txtMother_Powdered_Com = New System.Windows.Forms.TextBox()
        Me.Cmb_Prov = New System.Windows.Forms.ComboBox()
        Me.txtProv_id = New System.Windows.Forms.TextBox()
        Me.txtcenter_ID = New System.Windows.Forms.TextBox()
        Me.Cmb_Center = New System.Windows.Forms.ComboBox()
        Me.txtLocat = New System.Windows.Forms.TextBox()
        Me.txt_Dist_id = New System.Windows.Forms.TextBox()
        Me.Cmb_HDist = New System.Windows.Forms.ComboBox()
        Me.Lab_Hdist = New System.Windows.Forms.Label()
        Me.Cmb_Health = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Chk_LBLocat = New System.Windows.Forms.CheckBox()
        Me.LBHS = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBill_no
        '
        Me.txtBill_no.BackColor = System.Drawing.Color.White
        Me.txtBill_no.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBill_no.Location = New System.Drawing.Point(204, 49)
        Me.txtBill_no.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBill_no.Name = "txtBill_no"
        Me.txtBill_no.ReadOnly = True
        Me.txtBill_no.Size = New System.Drawing.Size(277, 35)
        Me.txtBill_no.TabIndex = 329
        Me.txtBill_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_dt
        '
        Me.txt_dt.CustomFormat = "dd/MM/yyyy"
        Me.txt_dt.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.Location = New System.Drawing.Point(201, 342)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.ShowUpDown = True
        Me.txt_dt.Size = New System.Drawing.Size(107, 35)
        Me.txt_dt.TabIndex = 332
        Me.txt_dt.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(117, 346)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 28)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "ວັນທີກວດ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 28)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "ເລກທີ່ການກວດ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(201, 268)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(318, 35)
        Me.txtName.TabIndex = 343
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 277)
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
        Me.Label5.Location = New System.Drawing.Point(79, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 24)
        Me.Label5.TabIndex = 348
        Me.Label5.Text = "Barcode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBook_Id
        '
        Me.txtBook_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBook_Id.Location = New System.Drawing.Point(203, 86)
        Me.txtBook_Id.Name = "txtBook_Id"
        Me.txtBook_Id.Size = New System.Drawing.Size(278, 35)
        Me.txtBook_Id.TabIndex = 349
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 24)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "ລະຫັດປື້ມ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBar_Code
        '
        Me.txtBar_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBar_Code.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBar_Code.Location = New System.Drawing.Point(202, 122)
        Me.txtBar_Code.Name = "txtBar_Code"
        Me.txtBar_Code.Size = New System.Drawing.Size(318, 35)
        Me.txtBar_Code.TabIndex = 351
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(557, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(381, 53)
        Me.Label19.TabIndex = 394
        Me.Label19.Text = "ຂໍ້ມູນການກວດຫຼັງເກີດຂອງເດັກ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(670, 234)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 24)
        Me.Label6.TabIndex = 395
        Me.Label6.Text = "ນ້ຳໜັກເດັກ (ກຣ):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrematk
        '
        Me.txtrematk.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtrematk.Location = New System.Drawing.Point(204, 465)
        Me.txtrematk.Multiline = True
        Me.txtrematk.Name = "txtrematk"
        Me.txtrematk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtrematk.Size = New System.Drawing.Size(840, 65)
        Me.txtrematk.TabIndex = 397
        '
        'txtWeight
        '
        Me.txtWeight.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtWeight.Location = New System.Drawing.Point(809, 228)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(214, 35)
        Me.txtWeight.TabIndex = 406
        Me.txtWeight.Text = "0"
        Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtbaby_id
        '
        Me.txtbaby_id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtbaby_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtbaby_id.Location = New System.Drawing.Point(202, 159)
        Me.txtbaby_id.Name = "txtbaby_id"
        Me.txtbaby_id.Size = New System.Drawing.Size(318, 35)
        Me.txtbaby_id.TabIndex = 415
        '
        'txt_Next_Day
        '
        Me.txt_Next_Day.CustomFormat = "dd/MM/yyyy"
        Me.txt_Next_Day.Enabled = False
        Me.txt_Next_Day.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Next_Day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Next_Day.Location = New System.Drawing.Point(1265, 418)
        Me.txt_Next_Day.Name = "txt_Next_Day"
        Me.txt_Next_Day.ShowUpDown = True
        Me.txt_Next_Day.Size = New System.Drawing.Size(152, 35)
        Me.txt_Next_Day.TabIndex = 428
        Me.txt_Next_Day.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        Me.txt_Next_Day.Visible = False
        '
        'txt_TimeTh
        '
        Me.txt_TimeTh.FormattingEnabled = True
        Me.txt_TimeTh.Location = New System.Drawing.Point(1147, 12)
        Me.txt_TimeTh.Name = "txt_TimeTh"
        Me.txt_TimeTh.Size = New System.Drawing.Size(121, 32)
        Me.txt_TimeTh.TabIndex = 430
        Me.txt_TimeTh.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(643, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 24)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "ສະພາບຂອງເດັກ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(21, 163)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(175, 24)
        Me.Label22.TabIndex = 433
        Me.Label22.Text = "ລະຫັດຂອງເດັກ:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chk_Birth_Date
        '
        Me.chk_Birth_Date.Location = New System.Drawing.Point(1266, 474)
        Me.chk_Birth_Date.Name = "chk_Birth_Date"
        Me.chk_Birth_Date.Size = New System.Drawing.Size(145, 26)
        Me.chk_Birth_Date.TabIndex = 435
        Me.chk_Birth_Date.Text = "ຄາດຄະເນມື້ເກີດ:"
        Me.chk_Birth_Date.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_Birth_Date.UseVisualStyleBackColor = True
        Me.chk_Birth_Date.Visible = False
        '
        'txt_Birth_Date
        '
        Me.txt_Birth_Date.CustomFormat = "dd/MM/yyyy"
        Me.txt_Birth_Date.Enabled = False
        Me.txt_Birth_Date.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Birth_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Birth_Date.Location = New System.Drawing.Point(1306, 469)
        Me.txt_Birth_Date.Name = "txt_Birth_Date"
        Me.txt_Birth_Date.ShowUpDown = True
        Me.txt_Birth_Date.Size = New System.Drawing.Size(152, 35)
        Me.txt_Birth_Date.TabIndex = 434
        Me.txt_Birth_Date.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        Me.txt_Birth_Date.Visible = False
        '
        'chk_next_day
        '
        Me.chk_next_day.Location = New System.Drawing.Point(1243, 424)
        Me.chk_next_day.Name = "chk_next_day"
        Me.chk_next_day.Size = New System.Drawing.Size(124, 26)
        Me.chk_next_day.TabIndex = 436
        Me.chk_next_day.Text = "ມື້ນັດຄັ້ງຕໍ່ໄປ:"
        Me.chk_next_day.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_next_day.UseVisualStyleBackColor = True
        Me.chk_next_day.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 470)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 24)
        Me.Label8.TabIndex = 437
        Me.Label8.Text = "ໝາຍເຫດ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStff_Id
        '
        Me.txtStff_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_Id.Location = New System.Drawing.Point(1109, 9)
        Me.txtStff_Id.Name = "txtStff_Id"
        Me.txtStff_Id.Size = New System.Drawing.Size(73, 35)
        Me.txtStff_Id.TabIndex = 438
        Me.txtStff_Id.Visible = False
        '
        'txtStff_NmL
        '
        Me.txtStff_NmL.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_NmL.Location = New System.Drawing.Point(1118, 19)
        Me.txtStff_NmL.Name = "txtStff_NmL"
        Me.txtStff_NmL.Size = New System.Drawing.Size(73, 35)
        Me.txtStff_NmL.TabIndex = 439
        Me.txtStff_NmL.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(-4, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 24)
        Me.Label10.TabIndex = 444
        Me.Label10.Text = "ສະຖານທີ່ແພດກວດ:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(729, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 24)
        Me.Label9.TabIndex = 448
        Me.Label9.Text = "ສາຍບື:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(687, 308)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 24)
        Me.Label11.TabIndex = 447
        Me.Label11.Text = "ຍ່ຽວ:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(639, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 24)
        Me.Label12.TabIndex = 446
        Me.Label12.Text = "ສະພາບຕາ:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(687, 345)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 24)
        Me.Label13.TabIndex = 451
        Me.Label13.Text = "ອາຈົມ:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(649, 378)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 24)
        Me.Label14.TabIndex = 453
        Me.Label14.Text = "ປະເພດນົມທີເດັກກີນ:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.Search
        Me.Button2.Location = New System.Drawing.Point(486, 87)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 34)
        Me.Button2.TabIndex = 431
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = My.Resources.Resources.Refresh
        Me.Button4.Location = New System.Drawing.Point(1184, 306)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(36, 34)
        Me.Button4.TabIndex = 352
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(413, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 43)
        Me.Button1.TabIndex = 336
        Me.Button1.Text = "ພີມ"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(303, 4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(108, 43)
        Me.BtnSave.TabIndex = 335
        Me.BtnSave.Text = "ບັນທຶກ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddNew.Image = My.Resources.Resources.New2
        Me.BtnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddNew.Location = New System.Drawing.Point(203, 4)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FG2)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.chk_EatMil1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 335)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1056, 283)
        Me.GroupBox1.TabIndex = 455
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'FG2
        '
        Me.FG2.DataSource = Nothing
        Me.FG2.Location = New System.Drawing.Point(10, 73)
        Me.FG2.Name = "FG2"
        Me.FG2.OcxState = CType(resources.GetObject("FG2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FG2.Size = New System.Drawing.Size(1030, 199)
        Me.FG2.TabIndex = 457
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.Image = My.Resources.Resources.AddCus
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(65, 24)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 43)
        Me.Button5.TabIndex = 456
        Me.Button5.Text = "ປະຕິບັດ"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(10, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(49, 43)
        Me.Button3.TabIndex = 334
        Me.Button3.UseVisualStyleBackColor = True
        '
        'chk_EatMil1
        '
        Me.chk_EatMil1.Location = New System.Drawing.Point(689, 122)
        Me.chk_EatMil1.Name = "chk_EatMil1"
        Me.chk_EatMil1.Size = New System.Drawing.Size(246, 26)
        Me.chk_EatMil1.TabIndex = 495
        Me.chk_EatMil1.Text = "ເດັກໄດ້ດູດນົມແມ່ພາຍໃນ 6 ອາທິດ"
        Me.chk_EatMil1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_EatMil1.UseVisualStyleBackColor = True
        Me.chk_EatMil1.Visible = False
        '
        'txt_Baby_Name
        '
        Me.txt_Baby_Name.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Baby_Name.Location = New System.Drawing.Point(202, 231)
        Me.txt_Baby_Name.Name = "txt_Baby_Name"
        Me.txt_Baby_Name.ReadOnly = True
        Me.txt_Baby_Name.Size = New System.Drawing.Size(317, 35)
        Me.txt_Baby_Name.TabIndex = 456
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(51, 234)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 28)
        Me.Label15.TabIndex = 457
        Me.Label15.Text = "ຊື່ແລະນາມສະກຸນເດັກ:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DT_Birth
        '
        Me.DT_Birth.CustomFormat = "dd/MM/yyyy"
        Me.DT_Birth.Enabled = False
        Me.DT_Birth.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DT_Birth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_Birth.Location = New System.Drawing.Point(201, 305)
        Me.DT_Birth.Name = "DT_Birth"
        Me.DT_Birth.ShowUpDown = True
        Me.DT_Birth.Size = New System.Drawing.Size(107, 35)
        Me.DT_Birth.TabIndex = 459
        Me.DT_Birth.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(116, 312)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 28)
        Me.Label16.TabIndex = 458
        Me.Label16.Text = "ວັນທີເກີດ:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBaby_Barcode
        '
        Me.txtBaby_Barcode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBaby_Barcode.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBaby_Barcode.Location = New System.Drawing.Point(201, 195)
        Me.txtBaby_Barcode.Name = "txtBaby_Barcode"
        Me.txtBaby_Barcode.Size = New System.Drawing.Size(318, 35)
        Me.txtBaby_Barcode.TabIndex = 461
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(78, 199)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(117, 24)
        Me.Label17.TabIndex = 460
        Me.Label17.Text = "ບາໂຄດເດັກ:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Place_ID
        '
        Me.txt_Place_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Place_ID.Location = New System.Drawing.Point(1174, 302)
        Me.txt_Place_ID.Name = "txt_Place_ID"
        Me.txt_Place_ID.ReadOnly = True
        Me.txt_Place_ID.Size = New System.Drawing.Size(66, 35)
        Me.txt_Place_ID.TabIndex = 464
        Me.txt_Place_ID.Visible = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button7.Image = My.Resources.Resources.AddCus
        Me.Button7.Location = New System.Drawing.Point(1155, 355)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(34, 34)
        Me.Button7.TabIndex = 463
        Me.Button7.Text = "..."
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'txt_Place
        '
        Me.txt_Place.FormattingEnabled = True
        Me.txt_Place.Location = New System.Drawing.Point(162, 2)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(169, 32)
        Me.txt_Place.TabIndex = 462
        '
        'txtdist_id
        '
        Me.txtdist_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtdist_id.Location = New System.Drawing.Point(525, 195)
        Me.txtdist_id.Name = "txtdist_id"
        Me.txtdist_id.ReadOnly = True
        Me.txtdist_id.Size = New System.Drawing.Size(38, 35)
        Me.txtdist_id.TabIndex = 471
        Me.txtdist_id.Visible = False
        '
        'txtHealth_ID
        '
        Me.txtHealth_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHealth_ID.Location = New System.Drawing.Point(525, 233)
        Me.txtHealth_ID.Name = "txtHealth_ID"
        Me.txtHealth_ID.ReadOnly = True
        Me.txtHealth_ID.Size = New System.Drawing.Size(38, 35)
        Me.txtHealth_ID.TabIndex = 470
        Me.txtHealth_ID.Visible = False
        '
        'txtEyes_Comment
        '
        Me.txtEyes_Comment.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtEyes_Comment.Location = New System.Drawing.Point(1031, 192)
        Me.txtEyes_Comment.Name = "txtEyes_Comment"
        Me.txtEyes_Comment.Size = New System.Drawing.Size(232, 35)
        Me.txtEyes_Comment.TabIndex = 485
        Me.txtEyes_Comment.Visible = False
        '
        'txtEyes
        '
        Me.txtEyes.FormattingEnabled = True
        Me.txtEyes.Items.AddRange(New Object() {"ປົກກະຕິ", "ຜິດປົກກະຕິ"})
        Me.txtEyes.Location = New System.Drawing.Point(809, 193)
        Me.txtEyes.Name = "txtEyes"
        Me.txtEyes.Size = New System.Drawing.Size(214, 32)
        Me.txtEyes.TabIndex = 484
        '
        'txtBaby_State_Comment
        '
        Me.txtBaby_State_Comment.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBaby_State_Comment.Location = New System.Drawing.Point(1031, 153)
        Me.txtBaby_State_Comment.Name = "txtBaby_State_Comment"
        Me.txtBaby_State_Comment.Size = New System.Drawing.Size(232, 35)
        Me.txtBaby_State_Comment.TabIndex = 487
        Me.txtBaby_State_Comment.Visible = False
        '
        'txtBaby_State
        '
        Me.txtBaby_State.FormattingEnabled = True
        Me.txtBaby_State.Items.AddRange(New Object() {"ແຂງແຮງ", "ບໍ່ແຂງແຮງ"})
        Me.txtBaby_State.Location = New System.Drawing.Point(809, 154)
        Me.txtBaby_State.Name = "txtBaby_State"
        Me.txtBaby_State.Size = New System.Drawing.Size(214, 32)
        Me.txtBaby_State.TabIndex = 486
        '
        'txtNavel_Comment
        '
        Me.txtNavel_Comment.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtNavel_Comment.Location = New System.Drawing.Point(1031, 265)
        Me.txtNavel_Comment.Name = "txtNavel_Comment"
        Me.txtNavel_Comment.Size = New System.Drawing.Size(232, 35)
        Me.txtNavel_Comment.TabIndex = 489
        Me.txtNavel_Comment.Visible = False
        '
        'txtNavel
        '
        Me.txtNavel.FormattingEnabled = True
        Me.txtNavel.Items.AddRange(New Object() {"ປົກກະຕິ", "ຜິດປົກກະຕິ"})
        Me.txtNavel.Location = New System.Drawing.Point(809, 266)
        Me.txtNavel.Name = "txtNavel"
        Me.txtNavel.Size = New System.Drawing.Size(214, 32)
        Me.txtNavel.TabIndex = 488
        '
        'txtUrine
        '
        Me.txtUrine.FormattingEnabled = True
        Me.txtUrine.Items.AddRange(New Object() {"ປົກກະຕິ", "ຜິດປົກກະຕິ"})
        Me.txtUrine.Location = New System.Drawing.Point(809, 302)
        Me.txtUrine.Name = "txtUrine"
        Me.txtUrine.Size = New System.Drawing.Size(214, 32)
        Me.txtUrine.TabIndex = 490
        '
        'txtExcrements_Comment
        '
        Me.txtExcrements_Comment.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtExcrements_Comment.Location = New System.Drawing.Point(1031, 337)
        Me.txtExcrements_Comment.Name = "txtExcrements_Comment"
        Me.txtExcrements_Comment.Size = New System.Drawing.Size(232, 35)
        Me.txtExcrements_Comment.TabIndex = 493
        Me.txtExcrements_Comment.Visible = False
        '
        'txtExcrements
        '
        Me.txtExcrements.FormattingEnabled = True
        Me.txtExcrements.Items.AddRange(New Object() {"ປົກກະຕິ", "ຜິດປົກກະຕິ"})
        Me.txtExcrements.Location = New System.Drawing.Point(809, 338)
        Me.txtExcrements.Name = "txtExcrements"
        Me.txtExcrements.Size = New System.Drawing.Size(214, 32)
        Me.txtExcrements.TabIndex = 492
        '
        'txtMother_Powdered
        '
        Me.txtMother_Powdered.FormattingEnabled = True
        Me.txtMother_Powdered.Items.AddRange(New Object() {"ດູດນົມແມ່ພຽງຍ່າງດຽວ", "ກີນນົມປອງພຽງຍ່າງດຽວ", "ປະສົມ ດູດນົມແມ່ ແລະ ນົມປອງ", "ອື່ນໆ"})
        Me.txtMother_Powdered.Location = New System.Drawing.Point(809, 374)
        Me.txtMother_Powdered.Name = "txtMother_Powdered"
        Me.txtMother_Powdered.Size = New System.Drawing.Size(216, 32)
        Me.txtMother_Powdered.TabIndex = 494
        '
        'txtUrine_Comment
        '
        Me.txtUrine_Comment.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtUrine_Comment.Location = New System.Drawing.Point(1031, 301)
        Me.txtUrine_Comment.Name = "txtUrine_Comment"
        Me.txtUrine_Comment.Size = New System.Drawing.Size(232, 35)
        Me.txtUrine_Comment.TabIndex = 491
        Me.txtUrine_Comment.Visible = False
        '
        'txtBaby_State_id
        '
        Me.txtBaby_State_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBaby_State_id.Location = New System.Drawing.Point(1147, 47)
        Me.txtBaby_State_id.Name = "txtBaby_State_id"
        Me.txtBaby_State_id.Size = New System.Drawing.Size(44, 35)
        Me.txtBaby_State_id.TabIndex = 496
        Me.txtBaby_State_id.Visible = False
        '
        'txtEyes_ID
        '
        Me.txtEyes_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtEyes_ID.Location = New System.Drawing.Point(1149, 47)
        Me.txtEyes_ID.Name = "txtEyes_ID"
        Me.txtEyes_ID.Size = New System.Drawing.Size(44, 35)
        Me.txtEyes_ID.TabIndex = 497
        Me.txtEyes_ID.Visible = False
        '
        'txtNavel_id
        '
        Me.txtNavel_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtNavel_id.Location = New System.Drawing.Point(1199, 52)
        Me.txtNavel_id.Name = "txtNavel_id"
        Me.txtNavel_id.Size = New System.Drawing.Size(44, 35)
        Me.txtNavel_id.TabIndex = 498
        Me.txtNavel_id.Visible = False
        '
        'txtUrine_id
        '
        Me.txtUrine_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtUrine_id.Location = New System.Drawing.Point(1208, 52)
        Me.txtUrine_id.Name = "txtUrine_id"
        Me.txtUrine_id.Size = New System.Drawing.Size(44, 35)
        Me.txtUrine_id.TabIndex = 499
        Me.txtUrine_id.Visible = False
        '
        'txtExcrements_Id
        '
        Me.txtExcrements_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtExcrements_Id.Location = New System.Drawing.Point(1199, 47)
        Me.txtExcrements_Id.Name = "txtExcrements_Id"
        Me.txtExcrements_Id.Size = New System.Drawing.Size(44, 35)
        Me.txtExcrements_Id.TabIndex = 500
        Me.txtExcrements_Id.Visible = False
        '
        'txtMother_Powdered_ID
        '
        Me.txtMother_Powdered_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtMother_Powdered_ID.Location = New System.Drawing.Point(1145, 50)
        Me.txtMother_Powdered_ID.Name = "txtMother_Powdered_ID"
        Me.txtMother_Powdered_ID.Size = New System.Drawing.Size(44, 35)
        Me.txtMother_Powdered_ID.TabIndex = 501
        Me.txtMother_Powdered_ID.Visible = False
        '
        'txtMother_Powdered_Com
        '
        Me.txtMother_Powdered_Com.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtMother_Powdered_Com.Location = New System.Drawing.Point(1031, 373)
        Me.txtMother_Powdered_Com.Name = "txtMother_Powdered_Com"
        Me.txtMother_Powdered_Com.Size = New System.Drawing.Size(232, 35)
        Me.txtMother_Powdered_Com.TabIndex = 502
        Me.txtMother_Powdered_Com.Visible = False
        '
        'Cmb_Prov
        '
        Me.Cmb_Prov.FormattingEnabled = True
        Me.Cmb_Prov.Location = New System.Drawing.Point(334, 4)
        Me.Cmb_Prov.Name = "Cmb_Prov"
        Me.Cmb_Prov.Size = New System.Drawing.Size(269, 32)
        Me.Cmb_Prov.TabIndex = 45868
        Me.Cmb_Prov.Visible = False
        '
        'txtProv_id
        '
        Me.txtProv_id.Location = New System.Drawing.Point(525, 156)
        Me.txtProv_id.Name = "txtProv_id"
        Me.txtProv_id.Size = New System.Drawing.Size(37, 35)
        Me.txtProv_id.TabIndex = 45867
        Me.txtProv_id.Visible = False
        '
        'txtcenter_ID
        '
        Me.txtcenter_ID.Location = New System.Drawing.Point(525, 119)
        Me.txtcenter_ID.Name = "txtcenter_ID"
        Me.txtcenter_ID.Size = New System.Drawing.Size(38, 35)
        Me.txtcenter_ID.TabIndex = 45866
        Me.txtcenter_ID.Visible = False
        '
        'Cmb_Center
        '
        Me.Cmb_Center.FormattingEnabled = True
        Me.Cmb_Center.Location = New System.Drawing.Point(334, 3)
        Me.Cmb_Center.Name = "Cmb_Center"
        Me.Cmb_Center.Size = New System.Drawing.Size(269, 32)
        Me.Cmb_Center.TabIndex = 45865
        Me.Cmb_Center.Visible = False
        '
        'txtLocat
        '
        Me.txtLocat.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtLocat.Location = New System.Drawing.Point(334, 39)
        Me.txtLocat.Name = "txtLocat"
        Me.txtLocat.Size = New System.Drawing.Size(269, 35)
        Me.txtLocat.TabIndex = 45860
        '
        'txt_Dist_id
        '
        Me.txt_Dist_id.Location = New System.Drawing.Point(314, 309)
        Me.txt_Dist_id.Name = "txt_Dist_id"
        Me.txt_Dist_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Dist_id.TabIndex = 45864
        Me.txt_Dist_id.Visible = False
        '
        'Cmb_HDist
        '
        Me.Cmb_HDist.FormattingEnabled = True
        Me.Cmb_HDist.Location = New System.Drawing.Point(411, 2)
        Me.Cmb_HDist.Name = "Cmb_HDist"
        Me.Cmb_HDist.Size = New System.Drawing.Size(192, 32)
        Me.Cmb_HDist.TabIndex = 45863
        Me.Cmb_HDist.Visible = False
        '
        'Lab_Hdist
        '
        Me.Lab_Hdist.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lab_Hdist.Location = New System.Drawing.Point(337, 7)
        Me.Lab_Hdist.Name = "Lab_Hdist"
        Me.Lab_Hdist.Size = New System.Drawing.Size(55, 24)
        Me.Lab_Hdist.TabIndex = 45862
        Me.Lab_Hdist.Text = "ໂຮງໝໍ"
        Me.Lab_Hdist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lab_Hdist.Visible = False
        '
        'Cmb_Health
        '
        Me.Cmb_Health.FormattingEnabled = True
        Me.Cmb_Health.Location = New System.Drawing.Point(411, 3)
        Me.Cmb_Health.Name = "Cmb_Health"
        Me.Cmb_Health.Size = New System.Drawing.Size(192, 32)
        Me.Cmb_Health.TabIndex = 45859
        Me.Cmb_Health.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Chk_LBLocat)
        Me.Panel1.Controls.Add(Me.Cmb_Prov)
        Me.Panel1.Controls.Add(Me.txt_Place)
        Me.Panel1.Controls.Add(Me.Cmb_Center)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Lab_Hdist)
        Me.Panel1.Controls.Add(Me.Cmb_Health)
        Me.Panel1.Controls.Add(Me.LBHS)
        Me.Panel1.Controls.Add(Me.Cmb_HDist)
        Me.Panel1.Controls.Add(Me.txtLocat)
        Me.Panel1.Location = New System.Drawing.Point(37, 374)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(610, 87)
        Me.Panel1.TabIndex = 45869
        '
        'Chk_LBLocat
        '
        Me.Chk_LBLocat.AutoSize = True
        Me.Chk_LBLocat.Location = New System.Drawing.Point(155, 44)
        Me.Chk_LBLocat.Name = "Chk_LBLocat"
        Me.Chk_LBLocat.Size = New System.Drawing.Size(173, 28)
        Me.Chk_LBLocat.TabIndex = 45863
        Me.Chk_LBLocat.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ"
        Me.Chk_LBLocat.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Chk_LBLocat.UseVisualStyleBackColor = True
        '
        'LBHS
        '
        Me.LBHS.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LBHS.Location = New System.Drawing.Point(337, 5)
        Me.LBHS.Name = "LBHS"
        Me.LBHS.Size = New System.Drawing.Size(75, 24)
        Me.LBHS.TabIndex = 45858
        Me.LBHS.Text = "ສຸກສາລາ:"
        Me.LBHS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBHS.Visible = False
        '
        'Frm_baby_Check
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 654)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtProv_id)
        Me.Controls.Add(Me.txtcenter_ID)
        Me.Controls.Add(Me.txt_Dist_id)
        Me.Controls.Add(Me.txtMother_Powdered_Com)
        Me.Controls.Add(Me.txtMother_Powdered_ID)
        Me.Controls.Add(Me.txtExcrements_Id)
        Me.Controls.Add(Me.txtUrine_id)
        Me.Controls.Add(Me.txtNavel_id)
        Me.Controls.Add(Me.txtEyes_ID)
        Me.Controls.Add(Me.txtBaby_State_id)
        Me.Controls.Add(Me.txtMother_Powdered)
        Me.Controls.Add(Me.txtExcrements_Comment)
        Me.Controls.Add(Me.txtExcrements)
        Me.Controls.Add(Me.txtUrine_Comment)
        Me.Controls.Add(Me.txtUrine)
        Me.Controls.Add(Me.txtNavel_Comment)
        Me.Controls.Add(Me.txtNavel)
        Me.Controls.Add(Me.txtBaby_State_Comment)
        Me.Controls.Add(Me.txtBaby_State)
        Me.Controls.Add(Me.txtEyes_Comment)
        Me.Controls.Add(Me.txtEyes)
        Me.Controls.Add(Me.txtdist_id)
        Me.Controls.Add(Me.txtHealth_ID)
        Me.Controls.Add(Me.txt_Place_ID)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.txtBaby_Barcode)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.DT_Birth)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt_Baby_Name)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtBill_no)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStff_NmL)
        Me.Controls.Add(Me.txtStff_Id)
        Me.Controls.Add(Me.txtWeight)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.chk_next_day)
        Me.Controls.Add(Me.txtrematk)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chk_Birth_Date)
        Me.Controls.Add(Me.txt_TimeTh)
        Me.Controls.Add(Me.txt_Birth_Date)
        Me.Controls.Add(Me.txt_Next_Day)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtBar_Code)
        Me.Controls.Add(Me.txtbaby_id)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBook_Id)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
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
        Me.Name = "Frm_baby_Check"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Books"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.FG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
