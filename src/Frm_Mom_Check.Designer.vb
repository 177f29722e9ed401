<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Mom_Check
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Mom_Check))
        Me.txtBill_no = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBook_Id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtBar_Code = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtrematk = New System.Windows.Forms.TextBox()
        Me.txt_TimeTh = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox()
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtStff_Id = New System.Windows.Forms.TextBox()
        Me.txtStff_NmL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWatering = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUterus_Hole = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txt_Place = New System.Windows.Forms.ComboBox()
        Me.txt_Place_ID = New System.Windows.Forms.TextBox()
        Me.txtdist_id = New System.Windows.Forms.TextBox()
        Me.txtHealth_ID = New System.Windows.Forms.TextBox()
        Me.txtBlood_Pressure2 = New System.Windows.Forms.ComboBox()
        Me.txtBlood_Pressure = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtUterus_Position = New System.Windows.Forms.ComboBox()
        Me.txtBreast_Milk = New System.Windows.Forms.ComboBox()
        Me.txtBreast_Milk_Comment = New System.Windows.Forms.TextBox()
        Me.Cmb_Prov = New System.Windows.Forms.ComboBox()
        Me.txtProv_id = New System.Windows.Forms.TextBox()
        Me.txtcenter_ID = New System.Windows.Forms.TextBox()
        Me.Cmb_Center = New System.Windows.Forms.ComboBox()
        Me.txt_Dist_id = New System.Windows.Forms.TextBox()
        Me.Cmb_HDist = New System.Windows.Forms.ComboBox()
        Me.Lab_Hdist = New System.Windows.Forms.Label()
        Me.Cmb_Health = New System.Windows.Forms.ComboBox()
        Me.LBHS = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Chk_LBLocat = New System.Windows.Forms.CheckBox()
        Me.txtLocat = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBill_no
        '
        Me.txtBill_no.BackColor = System.Drawing.Color.White
        Me.txtBill_no.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBill_no.Location = New System.Drawing.Point(176, 49)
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
        Me.txt_dt.Location = New System.Drawing.Point(176, 160)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.ShowUpDown = True
        Me.txt_dt.Size = New System.Drawing.Size(107, 35)
        Me.txt_dt.TabIndex = 332
        Me.txt_dt.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(385, 4)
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
        Me.Label1.Location = New System.Drawing.Point(92, 164)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 28)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "ວັນທີກວດ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(275, 4)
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
        Me.Label2.Location = New System.Drawing.Point(55, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 28)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "ເລກທີ່ການກວດ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnAddNew
        '
        Me.BtnAddNew.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddNew.Image = My.Resources.Resources.New2
        Me.BtnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddNew.Location = New System.Drawing.Point(175, 4)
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
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(175, 198)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(318, 35)
        Me.txtName.TabIndex = 343
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 207)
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
        Me.Label5.Location = New System.Drawing.Point(52, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 24)
        Me.Label5.TabIndex = 348
        Me.Label5.Text = "Barcode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBook_Id
        '
        Me.txtBook_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBook_Id.Location = New System.Drawing.Point(175, 86)
        Me.txtBook_Id.Name = "txtBook_Id"
        Me.txtBook_Id.Size = New System.Drawing.Size(278, 35)
        Me.txtBook_Id.TabIndex = 349
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(60, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 24)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "ລະຫັດປື້ມ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = My.Resources.Resources.Refresh
        Me.Button4.Location = New System.Drawing.Point(347, 343)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(36, 34)
        Me.Button4.TabIndex = 352
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'txtBar_Code
        '
        Me.txtBar_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBar_Code.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBar_Code.Location = New System.Drawing.Point(175, 123)
        Me.txtBar_Code.Name = "txtBar_Code"
        Me.txtBar_Code.Size = New System.Drawing.Size(318, 35)
        Me.txtBar_Code.TabIndex = 351
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(499, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(424, 53)
        Me.Label19.TabIndex = 394
        Me.Label19.Text = "ຂໍ້ມູນການກວດຫຼັງເກີດຂອງແມ່"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(663, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(141, 24)
        Me.Label6.TabIndex = 395
        Me.Label6.Text = "ລະດັບມົດລູກ (ຊມ):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrematk
        '
        Me.txtrematk.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtrematk.Location = New System.Drawing.Point(171, 328)
        Me.txtrematk.Multiline = True
        Me.txtrematk.Name = "txtrematk"
        Me.txtrematk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtrematk.Size = New System.Drawing.Size(324, 86)
        Me.txtrematk.TabIndex = 397
        '
        'txt_TimeTh
        '
        Me.txt_TimeTh.FormattingEnabled = True
        Me.txt_TimeTh.Location = New System.Drawing.Point(1135, 4)
        Me.txt_TimeTh.Name = "txt_TimeTh"
        Me.txt_TimeTh.Size = New System.Drawing.Size(121, 32)
        Me.txt_TimeTh.TabIndex = 430
        Me.txt_TimeTh.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.Search
        Me.Button2.Location = New System.Drawing.Point(461, 87)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 34)
        Me.Button2.TabIndex = 431
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(663, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 24)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "ຄວາມດັນເລືອດ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_Birth_Date
        '
        Me.chk_Birth_Date.Location = New System.Drawing.Point(993, 465)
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
        Me.txt_Birth_Date.Location = New System.Drawing.Point(1147, 460)
        Me.txt_Birth_Date.Name = "txt_Birth_Date"
        Me.txt_Birth_Date.ShowUpDown = True
        Me.txt_Birth_Date.Size = New System.Drawing.Size(152, 35)
        Me.txt_Birth_Date.TabIndex = 434
        Me.txt_Birth_Date.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        Me.txt_Birth_Date.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(64, 348)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 24)
        Me.Label8.TabIndex = 437
        Me.Label8.Text = "ໝາຍເຫດ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStff_Id
        '
        Me.txtStff_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_Id.Location = New System.Drawing.Point(977, 4)
        Me.txtStff_Id.Name = "txtStff_Id"
        Me.txtStff_Id.Size = New System.Drawing.Size(73, 35)
        Me.txtStff_Id.TabIndex = 438
        Me.txtStff_Id.Visible = False
        '
        'txtStff_NmL
        '
        Me.txtStff_NmL.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_NmL.Location = New System.Drawing.Point(1056, 4)
        Me.txtStff_NmL.Name = "txtStff_NmL"
        Me.txtStff_NmL.Size = New System.Drawing.Size(73, 35)
        Me.txtStff_NmL.TabIndex = 439
        Me.txtStff_NmL.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(141, 24)
        Me.Label10.TabIndex = 444
        Me.Label10.Text = "ສະຖານທີ່ແພດກວດ:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(597, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(205, 24)
        Me.Label9.TabIndex = 448
        Me.Label9.Text = "ລັກສະນະນ້ຳໄຫຼຈາກຊ່ອງຄອດ:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWatering
        '
        Me.txtWatering.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtWatering.Location = New System.Drawing.Point(808, 195)
        Me.txtWatering.Name = "txtWatering"
        Me.txtWatering.Size = New System.Drawing.Size(256, 35)
        Me.txtWatering.TabIndex = 450
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(605, 237)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(198, 24)
        Me.Label11.TabIndex = 447
        Me.Label11.Text = "ຫົວນົມ/ການມາຂອງນ້ຳນົມ:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUterus_Hole
        '
        Me.txtUterus_Hole.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtUterus_Hole.Location = New System.Drawing.Point(808, 159)
        Me.txtUterus_Hole.Name = "txtUterus_Hole"
        Me.txtUterus_Hole.Size = New System.Drawing.Size(257, 35)
        Me.txtUterus_Hole.TabIndex = 445
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(639, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 24)
        Me.Label12.TabIndex = 446
        Me.Label12.Text = "ກວດປາກມົດລູກ:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.Image = My.Resources.Resources.AddCus
        Me.Button3.Location = New System.Drawing.Point(367, 160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 34)
        Me.Button3.TabIndex = 452
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'txt_Place
        '
        Me.txt_Place.FormattingEnabled = True
        Me.txt_Place.Location = New System.Drawing.Point(152, 1)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(141, 32)
        Me.txt_Place.TabIndex = 451
        '
        'txt_Place_ID
        '
        Me.txt_Place_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Place_ID.Location = New System.Drawing.Point(289, 159)
        Me.txt_Place_ID.Name = "txt_Place_ID"
        Me.txt_Place_ID.ReadOnly = True
        Me.txt_Place_ID.Size = New System.Drawing.Size(71, 35)
        Me.txt_Place_ID.TabIndex = 453
        Me.txt_Place_ID.Visible = False
        '
        'txtdist_id
        '
        Me.txtdist_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtdist_id.Location = New System.Drawing.Point(501, 82)
        Me.txtdist_id.Name = "txtdist_id"
        Me.txtdist_id.ReadOnly = True
        Me.txtdist_id.Size = New System.Drawing.Size(71, 35)
        Me.txtdist_id.TabIndex = 477
        Me.txtdist_id.Visible = False
        '
        'txtHealth_ID
        '
        Me.txtHealth_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHealth_ID.Location = New System.Drawing.Point(499, 123)
        Me.txtHealth_ID.Name = "txtHealth_ID"
        Me.txtHealth_ID.ReadOnly = True
        Me.txtHealth_ID.Size = New System.Drawing.Size(71, 35)
        Me.txtHealth_ID.TabIndex = 476
        Me.txtHealth_ID.Visible = False
        '
        'txtBlood_Pressure2
        '
        Me.txtBlood_Pressure2.FormattingEnabled = True
        Me.txtBlood_Pressure2.Items.AddRange(New Object() {"20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200"})
        Me.txtBlood_Pressure2.Location = New System.Drawing.Point(945, 89)
        Me.txtBlood_Pressure2.Name = "txtBlood_Pressure2"
        Me.txtBlood_Pressure2.Size = New System.Drawing.Size(116, 32)
        Me.txtBlood_Pressure2.TabIndex = 480
        '
        'txtBlood_Pressure
        '
        Me.txtBlood_Pressure.FormattingEnabled = True
        Me.txtBlood_Pressure.Items.AddRange(New Object() {"70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", "138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250"})
        Me.txtBlood_Pressure.Location = New System.Drawing.Point(808, 89)
        Me.txtBlood_Pressure.Name = "txtBlood_Pressure"
        Me.txtBlood_Pressure.Size = New System.Drawing.Size(104, 32)
        Me.txtBlood_Pressure.TabIndex = 479
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(919, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 35)
        Me.Label13.TabIndex = 478
        Me.Label13.Text = "/"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUterus_Position
        '
        Me.txtUterus_Position.FormattingEnabled = True
        Me.txtUterus_Position.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.txtUterus_Position.Location = New System.Drawing.Point(808, 123)
        Me.txtUterus_Position.Name = "txtUterus_Position"
        Me.txtUterus_Position.Size = New System.Drawing.Size(104, 32)
        Me.txtUterus_Position.TabIndex = 481
        '
        'txtBreast_Milk
        '
        Me.txtBreast_Milk.FormattingEnabled = True
        Me.txtBreast_Milk.Items.AddRange(New Object() {"ປົກກະຕິ", "ຜິດປົກກະຕິ"})
        Me.txtBreast_Milk.Location = New System.Drawing.Point(809, 232)
        Me.txtBreast_Milk.Name = "txtBreast_Milk"
        Me.txtBreast_Milk.Size = New System.Drawing.Size(103, 32)
        Me.txtBreast_Milk.TabIndex = 482
        '
        'txtBreast_Milk_Comment
        '
        Me.txtBreast_Milk_Comment.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBreast_Milk_Comment.Location = New System.Drawing.Point(920, 231)
        Me.txtBreast_Milk_Comment.Name = "txtBreast_Milk_Comment"
        Me.txtBreast_Milk_Comment.Size = New System.Drawing.Size(299, 35)
        Me.txtBreast_Milk_Comment.TabIndex = 483
        '
        'Cmb_Prov
        '
        Me.Cmb_Prov.FormattingEnabled = True
        Me.Cmb_Prov.Location = New System.Drawing.Point(303, 4)
        Me.Cmb_Prov.Name = "Cmb_Prov"
        Me.Cmb_Prov.Size = New System.Drawing.Size(268, 32)
        Me.Cmb_Prov.TabIndex = 45857
        Me.Cmb_Prov.Visible = False
        '
        'txtProv_id
        '
        Me.txtProv_id.Location = New System.Drawing.Point(943, 278)
        Me.txtProv_id.Name = "txtProv_id"
        Me.txtProv_id.Size = New System.Drawing.Size(46, 35)
        Me.txtProv_id.TabIndex = 45856
        Me.txtProv_id.Visible = False
        '
        'txtcenter_ID
        '
        Me.txtcenter_ID.Location = New System.Drawing.Point(996, 278)
        Me.txtcenter_ID.Name = "txtcenter_ID"
        Me.txtcenter_ID.Size = New System.Drawing.Size(46, 35)
        Me.txtcenter_ID.TabIndex = 45855
        Me.txtcenter_ID.Visible = False
        '
        'Cmb_Center
        '
        Me.Cmb_Center.FormattingEnabled = True
        Me.Cmb_Center.Location = New System.Drawing.Point(303, 3)
        Me.Cmb_Center.Name = "Cmb_Center"
        Me.Cmb_Center.Size = New System.Drawing.Size(269, 32)
        Me.Cmb_Center.TabIndex = 45854
        Me.Cmb_Center.Visible = False
        '
        'txt_Dist_id
        '
        Me.txt_Dist_id.Location = New System.Drawing.Point(1048, 278)
        Me.txt_Dist_id.Name = "txt_Dist_id"
        Me.txt_Dist_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Dist_id.TabIndex = 45853
        Me.txt_Dist_id.Visible = False
        '
        'Cmb_HDist
        '
        Me.Cmb_HDist.FormattingEnabled = True
        Me.Cmb_HDist.Location = New System.Drawing.Point(374, 4)
        Me.Cmb_HDist.Name = "Cmb_HDist"
        Me.Cmb_HDist.Size = New System.Drawing.Size(198, 32)
        Me.Cmb_HDist.TabIndex = 45852
        Me.Cmb_HDist.Visible = False
        '
        'Lab_Hdist
        '
        Me.Lab_Hdist.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lab_Hdist.Location = New System.Drawing.Point(299, 9)
        Me.Lab_Hdist.Name = "Lab_Hdist"
        Me.Lab_Hdist.Size = New System.Drawing.Size(55, 24)
        Me.Lab_Hdist.TabIndex = 45851
        Me.Lab_Hdist.Text = "ໂຮງໝໍ"
        Me.Lab_Hdist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lab_Hdist.Visible = False
        '
        'Cmb_Health
        '
        Me.Cmb_Health.FormattingEnabled = True
        Me.Cmb_Health.Location = New System.Drawing.Point(374, 3)
        Me.Cmb_Health.Name = "Cmb_Health"
        Me.Cmb_Health.Size = New System.Drawing.Size(198, 32)
        Me.Cmb_Health.TabIndex = 45848
        Me.Cmb_Health.Visible = False
        '
        'LBHS
        '
        Me.LBHS.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LBHS.Location = New System.Drawing.Point(299, 9)
        Me.LBHS.Name = "LBHS"
        Me.LBHS.Size = New System.Drawing.Size(75, 24)
        Me.LBHS.TabIndex = 45847
        Me.LBHS.Text = "ສຸກສາລາ:"
        Me.LBHS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBHS.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Chk_LBLocat)
        Me.Panel1.Controls.Add(Me.txtLocat)
        Me.Panel1.Controls.Add(Me.txt_Place)
        Me.Panel1.Controls.Add(Me.Cmb_Prov)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Cmb_Center)
        Me.Panel1.Controls.Add(Me.Lab_Hdist)
        Me.Panel1.Controls.Add(Me.Cmb_HDist)
        Me.Panel1.Controls.Add(Me.LBHS)
        Me.Panel1.Controls.Add(Me.Cmb_Health)
        Me.Panel1.Location = New System.Drawing.Point(21, 237)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(578, 86)
        Me.Panel1.TabIndex = 45858
        '
        'Chk_LBLocat
        '
        Me.Chk_LBLocat.AutoSize = True
        Me.Chk_LBLocat.Location = New System.Drawing.Point(120, 40)
        Me.Chk_LBLocat.Name = "Chk_LBLocat"
        Me.Chk_LBLocat.Size = New System.Drawing.Size(173, 28)
        Me.Chk_LBLocat.TabIndex = 45859
        Me.Chk_LBLocat.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ"
        Me.Chk_LBLocat.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Chk_LBLocat.UseVisualStyleBackColor = True
        '
        'txtLocat
        '
        Me.txtLocat.Enabled = False
        Me.txtLocat.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtLocat.Location = New System.Drawing.Point(303, 38)
        Me.txtLocat.Name = "txtLocat"
        Me.txtLocat.Size = New System.Drawing.Size(269, 35)
        Me.txtLocat.TabIndex = 45858
        '
        'Frm_Mom_Check
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1231, 438)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtProv_id)
        Me.Controls.Add(Me.txtcenter_ID)
        Me.Controls.Add(Me.txt_Dist_id)
        Me.Controls.Add(Me.txtBreast_Milk_Comment)
        Me.Controls.Add(Me.txtBreast_Milk)
        Me.Controls.Add(Me.txtUterus_Position)
        Me.Controls.Add(Me.txtBlood_Pressure2)
        Me.Controls.Add(Me.txtBlood_Pressure)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtdist_id)
        Me.Controls.Add(Me.txtHealth_ID)
        Me.Controls.Add(Me.txt_Place_ID)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtWatering)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtUterus_Hole)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtBill_no)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStff_NmL)
        Me.Controls.Add(Me.txtStff_Id)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtrematk)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chk_Birth_Date)
        Me.Controls.Add(Me.txt_TimeTh)
        Me.Controls.Add(Me.txt_Birth_Date)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtBar_Code)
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
        Me.Name = "Frm_Mom_Check"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Mom"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBill_no As System.Windows.Forms.TextBox
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnAddNew As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBook_Id As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtBar_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtrematk As System.Windows.Forms.TextBox
    Friend WithEvents txt_TimeTh As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chk_Birth_Date As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Birth_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtStff_Id As System.Windows.Forms.TextBox
    Friend WithEvents txtStff_NmL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWatering As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtUterus_Hole As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txt_Place As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Place_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtdist_id As System.Windows.Forms.TextBox
    Friend WithEvents txtHealth_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtBlood_Pressure2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBlood_Pressure As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtUterus_Position As System.Windows.Forms.ComboBox
    Friend WithEvents txtBreast_Milk As System.Windows.Forms.ComboBox
    Friend WithEvents txtBreast_Milk_Comment As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Prov As System.Windows.Forms.ComboBox
    Friend WithEvents txtProv_id As System.Windows.Forms.TextBox
    Friend WithEvents txtcenter_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Center As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Dist_id As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_HDist As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Hdist As System.Windows.Forms.Label
    Friend WithEvents Cmb_Health As System.Windows.Forms.ComboBox
    Friend WithEvents LBHS As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Chk_LBLocat As System.Windows.Forms.CheckBox
    Friend WithEvents txtLocat As System.Windows.Forms.TextBox
End Class
