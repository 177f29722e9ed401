<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Report_Brith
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFdate = New System.Windows.Forms.DateTimePicker
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtTdate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Place = New System.Windows.Forms.ComboBox
        Me.Chk_Place = New System.Windows.Forms.CheckBox
        Me.chk_but = New System.Windows.Forms.CheckBox
        Me.Chk_90Unit = New System.Windows.Forms.CheckBox
        Me.chk_EatMil1 = New System.Windows.Forms.CheckBox
        Me.Chk_Mom_Dearth = New System.Windows.Forms.CheckBox
        Me.CmbMomDaeth = New System.Windows.Forms.ComboBox
        Me.ChkBaby_Daerth = New System.Windows.Forms.CheckBox
        Me.chk_Vaccin2 = New System.Windows.Forms.CheckBox
        Me.chk_Vaccin1 = New System.Windows.Forms.CheckBox
        Me.txtMomDaeth_id = New System.Windows.Forms.TextBox
        Me.Chk_VitaminK = New System.Windows.Forms.CheckBox
        Me.txt_Place_ID = New System.Windows.Forms.TextBox
        Me.txtBaby_Daerth_id = New System.Windows.Forms.TextBox
        Me.CmbBaby_Daerth = New System.Windows.Forms.ComboBox
        Me.Chk_no_Tools = New System.Windows.Forms.CheckBox
        Me.Chk_2500g = New System.Windows.Forms.CheckBox
        Me.Chk_32 = New System.Windows.Forms.CheckBox
        Me.Chk_phatus = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtPV_NM = New System.Windows.Forms.ComboBox
        Me.cmb_Hcenter = New System.Windows.Forms.ComboBox
        Me.txtHcenter_id = New System.Windows.Forms.RichTextBox
        Me.chk_Center = New System.Windows.Forms.CheckBox
        Me.TxtPV_ID = New System.Windows.Forms.TextBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Cmb_Health_Service = New System.Windows.Forms.ComboBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Cmb_HDist = New System.Windows.Forms.ComboBox
        Me.Chk_HPro = New System.Windows.Forms.CheckBox
        Me.txt_Health_Service_id = New System.Windows.Forms.TextBox
        Me.Chk_HDist = New System.Windows.Forms.CheckBox
        Me.txt_Dist_id = New System.Windows.Forms.TextBox
        Me.Chk_Health_Service = New System.Windows.Forms.CheckBox
        Me.Chk_year = New System.Windows.Forms.RadioButton
        Me.Chk_Month = New System.Windows.Forms.RadioButton
        Me.Chk_Dt = New System.Windows.Forms.RadioButton
        Me.DT_year = New System.Windows.Forms.DateTimePicker
        Me.DT_Month = New System.Windows.Forms.DateTimePicker
        Me.txtHcenter_Sym = New System.Windows.Forms.RichTextBox
        Me.Cmb_group = New System.Windows.Forms.ComboBox
        Me.txt_header = New System.Windows.Forms.RichTextBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Saysettha OT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.Close_Form
        Me.Button1.Location = New System.Drawing.Point(-122, 347)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 85)
        Me.Button1.TabIndex = 115
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(215, -4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(205, 51)
        Me.Label19.TabIndex = 395
        Me.Label19.Text = "ລາຍງານ ການເກີດ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFdate
        '
        Me.txtFdate.CustomFormat = "dd/MM/yyyy"
        Me.txtFdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtFdate.Location = New System.Drawing.Point(101, 52)
        Me.txtFdate.Name = "txtFdate"
        Me.txtFdate.ShowUpDown = True
        Me.txtFdate.Size = New System.Drawing.Size(129, 35)
        Me.txtFdate.TabIndex = 45797
        Me.txtFdate.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(356, 6)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(64, 28)
        Me.CheckBox2.TabIndex = 45800
        Me.CheckBox2.Text = "ວັນທີ:"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Resources.preview_f2
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(52, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(135, 46)
        Me.Button3.TabIndex = 45799
        Me.Button3.Text = "ເບີ່ງ/Preview "
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.Close_Form
        Me.Button2.Location = New System.Drawing.Point(4, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(42, 46)
        Me.Button2.TabIndex = 45798
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtTdate
        '
        Me.txtTdate.CustomFormat = "dd/MM/yyyy"
        Me.txtTdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTdate.Location = New System.Drawing.Point(278, 51)
        Me.txtTdate.Name = "txtTdate"
        Me.txtTdate.ShowUpDown = True
        Me.txtTdate.Size = New System.Drawing.Size(114, 35)
        Me.txtTdate.TabIndex = 45802
        Me.txtTdate.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(232, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 24)
        Me.Label2.TabIndex = 45801
        Me.Label2.Text = "ເຖິງ:"
        '
        'txt_Place
        '
        Me.txt_Place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_Place.Enabled = False
        Me.txt_Place.FormattingEnabled = True
        Me.txt_Place.Items.AddRange(New Object() {"ທັງໝົດ", "ບໍລິການເຄື່ອນທີ່", "ໃນບ່ອນບໍລິການສຸຂະພາບ"})
        Me.txt_Place.Location = New System.Drawing.Point(148, 129)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(244, 32)
        Me.txt_Place.TabIndex = 45804
        Me.txt_Place.Visible = False
        '
        'Chk_Place
        '
        Me.Chk_Place.AutoSize = True
        Me.Chk_Place.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Place.Location = New System.Drawing.Point(30, 131)
        Me.Chk_Place.Name = "Chk_Place"
        Me.Chk_Place.Size = New System.Drawing.Size(117, 28)
        Me.Chk_Place.TabIndex = 45805
        Me.Chk_Place.Text = "ສະຖານທີ່ເກີດ:"
        Me.Chk_Place.UseVisualStyleBackColor = True
        Me.Chk_Place.Visible = False
        '
        'chk_but
        '
        Me.chk_but.AutoSize = True
        Me.chk_but.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_but.Location = New System.Drawing.Point(431, 51)
        Me.chk_but.Name = "chk_but"
        Me.chk_but.Size = New System.Drawing.Size(127, 28)
        Me.chk_but.TabIndex = 45809
        Me.chk_but.Text = "ບໍ່ແຂງແຮງ/ບັດ "
        Me.chk_but.UseVisualStyleBackColor = True
        '
        'Chk_90Unit
        '
        Me.Chk_90Unit.AutoSize = True
        Me.Chk_90Unit.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_90Unit.Location = New System.Drawing.Point(431, 217)
        Me.Chk_90Unit.Name = "Chk_90Unit"
        Me.Chk_90Unit.Size = New System.Drawing.Size(314, 28)
        Me.Chk_90Unit.TabIndex = 45811
        Me.Chk_90Unit.Text = "ແມ່ຍີງຖືພາໄດ້ຮັບທາດເຫຼັກ/ກົດໂຟລິກ 90 ເມັດ"
        Me.Chk_90Unit.UseVisualStyleBackColor = True
        '
        'chk_EatMil1
        '
        Me.chk_EatMil1.AutoSize = True
        Me.chk_EatMil1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EatMil1.Location = New System.Drawing.Point(431, 153)
        Me.chk_EatMil1.Name = "chk_EatMil1"
        Me.chk_EatMil1.Size = New System.Drawing.Size(297, 28)
        Me.chk_EatMil1.TabIndex = 45816
        Me.chk_EatMil1.Text = "ເດັກໄດ້ດູດນົມແມ່ພາຍໃນ 1 ຊົ່ວໂມງຫຼັງເກີດ"
        Me.chk_EatMil1.UseVisualStyleBackColor = True
        '
        'Chk_Mom_Dearth
        '
        Me.Chk_Mom_Dearth.AutoSize = True
        Me.Chk_Mom_Dearth.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Mom_Dearth.Location = New System.Drawing.Point(86, 375)
        Me.Chk_Mom_Dearth.Name = "Chk_Mom_Dearth"
        Me.Chk_Mom_Dearth.Size = New System.Drawing.Size(105, 28)
        Me.Chk_Mom_Dearth.TabIndex = 45817
        Me.Chk_Mom_Dearth.Text = "ແມ່ເສຍຊີວິດ"
        Me.Chk_Mom_Dearth.UseVisualStyleBackColor = True
        '
        'CmbMomDaeth
        '
        Me.CmbMomDaeth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMomDaeth.Enabled = False
        Me.CmbMomDaeth.FormattingEnabled = True
        Me.CmbMomDaeth.Items.AddRange(New Object() {"ກ່ອນເກິດ", "ຫຼັງເກີດ"})
        Me.CmbMomDaeth.Location = New System.Drawing.Point(202, 374)
        Me.CmbMomDaeth.Name = "CmbMomDaeth"
        Me.CmbMomDaeth.Size = New System.Drawing.Size(190, 32)
        Me.CmbMomDaeth.TabIndex = 45818
        '
        'ChkBaby_Daerth
        '
        Me.ChkBaby_Daerth.AutoSize = True
        Me.ChkBaby_Daerth.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBaby_Daerth.Location = New System.Drawing.Point(431, 377)
        Me.ChkBaby_Daerth.Name = "ChkBaby_Daerth"
        Me.ChkBaby_Daerth.Size = New System.Drawing.Size(111, 28)
        Me.ChkBaby_Daerth.TabIndex = 45815
        Me.ChkBaby_Daerth.Text = "ເດັກເສຍຊີວິດ"
        Me.ChkBaby_Daerth.UseVisualStyleBackColor = True
        '
        'chk_Vaccin2
        '
        Me.chk_Vaccin2.AutoSize = True
        Me.chk_Vaccin2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Vaccin2.Location = New System.Drawing.Point(431, 119)
        Me.chk_Vaccin2.Name = "chk_Vaccin2"
        Me.chk_Vaccin2.Size = New System.Drawing.Size(195, 28)
        Me.chk_Vaccin2.TabIndex = 45814
        Me.chk_Vaccin2.Text = "ໄດ້ຮັບວັກຊີນກັນວັນນະໂລກ"
        Me.chk_Vaccin2.UseVisualStyleBackColor = True
        '
        'chk_Vaccin1
        '
        Me.chk_Vaccin1.AutoSize = True
        Me.chk_Vaccin1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Vaccin1.Location = New System.Drawing.Point(431, 85)
        Me.chk_Vaccin1.Name = "chk_Vaccin1"
        Me.chk_Vaccin1.Size = New System.Drawing.Size(243, 28)
        Me.chk_Vaccin1.TabIndex = 45813
        Me.chk_Vaccin1.Text = "ໄດ້ຮັບວັກຊີນກັນຕັບອັກເສບສະນິດB"
        Me.chk_Vaccin1.UseVisualStyleBackColor = True
        '
        'txtMomDaeth_id
        '
        Me.txtMomDaeth_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtMomDaeth_id.Location = New System.Drawing.Point(756, 458)
        Me.txtMomDaeth_id.Name = "txtMomDaeth_id"
        Me.txtMomDaeth_id.Size = New System.Drawing.Size(29, 35)
        Me.txtMomDaeth_id.TabIndex = 45819
        Me.txtMomDaeth_id.Visible = False
        '
        'Chk_VitaminK
        '
        Me.Chk_VitaminK.AutoSize = True
        Me.Chk_VitaminK.Location = New System.Drawing.Point(431, 186)
        Me.Chk_VitaminK.Name = "Chk_VitaminK"
        Me.Chk_VitaminK.Size = New System.Drawing.Size(160, 28)
        Me.Chk_VitaminK.TabIndex = 45820
        Me.Chk_VitaminK.Text = "ເດັກໄດ້ຮັບວິຕາມີນ K"
        Me.Chk_VitaminK.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Chk_VitaminK.UseVisualStyleBackColor = True
        '
        'txt_Place_ID
        '
        Me.txt_Place_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Place_ID.Location = New System.Drawing.Point(417, 4)
        Me.txt_Place_ID.Name = "txt_Place_ID"
        Me.txt_Place_ID.ReadOnly = True
        Me.txt_Place_ID.Size = New System.Drawing.Size(55, 35)
        Me.txt_Place_ID.TabIndex = 45821
        Me.txt_Place_ID.Visible = False
        Me.txt_Place_ID.WordWrap = False
        '
        'txtBaby_Daerth_id
        '
        Me.txtBaby_Daerth_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBaby_Daerth_id.Location = New System.Drawing.Point(756, 414)
        Me.txtBaby_Daerth_id.Name = "txtBaby_Daerth_id"
        Me.txtBaby_Daerth_id.Size = New System.Drawing.Size(29, 35)
        Me.txtBaby_Daerth_id.TabIndex = 45823
        Me.txtBaby_Daerth_id.Visible = False
        '
        'CmbBaby_Daerth
        '
        Me.CmbBaby_Daerth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBaby_Daerth.Enabled = False
        Me.CmbBaby_Daerth.FormattingEnabled = True
        Me.CmbBaby_Daerth.Items.AddRange(New Object() {"ເດັກຕາຍມາແຕ່ໃນທ້ອງ", "ເດັກຕາຍຫຼັງເກີດ"})
        Me.CmbBaby_Daerth.Location = New System.Drawing.Point(544, 375)
        Me.CmbBaby_Daerth.Name = "CmbBaby_Daerth"
        Me.CmbBaby_Daerth.Size = New System.Drawing.Size(201, 32)
        Me.CmbBaby_Daerth.TabIndex = 45822
        '
        'Chk_no_Tools
        '
        Me.Chk_no_Tools.AutoSize = True
        Me.Chk_no_Tools.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_no_Tools.Location = New System.Drawing.Point(431, 247)
        Me.Chk_no_Tools.Name = "Chk_no_Tools"
        Me.Chk_no_Tools.Size = New System.Drawing.Size(135, 28)
        Me.Chk_no_Tools.TabIndex = 45824
        Me.Chk_no_Tools.Text = "ເກີດບໍ່ມີແພດຊ່ວຍ"
        Me.Chk_no_Tools.UseVisualStyleBackColor = True
        '
        'Chk_2500g
        '
        Me.Chk_2500g.AutoSize = True
        Me.Chk_2500g.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_2500g.Location = New System.Drawing.Point(431, 281)
        Me.Chk_2500g.Name = "Chk_2500g"
        Me.Chk_2500g.Size = New System.Drawing.Size(294, 28)
        Me.Chk_2500g.TabIndex = 45825
        Me.Chk_2500g.Text = "ເດັກມີນ້ຳໜັກຕ່ຳກວ່າ 2500 ກຼາມເວລາເກີດ"
        Me.Chk_2500g.UseVisualStyleBackColor = True
        '
        'Chk_32
        '
        Me.Chk_32.AutoSize = True
        Me.Chk_32.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_32.Location = New System.Drawing.Point(431, 313)
        Me.Chk_32.Name = "Chk_32"
        Me.Chk_32.Size = New System.Drawing.Size(215, 28)
        Me.Chk_32.TabIndex = 45826
        Me.Chk_32.Text = "ເດັກເກີດກ່ອນກຳນົດ<37ອາທິດ"
        Me.Chk_32.UseVisualStyleBackColor = True
        '
        'Chk_phatus
        '
        Me.Chk_phatus.AutoSize = True
        Me.Chk_phatus.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_phatus.Location = New System.Drawing.Point(431, 346)
        Me.Chk_phatus.Name = "Chk_phatus"
        Me.Chk_phatus.Size = New System.Drawing.Size(177, 28)
        Me.Chk_phatus.TabIndex = 45827
        Me.Chk_phatus.Text = "ເດັກເກີດດ້ວຍການຜ່າຕັດ"
        Me.Chk_phatus.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.RadioButton6)
        Me.Panel1.Controls.Add(Me.RadioButton5)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(41, 418)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(855, 113)
        Me.Panel1.TabIndex = 45828
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton6.Location = New System.Drawing.Point(388, 56)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(453, 38)
        Me.RadioButton6.TabIndex = 45819
        Me.RadioButton6.Text = "ລາຍງານສັງລວມການເງີນ ເກີດດ້ວຍການຜ່າຕັດ"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton5.Location = New System.Drawing.Point(9, 56)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(382, 38)
        Me.RadioButton5.TabIndex = 45818
        Me.RadioButton5.Text = "ລາຍງານສັງລວມການເງີນ ເກີດປົກກະຕິ"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton2.Location = New System.Drawing.Point(388, 12)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(300, 38)
        Me.RadioButton2.TabIndex = 45817
        Me.RadioButton2.Text = "ລາຍງານແບບສັງລວມ ທັງໝົດ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton1.Location = New System.Drawing.Point(9, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(224, 38)
        Me.RadioButton1.TabIndex = 45816
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ລາຍງານແບບລະອຽດ"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TxtPV_NM)
        Me.Panel2.Controls.Add(Me.cmb_Hcenter)
        Me.Panel2.Controls.Add(Me.txtHcenter_id)
        Me.Panel2.Controls.Add(Me.chk_Center)
        Me.Panel2.Controls.Add(Me.TxtPV_ID)
        Me.Panel2.Controls.Add(Me.RadioButton3)
        Me.Panel2.Controls.Add(Me.Cmb_Health_Service)
        Me.Panel2.Controls.Add(Me.RadioButton4)
        Me.Panel2.Controls.Add(Me.Cmb_HDist)
        Me.Panel2.Controls.Add(Me.Chk_HPro)
        Me.Panel2.Controls.Add(Me.txt_Health_Service_id)
        Me.Panel2.Controls.Add(Me.Chk_HDist)
        Me.Panel2.Controls.Add(Me.txt_Dist_id)
        Me.Panel2.Controls.Add(Me.Chk_Health_Service)
        Me.Panel2.Location = New System.Drawing.Point(79, 167)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(313, 201)
        Me.Panel2.TabIndex = 45832
        '
        'TxtPV_NM
        '
        Me.TxtPV_NM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtPV_NM.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPV_NM.FormattingEnabled = True
        Me.TxtPV_NM.Location = New System.Drawing.Point(121, 76)
        Me.TxtPV_NM.Name = "TxtPV_NM"
        Me.TxtPV_NM.Size = New System.Drawing.Size(176, 32)
        Me.TxtPV_NM.TabIndex = 45844
        '
        'cmb_Hcenter
        '
        Me.cmb_Hcenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Hcenter.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmb_Hcenter.FormattingEnabled = True
        Me.cmb_Hcenter.Location = New System.Drawing.Point(121, 40)
        Me.cmb_Hcenter.Name = "cmb_Hcenter"
        Me.cmb_Hcenter.Size = New System.Drawing.Size(176, 32)
        Me.cmb_Hcenter.TabIndex = 45843
        '
        'txtHcenter_id
        '
        Me.txtHcenter_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHcenter_id.Location = New System.Drawing.Point(268, 40)
        Me.txtHcenter_id.Multiline = False
        Me.txtHcenter_id.Name = "txtHcenter_id"
        Me.txtHcenter_id.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtHcenter_id.Size = New System.Drawing.Size(43, 36)
        Me.txtHcenter_id.TabIndex = 45842
        Me.txtHcenter_id.Text = ""
        Me.txtHcenter_id.Visible = False
        '
        'chk_Center
        '
        Me.chk_Center.AutoSize = True
        Me.chk_Center.Location = New System.Drawing.Point(10, 46)
        Me.chk_Center.Name = "chk_Center"
        Me.chk_Center.Size = New System.Drawing.Size(117, 28)
        Me.chk_Center.TabIndex = 45831
        Me.chk_Center.Text = "ໂຮງໝໍສູນກາງ"
        Me.chk_Center.UseVisualStyleBackColor = True
        '
        'TxtPV_ID
        '
        Me.TxtPV_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPV_ID.Location = New System.Drawing.Point(283, 76)
        Me.TxtPV_ID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtPV_ID.Name = "TxtPV_ID"
        Me.TxtPV_ID.Size = New System.Drawing.Size(28, 35)
        Me.TxtPV_ID.TabIndex = 45841
        Me.TxtPV_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtPV_ID.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Enabled = False
        Me.RadioButton3.Location = New System.Drawing.Point(10, 14)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(80, 28)
        Me.RadioButton3.TabIndex = 45822
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "ສະເພາະ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.RadioButton3.Visible = False
        '
        'Cmb_Health_Service
        '
        Me.Cmb_Health_Service.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Health_Service.FormattingEnabled = True
        Me.Cmb_Health_Service.Items.AddRange(New Object() {"ທັງໝົດ", "ບໍລິການເຄື່ອນທີ່", "ໃນບ່ອນບໍລິການສຸຂະພາບ"})
        Me.Cmb_Health_Service.Location = New System.Drawing.Point(121, 151)
        Me.Cmb_Health_Service.Name = "Cmb_Health_Service"
        Me.Cmb_Health_Service.Size = New System.Drawing.Size(176, 32)
        Me.Cmb_Health_Service.TabIndex = 45828
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Enabled = False
        Me.RadioButton4.Location = New System.Drawing.Point(225, 14)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(72, 28)
        Me.RadioButton4.TabIndex = 45823
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "ທັງໝົດ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton4.Visible = False
        '
        'Cmb_HDist
        '
        Me.Cmb_HDist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_HDist.FormattingEnabled = True
        Me.Cmb_HDist.Items.AddRange(New Object() {"ທັງໝົດ", "ບໍລິການເຄື່ອນທີ່", "ໃນບ່ອນບໍລິການສຸຂະພາບ"})
        Me.Cmb_HDist.Location = New System.Drawing.Point(121, 115)
        Me.Cmb_HDist.Name = "Cmb_HDist"
        Me.Cmb_HDist.Size = New System.Drawing.Size(176, 32)
        Me.Cmb_HDist.TabIndex = 45827
        '
        'Chk_HPro
        '
        Me.Chk_HPro.AutoSize = True
        Me.Chk_HPro.Location = New System.Drawing.Point(10, 78)
        Me.Chk_HPro.Name = "Chk_HPro"
        Me.Chk_HPro.Size = New System.Drawing.Size(109, 28)
        Me.Chk_HPro.TabIndex = 45824
        Me.Chk_HPro.Text = "ໂຮງໝໍແຂວງ"
        Me.Chk_HPro.UseVisualStyleBackColor = True
        '
        'txt_Health_Service_id
        '
        Me.txt_Health_Service_id.Location = New System.Drawing.Point(260, 151)
        Me.txt_Health_Service_id.Name = "txt_Health_Service_id"
        Me.txt_Health_Service_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Health_Service_id.TabIndex = 45830
        Me.txt_Health_Service_id.Visible = False
        '
        'Chk_HDist
        '
        Me.Chk_HDist.AutoSize = True
        Me.Chk_HDist.Location = New System.Drawing.Point(10, 115)
        Me.Chk_HDist.Name = "Chk_HDist"
        Me.Chk_HDist.Size = New System.Drawing.Size(105, 28)
        Me.Chk_HDist.TabIndex = 45825
        Me.Chk_HDist.Text = "ໂຮງໝໍເມືອງ"
        Me.Chk_HDist.UseVisualStyleBackColor = True
        '
        'txt_Dist_id
        '
        Me.txt_Dist_id.Location = New System.Drawing.Point(260, 116)
        Me.txt_Dist_id.Name = "txt_Dist_id"
        Me.txt_Dist_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Dist_id.TabIndex = 45829
        Me.txt_Dist_id.Visible = False
        '
        'Chk_Health_Service
        '
        Me.Chk_Health_Service.AutoSize = True
        Me.Chk_Health_Service.Location = New System.Drawing.Point(10, 155)
        Me.Chk_Health_Service.Name = "Chk_Health_Service"
        Me.Chk_Health_Service.Size = New System.Drawing.Size(85, 28)
        Me.Chk_Health_Service.TabIndex = 45826
        Me.Chk_Health_Service.Text = "ສຸກສາລາ"
        Me.Chk_Health_Service.UseVisualStyleBackColor = True
        '
        'Chk_year
        '
        Me.Chk_year.AutoSize = True
        Me.Chk_year.Location = New System.Drawing.Point(236, 95)
        Me.Chk_year.Name = "Chk_year"
        Me.Chk_year.Size = New System.Drawing.Size(42, 28)
        Me.Chk_year.TabIndex = 45844
        Me.Chk_year.TabStop = True
        Me.Chk_year.Text = "ປີ:"
        Me.Chk_year.UseVisualStyleBackColor = True
        '
        'Chk_Month
        '
        Me.Chk_Month.AutoSize = True
        Me.Chk_Month.Location = New System.Drawing.Point(31, 95)
        Me.Chk_Month.Name = "Chk_Month"
        Me.Chk_Month.Size = New System.Drawing.Size(68, 28)
        Me.Chk_Month.TabIndex = 45843
        Me.Chk_Month.TabStop = True
        Me.Chk_Month.Text = "ເດືອນ:"
        Me.Chk_Month.UseVisualStyleBackColor = True
        '
        'Chk_Dt
        '
        Me.Chk_Dt.AutoSize = True
        Me.Chk_Dt.Location = New System.Drawing.Point(31, 58)
        Me.Chk_Dt.Name = "Chk_Dt"
        Me.Chk_Dt.Size = New System.Drawing.Size(63, 28)
        Me.Chk_Dt.TabIndex = 45842
        Me.Chk_Dt.TabStop = True
        Me.Chk_Dt.Text = "ວັນທີ:"
        Me.Chk_Dt.UseVisualStyleBackColor = True
        '
        'DT_year
        '
        Me.DT_year.CustomFormat = "yyyy"
        Me.DT_year.Enabled = False
        Me.DT_year.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_year.Location = New System.Drawing.Point(278, 91)
        Me.DT_year.Name = "DT_year"
        Me.DT_year.ShowUpDown = True
        Me.DT_year.Size = New System.Drawing.Size(114, 35)
        Me.DT_year.TabIndex = 45841
        Me.DT_year.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'DT_Month
        '
        Me.DT_Month.CustomFormat = "MM/yyyy"
        Me.DT_Month.Enabled = False
        Me.DT_Month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_Month.Location = New System.Drawing.Point(101, 90)
        Me.DT_Month.Name = "DT_Month"
        Me.DT_Month.ShowUpDown = True
        Me.DT_Month.Size = New System.Drawing.Size(129, 35)
        Me.DT_Month.TabIndex = 45840
        Me.DT_Month.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'txtHcenter_Sym
        '
        Me.txtHcenter_Sym.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHcenter_Sym.Location = New System.Drawing.Point(4, 215)
        Me.txtHcenter_Sym.Multiline = False
        Me.txtHcenter_Sym.Name = "txtHcenter_Sym"
        Me.txtHcenter_Sym.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtHcenter_Sym.Size = New System.Drawing.Size(43, 36)
        Me.txtHcenter_Sym.TabIndex = 45845
        Me.txtHcenter_Sym.Text = ""
        Me.txtHcenter_Sym.Visible = False
        '
        'Cmb_group
        '
        Me.Cmb_group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_group.FormattingEnabled = True
        Me.Cmb_group.Items.AddRange(New Object() {"ຈັດລຽງຕາມວັນທີ", "ຈັດລຽງຕາມປື້ມ"})
        Me.Cmb_group.Location = New System.Drawing.Point(431, 17)
        Me.Cmb_group.Name = "Cmb_group"
        Me.Cmb_group.Size = New System.Drawing.Size(251, 32)
        Me.Cmb_group.TabIndex = 45846
        '
        'txt_header
        '
        Me.txt_header.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_header.Location = New System.Drawing.Point(582, 371)
        Me.txt_header.Multiline = False
        Me.txt_header.Name = "txt_header"
        Me.txt_header.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txt_header.Size = New System.Drawing.Size(385, 36)
        Me.txt_header.TabIndex = 45847
        Me.txt_header.Text = ""
        Me.txt_header.Visible = False
        '
        'Frm_Report_Brith
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(966, 605)
        Me.Controls.Add(Me.txt_header)
        Me.Controls.Add(Me.Cmb_group)
        Me.Controls.Add(Me.txtHcenter_Sym)
        Me.Controls.Add(Me.Chk_year)
        Me.Controls.Add(Me.Chk_Month)
        Me.Controls.Add(Me.Chk_Dt)
        Me.Controls.Add(Me.DT_year)
        Me.Controls.Add(Me.DT_Month)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Chk_phatus)
        Me.Controls.Add(Me.Chk_32)
        Me.Controls.Add(Me.Chk_2500g)
        Me.Controls.Add(Me.Chk_no_Tools)
        Me.Controls.Add(Me.txtBaby_Daerth_id)
        Me.Controls.Add(Me.CmbBaby_Daerth)
        Me.Controls.Add(Me.txt_Place_ID)
        Me.Controls.Add(Me.Chk_VitaminK)
        Me.Controls.Add(Me.txtMomDaeth_id)
        Me.Controls.Add(Me.chk_EatMil1)
        Me.Controls.Add(Me.Chk_Mom_Dearth)
        Me.Controls.Add(Me.CmbMomDaeth)
        Me.Controls.Add(Me.ChkBaby_Daerth)
        Me.Controls.Add(Me.chk_Vaccin2)
        Me.Controls.Add(Me.chk_Vaccin1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Chk_90Unit)
        Me.Controls.Add(Me.chk_but)
        Me.Controls.Add(Me.Chk_Place)
        Me.Controls.Add(Me.txt_Place)
        Me.Controls.Add(Me.txtTdate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFdate)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Saysettha OT", 12.0!)
        Me.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.Name = "Frm_Report_Brith"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Report_Brith"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtFdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtTdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Place As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_Place As System.Windows.Forms.CheckBox
    Friend WithEvents chk_but As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_90Unit As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EatMil1 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Mom_Dearth As System.Windows.Forms.CheckBox
    Friend WithEvents CmbMomDaeth As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBaby_Daerth As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Vaccin2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Vaccin1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtMomDaeth_id As System.Windows.Forms.TextBox
    Friend WithEvents Chk_VitaminK As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Place_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtBaby_Daerth_id As System.Windows.Forms.TextBox
    Friend WithEvents CmbBaby_Daerth As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_no_Tools As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_2500g As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_32 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_phatus As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmb_Hcenter As System.Windows.Forms.ComboBox
    Friend WithEvents txtHcenter_id As System.Windows.Forms.RichTextBox
    Friend WithEvents chk_Center As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPV_ID As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Cmb_Health_Service As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Cmb_HDist As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_HPro As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Health_Service_id As System.Windows.Forms.TextBox
    Friend WithEvents Chk_HDist As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Dist_id As System.Windows.Forms.TextBox
    Friend WithEvents Chk_Health_Service As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_year As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Month As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Dt As System.Windows.Forms.RadioButton
    Friend WithEvents DT_year As System.Windows.Forms.DateTimePicker
    Friend WithEvents DT_Month As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtPV_NM As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents txtHcenter_Sym As System.Windows.Forms.RichTextBox
    Friend WithEvents Cmb_group As System.Windows.Forms.ComboBox
    Friend WithEvents txt_header As System.Windows.Forms.RichTextBox
End Class
