<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Report_Mom_Vaccin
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
        Me.chk_next_day = New System.Windows.Forms.CheckBox
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker
        Me.txt_Next_Day = New System.Windows.Forms.DateTimePicker
        Me.Chk_vacin = New System.Windows.Forms.CheckBox
        Me.Chk_90Unit = New System.Windows.Forms.CheckBox
        Me.Chk_Mom = New System.Windows.Forms.CheckBox
        Me.Cmb_Mom = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtMon_Chk_id = New System.Windows.Forms.TextBox
        Me.chk_HepB = New System.Windows.Forms.CheckBox
        Me.Chk_HIV = New System.Windows.Forms.CheckBox
        Me.Cmb_Vaccin = New System.Windows.Forms.ComboBox
        Me.txtvacin_id = New System.Windows.Forms.TextBox
        Me.Cmb_Health_Service = New System.Windows.Forms.ComboBox
        Me.Chk_Health_Service = New System.Windows.Forms.CheckBox
        Me.txt_Health_Service_id = New System.Windows.Forms.TextBox
        Me.txt_Dist_id = New System.Windows.Forms.TextBox
        Me.Chk_year = New System.Windows.Forms.RadioButton
        Me.Chk_Month = New System.Windows.Forms.RadioButton
        Me.Chk_Dt = New System.Windows.Forms.RadioButton
        Me.DT_year = New System.Windows.Forms.DateTimePicker
        Me.DT_Month = New System.Windows.Forms.DateTimePicker
        Me.cmb_Hcenter = New System.Windows.Forms.ComboBox
        Me.txtHcenter_id = New System.Windows.Forms.RichTextBox
        Me.chk_Center = New System.Windows.Forms.CheckBox
        Me.TxtPV_ID = New System.Windows.Forms.TextBox
        Me.Cmb_HDist = New System.Windows.Forms.ComboBox
        Me.Chk_HPro = New System.Windows.Forms.CheckBox
        Me.Chk_HDist = New System.Windows.Forms.CheckBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TxtPV_NM = New System.Windows.Forms.ComboBox
        Me.txt_header = New System.Windows.Forms.RichTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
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
        Me.Label19.Location = New System.Drawing.Point(193, -1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(360, 51)
        Me.Label19.TabIndex = 395
        Me.Label19.Text = "ລາຍງານ ການສັກຢາກັນບາດທະຍັກ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFdate
        '
        Me.txtFdate.CustomFormat = "dd/MM/yyyy"
        Me.txtFdate.Enabled = False
        Me.txtFdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtFdate.Location = New System.Drawing.Point(135, 55)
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
        Me.Button3.Location = New System.Drawing.Point(52, 6)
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
        Me.txtTdate.Enabled = False
        Me.txtTdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTdate.Location = New System.Drawing.Point(308, 57)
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
        Me.Label2.Location = New System.Drawing.Point(266, 59)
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
        Me.txt_Place.Items.AddRange(New Object() {"ທັງໝົດ", "ໂຮງໝໍແຂວງ", "ໂຮງໝໍເມືອງ", "ສຸກສາລາ", "ບໍລິການເຄື່ອນທີ່"})
        Me.txt_Place.Location = New System.Drawing.Point(459, 212)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(116, 32)
        Me.txt_Place.TabIndex = 45804
        Me.txt_Place.Visible = False
        '
        'Chk_Place
        '
        Me.Chk_Place.AutoSize = True
        Me.Chk_Place.Location = New System.Drawing.Point(493, 250)
        Me.Chk_Place.Name = "Chk_Place"
        Me.Chk_Place.Size = New System.Drawing.Size(91, 28)
        Me.Chk_Place.TabIndex = 45805
        Me.Chk_Place.Text = "ສະຖານທີ່:"
        Me.Chk_Place.UseVisualStyleBackColor = True
        Me.Chk_Place.Visible = False
        '
        'chk_next_day
        '
        Me.chk_next_day.AutoSize = True
        Me.chk_next_day.Location = New System.Drawing.Point(689, 258)
        Me.chk_next_day.Name = "chk_next_day"
        Me.chk_next_day.Size = New System.Drawing.Size(109, 28)
        Me.chk_next_day.TabIndex = 45809
        Me.chk_next_day.Text = "ມື້ນັດຄັ້ງຕໍ່ໄປ:"
        Me.chk_next_day.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_next_day.UseVisualStyleBackColor = True
        '
        'chk_Birth_Date
        '
        Me.chk_Birth_Date.AutoSize = True
        Me.chk_Birth_Date.Location = New System.Drawing.Point(689, 177)
        Me.chk_Birth_Date.Name = "chk_Birth_Date"
        Me.chk_Birth_Date.Size = New System.Drawing.Size(132, 28)
        Me.chk_Birth_Date.TabIndex = 45808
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
        Me.txt_Birth_Date.Location = New System.Drawing.Point(825, 173)
        Me.txt_Birth_Date.Name = "txt_Birth_Date"
        Me.txt_Birth_Date.ShowUpDown = True
        Me.txt_Birth_Date.Size = New System.Drawing.Size(152, 35)
        Me.txt_Birth_Date.TabIndex = 45807
        Me.txt_Birth_Date.Value = New Date(2013, 9, 26, 0, 0, 0, 0)
        '
        'txt_Next_Day
        '
        Me.txt_Next_Day.CustomFormat = "dd/MM/yyyy"
        Me.txt_Next_Day.Enabled = False
        Me.txt_Next_Day.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Next_Day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Next_Day.Location = New System.Drawing.Point(825, 254)
        Me.txt_Next_Day.Name = "txt_Next_Day"
        Me.txt_Next_Day.ShowUpDown = True
        Me.txt_Next_Day.Size = New System.Drawing.Size(152, 35)
        Me.txt_Next_Day.TabIndex = 45806
        Me.txt_Next_Day.Value = New Date(2013, 9, 26, 0, 0, 0, 0)
        '
        'Chk_vacin
        '
        Me.Chk_vacin.Location = New System.Drawing.Point(68, 288)
        Me.Chk_vacin.Name = "Chk_vacin"
        Me.Chk_vacin.Size = New System.Drawing.Size(239, 30)
        Me.Chk_vacin.TabIndex = 45810
        Me.Chk_vacin.Text = "ແມ່ຍີງຖືພາໄດ້ສັກຢາກັນບາດທະຍັກ"
        Me.Chk_vacin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_vacin.UseVisualStyleBackColor = True
        '
        'Chk_90Unit
        '
        Me.Chk_90Unit.AutoSize = True
        Me.Chk_90Unit.Location = New System.Drawing.Point(689, 293)
        Me.Chk_90Unit.Name = "Chk_90Unit"
        Me.Chk_90Unit.Size = New System.Drawing.Size(314, 28)
        Me.Chk_90Unit.TabIndex = 45811
        Me.Chk_90Unit.Text = "ແມ່ຍີງຖືພາໄດ້ຮັບທາດເຫຼັກ/ກົດໂຟລິກ 90 ເມັດ"
        Me.Chk_90Unit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_90Unit.UseVisualStyleBackColor = True
        '
        'Chk_Mom
        '
        Me.Chk_Mom.AutoSize = True
        Me.Chk_Mom.Location = New System.Drawing.Point(689, 219)
        Me.Chk_Mom.Name = "Chk_Mom"
        Me.Chk_Mom.Size = New System.Drawing.Size(139, 28)
        Me.Chk_Mom.TabIndex = 45814
        Me.Chk_Mom.Text = "ຈຳນວນຝາກທ້ອງ:"
        Me.Chk_Mom.UseVisualStyleBackColor = True
        '
        'Cmb_Mom
        '
        Me.Cmb_Mom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Mom.Enabled = False
        Me.Cmb_Mom.FormattingEnabled = True
        Me.Cmb_Mom.Items.AddRange(New Object() {"ຈຳນວນເທື່ອຝາກທ້ອງທັງໝົດ", "ຈຳນວນຝາກທ້ອງຄັ້ງທີ 1", "ຈຳນວນຝາກທ້ອງຄັ້ງທີ 2", "ຈຳນວນຝາກທ້ອງຄັ້ງທີ 3", "ຈຳນວນຝາກທ້ອງຄັ້ງທີ 4", "ຈຳນວນຝາກທ້ອງຄັ້ງທີ >=5"})
        Me.Cmb_Mom.Location = New System.Drawing.Point(825, 215)
        Me.Cmb_Mom.Name = "Cmb_Mom"
        Me.Cmb_Mom.Size = New System.Drawing.Size(152, 32)
        Me.Cmb_Mom.TabIndex = 45813
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(689, 95)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(254, 28)
        Me.CheckBox1.TabIndex = 45815
        Me.CheckBox1.Text = "ແມ່ຍີງຖືພາທີ່ໄດ້ກວດຫາເຊື້ອເຮັສໄອວີ"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(157, 28)
        Me.RadioButton1.TabIndex = 45816
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ລາຍງານແບບລະອຽດ"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(203, 12)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(160, 28)
        Me.RadioButton2.TabIndex = 45817
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "ລາຍງານແບບສັງລວມ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(68, 325)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(365, 63)
        Me.Panel1.TabIndex = 45818
        '
        'txtMon_Chk_id
        '
        Me.txtMon_Chk_id.Location = New System.Drawing.Point(592, 6)
        Me.txtMon_Chk_id.Name = "txtMon_Chk_id"
        Me.txtMon_Chk_id.Size = New System.Drawing.Size(100, 35)
        Me.txtMon_Chk_id.TabIndex = 45819
        Me.txtMon_Chk_id.Visible = False
        '
        'chk_HepB
        '
        Me.chk_HepB.AutoSize = True
        Me.chk_HepB.Location = New System.Drawing.Point(689, 133)
        Me.chk_HepB.Name = "chk_HepB"
        Me.chk_HepB.Size = New System.Drawing.Size(239, 28)
        Me.chk_HepB.TabIndex = 45821
        Me.chk_HepB.Text = "ໄດ້ກວດຫາເຊື້ອຕັບອັກເສບສະນິດB"
        Me.chk_HepB.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_HepB.UseVisualStyleBackColor = True
        '
        'Chk_HIV
        '
        Me.Chk_HIV.AutoSize = True
        Me.Chk_HIV.Location = New System.Drawing.Point(689, 329)
        Me.Chk_HIV.Name = "Chk_HIV"
        Me.Chk_HIV.Size = New System.Drawing.Size(216, 28)
        Me.Chk_HIV.TabIndex = 45820
        Me.Chk_HIV.Text = "ທີ່ໄດ້ຮັບຄຳປຶກສາກ່ຽວກັບເອດສ"
        Me.Chk_HIV.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_HIV.UseVisualStyleBackColor = True
        '
        'Cmb_Vaccin
        '
        Me.Cmb_Vaccin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Vaccin.Enabled = False
        Me.Cmb_Vaccin.FormattingEnabled = True
        Me.Cmb_Vaccin.Items.AddRange(New Object() {"ບໍ່ໄດ້ສັກ", "TT1", "TT2", "TT3", "TT4", "TT5", ">= TT2"})
        Me.Cmb_Vaccin.Location = New System.Drawing.Point(311, 286)
        Me.Cmb_Vaccin.Name = "Cmb_Vaccin"
        Me.Cmb_Vaccin.Size = New System.Drawing.Size(114, 32)
        Me.Cmb_Vaccin.TabIndex = 45822
        '
        'txtvacin_id
        '
        Me.txtvacin_id.Location = New System.Drawing.Point(577, 47)
        Me.txtvacin_id.Name = "txtvacin_id"
        Me.txtvacin_id.Size = New System.Drawing.Size(100, 35)
        Me.txtvacin_id.TabIndex = 45823
        Me.txtvacin_id.Visible = False
        '
        'Cmb_Health_Service
        '
        Me.Cmb_Health_Service.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Health_Service.Enabled = False
        Me.Cmb_Health_Service.FormattingEnabled = True
        Me.Cmb_Health_Service.Items.AddRange(New Object() {"ທັງໝົດ", "ບໍລິການເຄື່ອນທີ່", "ໃນບ່ອນບໍລິການສຸຂະພາບ"})
        Me.Cmb_Health_Service.Location = New System.Drawing.Point(120, 115)
        Me.Cmb_Health_Service.Name = "Cmb_Health_Service"
        Me.Cmb_Health_Service.Size = New System.Drawing.Size(243, 32)
        Me.Cmb_Health_Service.TabIndex = 45830
        '
        'Chk_Health_Service
        '
        Me.Chk_Health_Service.AutoSize = True
        Me.Chk_Health_Service.Location = New System.Drawing.Point(9, 117)
        Me.Chk_Health_Service.Name = "Chk_Health_Service"
        Me.Chk_Health_Service.Size = New System.Drawing.Size(85, 28)
        Me.Chk_Health_Service.TabIndex = 45829
        Me.Chk_Health_Service.Text = "ສຸກສາລາ"
        Me.Chk_Health_Service.UseVisualStyleBackColor = True
        '
        'txt_Health_Service_id
        '
        Me.txt_Health_Service_id.Location = New System.Drawing.Point(620, 123)
        Me.txt_Health_Service_id.Name = "txt_Health_Service_id"
        Me.txt_Health_Service_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Health_Service_id.TabIndex = 45832
        Me.txt_Health_Service_id.Visible = False
        '
        'txt_Dist_id
        '
        Me.txt_Dist_id.Location = New System.Drawing.Point(620, 88)
        Me.txt_Dist_id.Name = "txt_Dist_id"
        Me.txt_Dist_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Dist_id.TabIndex = 45831
        Me.txt_Dist_id.Visible = False
        '
        'Chk_year
        '
        Me.Chk_year.AutoSize = True
        Me.Chk_year.Location = New System.Drawing.Point(267, 100)
        Me.Chk_year.Name = "Chk_year"
        Me.Chk_year.Size = New System.Drawing.Size(42, 28)
        Me.Chk_year.TabIndex = 45843
        Me.Chk_year.TabStop = True
        Me.Chk_year.Text = "ປີ:"
        Me.Chk_year.UseVisualStyleBackColor = True
        '
        'Chk_Month
        '
        Me.Chk_Month.AutoSize = True
        Me.Chk_Month.Location = New System.Drawing.Point(65, 96)
        Me.Chk_Month.Name = "Chk_Month"
        Me.Chk_Month.Size = New System.Drawing.Size(68, 28)
        Me.Chk_Month.TabIndex = 45842
        Me.Chk_Month.TabStop = True
        Me.Chk_Month.Text = "ເດືອນ:"
        Me.Chk_Month.UseVisualStyleBackColor = True
        '
        'Chk_Dt
        '
        Me.Chk_Dt.AutoSize = True
        Me.Chk_Dt.Location = New System.Drawing.Point(65, 60)
        Me.Chk_Dt.Name = "Chk_Dt"
        Me.Chk_Dt.Size = New System.Drawing.Size(63, 28)
        Me.Chk_Dt.TabIndex = 45841
        Me.Chk_Dt.TabStop = True
        Me.Chk_Dt.Text = "ວັນທີ:"
        Me.Chk_Dt.UseVisualStyleBackColor = True
        '
        'DT_year
        '
        Me.DT_year.CustomFormat = "yyyy"
        Me.DT_year.Enabled = False
        Me.DT_year.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_year.Location = New System.Drawing.Point(309, 96)
        Me.DT_year.Name = "DT_year"
        Me.DT_year.ShowUpDown = True
        Me.DT_year.Size = New System.Drawing.Size(114, 35)
        Me.DT_year.TabIndex = 45840
        Me.DT_year.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'DT_Month
        '
        Me.DT_Month.CustomFormat = "MM/yyyy"
        Me.DT_Month.Enabled = False
        Me.DT_Month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_Month.Location = New System.Drawing.Point(134, 93)
        Me.DT_Month.Name = "DT_Month"
        Me.DT_Month.ShowUpDown = True
        Me.DT_Month.Size = New System.Drawing.Size(129, 35)
        Me.DT_Month.TabIndex = 45844
        Me.DT_Month.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'cmb_Hcenter
        '
        Me.cmb_Hcenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Hcenter.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmb_Hcenter.FormattingEnabled = True
        Me.cmb_Hcenter.Location = New System.Drawing.Point(121, 3)
        Me.cmb_Hcenter.Name = "cmb_Hcenter"
        Me.cmb_Hcenter.Size = New System.Drawing.Size(242, 32)
        Me.cmb_Hcenter.TabIndex = 45852
        '
        'txtHcenter_id
        '
        Me.txtHcenter_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHcenter_id.Location = New System.Drawing.Point(532, 95)
        Me.txtHcenter_id.Multiline = False
        Me.txtHcenter_id.Name = "txtHcenter_id"
        Me.txtHcenter_id.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtHcenter_id.Size = New System.Drawing.Size(43, 36)
        Me.txtHcenter_id.TabIndex = 45851
        Me.txtHcenter_id.Text = ""
        Me.txtHcenter_id.Visible = False
        '
        'chk_Center
        '
        Me.chk_Center.AutoSize = True
        Me.chk_Center.Location = New System.Drawing.Point(10, 9)
        Me.chk_Center.Name = "chk_Center"
        Me.chk_Center.Size = New System.Drawing.Size(117, 28)
        Me.chk_Center.TabIndex = 45849
        Me.chk_Center.Text = "ໂຮງໝໍສູນກາງ"
        Me.chk_Center.UseVisualStyleBackColor = True
        '
        'TxtPV_ID
        '
        Me.TxtPV_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPV_ID.Location = New System.Drawing.Point(547, 131)
        Me.TxtPV_ID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtPV_ID.Name = "TxtPV_ID"
        Me.TxtPV_ID.Size = New System.Drawing.Size(28, 35)
        Me.TxtPV_ID.TabIndex = 45850
        Me.TxtPV_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtPV_ID.Visible = False
        '
        'Cmb_HDist
        '
        Me.Cmb_HDist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_HDist.Enabled = False
        Me.Cmb_HDist.FormattingEnabled = True
        Me.Cmb_HDist.Items.AddRange(New Object() {"ທັງໝົດ", "ບໍລິການເຄື່ອນທີ່", "ໃນບ່ອນບໍລິການສຸຂະພາບ"})
        Me.Cmb_HDist.Location = New System.Drawing.Point(121, 78)
        Me.Cmb_HDist.Name = "Cmb_HDist"
        Me.Cmb_HDist.Size = New System.Drawing.Size(242, 32)
        Me.Cmb_HDist.TabIndex = 45847
        '
        'Chk_HPro
        '
        Me.Chk_HPro.AutoSize = True
        Me.Chk_HPro.Location = New System.Drawing.Point(10, 41)
        Me.Chk_HPro.Name = "Chk_HPro"
        Me.Chk_HPro.Size = New System.Drawing.Size(109, 28)
        Me.Chk_HPro.TabIndex = 45845
        Me.Chk_HPro.Text = "ໂຮງໝໍແຂວງ"
        Me.Chk_HPro.UseVisualStyleBackColor = True
        '
        'Chk_HDist
        '
        Me.Chk_HDist.AutoSize = True
        Me.Chk_HDist.Location = New System.Drawing.Point(10, 78)
        Me.Chk_HDist.Name = "Chk_HDist"
        Me.Chk_HDist.Size = New System.Drawing.Size(105, 28)
        Me.Chk_HDist.TabIndex = 45846
        Me.Chk_HDist.Text = "ໂຮງໝໍເມືອງ"
        Me.Chk_HDist.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(524, 171)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(46, 35)
        Me.TextBox1.TabIndex = 45848
        Me.TextBox1.Visible = False
        '
        'TxtPV_NM
        '
        Me.TxtPV_NM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtPV_NM.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPV_NM.FormattingEnabled = True
        Me.TxtPV_NM.Location = New System.Drawing.Point(121, 41)
        Me.TxtPV_NM.Name = "TxtPV_NM"
        Me.TxtPV_NM.Size = New System.Drawing.Size(242, 32)
        Me.TxtPV_NM.TabIndex = 45853
        '
        'txt_header
        '
        Me.txt_header.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_header.Location = New System.Drawing.Point(65, 394)
        Me.txt_header.Multiline = False
        Me.txt_header.Name = "txt_header"
        Me.txt_header.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txt_header.Size = New System.Drawing.Size(368, 36)
        Me.txt_header.TabIndex = 45854
        Me.txt_header.Text = ""
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmb_Hcenter)
        Me.Panel2.Controls.Add(Me.Chk_Health_Service)
        Me.Panel2.Controls.Add(Me.TxtPV_NM)
        Me.Panel2.Controls.Add(Me.Cmb_Health_Service)
        Me.Panel2.Controls.Add(Me.Chk_HDist)
        Me.Panel2.Controls.Add(Me.Chk_HPro)
        Me.Panel2.Controls.Add(Me.chk_Center)
        Me.Panel2.Controls.Add(Me.Cmb_HDist)
        Me.Panel2.Location = New System.Drawing.Point(65, 131)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(368, 151)
        Me.Panel2.TabIndex = 45855
        '
        'Frm_Report_Mom_Vaccin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(577, 428)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txt_header)
        Me.Controls.Add(Me.txtHcenter_id)
        Me.Controls.Add(Me.TxtPV_ID)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DT_Month)
        Me.Controls.Add(Me.Chk_year)
        Me.Controls.Add(Me.Chk_Month)
        Me.Controls.Add(Me.Chk_Dt)
        Me.Controls.Add(Me.DT_year)
        Me.Controls.Add(Me.txt_Health_Service_id)
        Me.Controls.Add(Me.txt_Dist_id)
        Me.Controls.Add(Me.txtvacin_id)
        Me.Controls.Add(Me.Cmb_Mom)
        Me.Controls.Add(Me.Cmb_Vaccin)
        Me.Controls.Add(Me.chk_HepB)
        Me.Controls.Add(Me.Chk_HIV)
        Me.Controls.Add(Me.txtMon_Chk_id)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Chk_Mom)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Chk_90Unit)
        Me.Controls.Add(Me.Chk_vacin)
        Me.Controls.Add(Me.chk_next_day)
        Me.Controls.Add(Me.chk_Birth_Date)
        Me.Controls.Add(Me.txt_Birth_Date)
        Me.Controls.Add(Me.txt_Next_Day)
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
        Me.Name = "Frm_Report_Mom_Vaccin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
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
    Friend WithEvents chk_next_day As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Birth_Date As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Birth_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_Next_Day As System.Windows.Forms.DateTimePicker
    Friend WithEvents Chk_vacin As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_90Unit As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Mom As System.Windows.Forms.CheckBox
    Friend WithEvents Cmb_Mom As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtMon_Chk_id As System.Windows.Forms.TextBox
    Friend WithEvents chk_HepB As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_HIV As System.Windows.Forms.CheckBox
    Friend WithEvents Cmb_Vaccin As System.Windows.Forms.ComboBox
    Friend WithEvents txtvacin_id As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Health_Service As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_Health_Service As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Health_Service_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dist_id As System.Windows.Forms.TextBox
    Friend WithEvents Chk_year As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Month As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Dt As System.Windows.Forms.RadioButton
    Friend WithEvents DT_year As System.Windows.Forms.DateTimePicker
    Friend WithEvents DT_Month As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmb_Hcenter As System.Windows.Forms.ComboBox
    Friend WithEvents txtHcenter_id As System.Windows.Forms.RichTextBox
    Friend WithEvents chk_Center As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPV_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_HDist As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_HPro As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_HDist As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPV_NM As System.Windows.Forms.ComboBox
    Friend WithEvents txt_header As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
