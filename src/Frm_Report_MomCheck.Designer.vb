<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Report_MomCheck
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
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFdate = New System.Windows.Forms.DateTimePicker
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.txtTdate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Place = New System.Windows.Forms.ComboBox
        Me.Chk_Place = New System.Windows.Forms.CheckBox
        Me.chk_next_day = New System.Windows.Forms.CheckBox
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker
        Me.txt_Next_Day = New System.Windows.Forms.DateTimePicker
        Me.Chk_90Unit = New System.Windows.Forms.CheckBox
        Me.Chk_Mom = New System.Windows.Forms.CheckBox
        Me.Cmb_Mom = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.txtMon_Chk_id = New System.Windows.Forms.TextBox
        Me.chk_HepB = New System.Windows.Forms.CheckBox
        Me.Chk_HIV = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Chk_HPro = New System.Windows.Forms.CheckBox
        Me.Chk_HDist = New System.Windows.Forms.CheckBox
        Me.Chk_Health_Service = New System.Windows.Forms.CheckBox
        Me.Cmb_HDist = New System.Windows.Forms.ComboBox
        Me.Cmb_Health_Service = New System.Windows.Forms.ComboBox
        Me.txt_Dist_id = New System.Windows.Forms.TextBox
        Me.txt_Health_Service_id = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmb_Hcenter = New System.Windows.Forms.ComboBox
        Me.txtHcenter_id = New System.Windows.Forms.RichTextBox
        Me.chk_Center = New System.Windows.Forms.CheckBox
        Me.TxtPV_ID = New System.Windows.Forms.TextBox
        Me.DT_Month = New System.Windows.Forms.DateTimePicker
        Me.DT_year = New System.Windows.Forms.DateTimePicker
        Me.Chk_Dt = New System.Windows.Forms.RadioButton
        Me.Chk_Month = New System.Windows.Forms.RadioButton
        Me.Chk_year = New System.Windows.Forms.RadioButton
        Me.TxtPV_NM = New System.Windows.Forms.ComboBox
        Me.txtHcenter_Sym = New System.Windows.Forms.RichTextBox
        Me.Cmb_group = New System.Windows.Forms.ComboBox
        Me.txt_header = New System.Windows.Forms.RichTextBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(203, -1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(255, 51)
        Me.Label19.TabIndex = 395
        Me.Label19.Text = "ລາຍງານ ການກວດທ້ອງ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFdate
        '
        Me.txtFdate.CustomFormat = "dd/MM/yyyy"
        Me.txtFdate.Enabled = False
        Me.txtFdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtFdate.Location = New System.Drawing.Point(86, 63)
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
        'txtTdate
        '
        Me.txtTdate.CustomFormat = "dd/MM/yyyy"
        Me.txtTdate.Enabled = False
        Me.txtTdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTdate.Location = New System.Drawing.Point(263, 64)
        Me.txtTdate.Name = "txtTdate"
        Me.txtTdate.ShowUpDown = True
        Me.txtTdate.Size = New System.Drawing.Size(114, 35)
        Me.txtTdate.TabIndex = 45802
        Me.txtTdate.Value = New Date(2013, 10, 22, 0, 52, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(221, 70)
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
        Me.txt_Place.Location = New System.Drawing.Point(152, 144)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(221, 32)
        Me.txt_Place.TabIndex = 45804
        '
        'Chk_Place
        '
        Me.Chk_Place.AutoSize = True
        Me.Chk_Place.Location = New System.Drawing.Point(16, 146)
        Me.Chk_Place.Name = "Chk_Place"
        Me.Chk_Place.Size = New System.Drawing.Size(121, 28)
        Me.Chk_Place.TabIndex = 45805
        Me.Chk_Place.Text = "ສະຖານທີ່ກວດ:"
        Me.Chk_Place.UseVisualStyleBackColor = True
        '
        'chk_next_day
        '
        Me.chk_next_day.Location = New System.Drawing.Point(475, 111)
        Me.chk_next_day.Name = "chk_next_day"
        Me.chk_next_day.Size = New System.Drawing.Size(114, 26)
        Me.chk_next_day.TabIndex = 45809
        Me.chk_next_day.Text = "ມື້ນັດຄັ້ງຕໍ່ໄປ:"
        Me.chk_next_day.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_next_day.UseVisualStyleBackColor = True
        '
        'chk_Birth_Date
        '
        Me.chk_Birth_Date.AutoSize = True
        Me.chk_Birth_Date.Location = New System.Drawing.Point(475, 299)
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
        Me.txt_Birth_Date.Location = New System.Drawing.Point(611, 293)
        Me.txt_Birth_Date.Name = "txt_Birth_Date"
        Me.txt_Birth_Date.ShowUpDown = True
        Me.txt_Birth_Date.Size = New System.Drawing.Size(115, 35)
        Me.txt_Birth_Date.TabIndex = 45807
        Me.txt_Birth_Date.Value = New Date(2013, 9, 26, 0, 0, 0, 0)
        '
        'txt_Next_Day
        '
        Me.txt_Next_Day.CustomFormat = "dd/MM/yyyy"
        Me.txt_Next_Day.Enabled = False
        Me.txt_Next_Day.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Next_Day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Next_Day.Location = New System.Drawing.Point(611, 107)
        Me.txt_Next_Day.Name = "txt_Next_Day"
        Me.txt_Next_Day.ShowUpDown = True
        Me.txt_Next_Day.Size = New System.Drawing.Size(115, 35)
        Me.txt_Next_Day.TabIndex = 45806
        Me.txt_Next_Day.Value = New Date(2013, 9, 26, 0, 0, 0, 0)
        '
        'Chk_90Unit
        '
        Me.Chk_90Unit.Location = New System.Drawing.Point(475, 148)
        Me.Chk_90Unit.Name = "Chk_90Unit"
        Me.Chk_90Unit.Size = New System.Drawing.Size(341, 26)
        Me.Chk_90Unit.TabIndex = 45811
        Me.Chk_90Unit.Text = "ແມ່ຍີງຖືພາໄດ້ຮັບທາດເຫຼັກ/ກົດໂຟລິກ 90 ເມັດ"
        Me.Chk_90Unit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_90Unit.UseVisualStyleBackColor = True
        '
        'Chk_Mom
        '
        Me.Chk_Mom.AutoSize = True
        Me.Chk_Mom.Location = New System.Drawing.Point(475, 340)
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
        Me.Cmb_Mom.Location = New System.Drawing.Point(611, 338)
        Me.Cmb_Mom.Name = "Cmb_Mom"
        Me.Cmb_Mom.Size = New System.Drawing.Size(188, 32)
        Me.Cmb_Mom.TabIndex = 45813
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(475, 218)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(341, 26)
        Me.CheckBox1.TabIndex = 45815
        Me.CheckBox1.Text = "ແມ່ຍີງຖືພາທີ່ໄດ້ກວດຫາເຊື້ອເຮັສໄອວີ"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton1.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton1.Location = New System.Drawing.Point(3, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(224, 38)
        Me.RadioButton1.TabIndex = 45816
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ລາຍງານແບບລະອຽດ"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold)
        Me.RadioButton2.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton2.Location = New System.Drawing.Point(3, 44)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(226, 38)
        Me.RadioButton2.TabIndex = 45817
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "ລາຍງານແບບສັງລວມ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.RadioButton6)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.RadioButton5)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(86, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(779, 86)
        Me.Panel1.TabIndex = 45818
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton6.Location = New System.Drawing.Point(273, 43)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(499, 38)
        Me.RadioButton6.TabIndex = 45842
        Me.RadioButton6.Text = "ລາຍງານສັງລວມ ເງີນອຸດໜູນແມ່ຍີງຖືພາກວດ >= 4"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(565, 15)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(139, 28)
        Me.CheckBox3.TabIndex = 45841
        Me.CheckBox3.Text = "ຈຳນວນຝາກທ້ອງ:"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Saysettha OT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.ForeColor = System.Drawing.Color.Navy
        Me.RadioButton5.Location = New System.Drawing.Point(273, 5)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(270, 38)
        Me.RadioButton5.TabIndex = 45841
        Me.RadioButton5.Text = "ລາຍງານສັງລວມ ການເງີນ"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'txtMon_Chk_id
        '
        Me.txtMon_Chk_id.Location = New System.Drawing.Point(900, -3)
        Me.txtMon_Chk_id.Name = "txtMon_Chk_id"
        Me.txtMon_Chk_id.Size = New System.Drawing.Size(100, 35)
        Me.txtMon_Chk_id.TabIndex = 45819
        Me.txtMon_Chk_id.Visible = False
        '
        'chk_HepB
        '
        Me.chk_HepB.Location = New System.Drawing.Point(475, 256)
        Me.chk_HepB.Name = "chk_HepB"
        Me.chk_HepB.Size = New System.Drawing.Size(239, 26)
        Me.chk_HepB.TabIndex = 45821
        Me.chk_HepB.Text = "ໄດ້ກວດຫາເຊື້ອຕັບອັກເສບສະນິດB"
        Me.chk_HepB.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.chk_HepB.UseVisualStyleBackColor = True
        '
        'Chk_HIV
        '
        Me.Chk_HIV.Location = New System.Drawing.Point(475, 183)
        Me.Chk_HIV.Name = "Chk_HIV"
        Me.Chk_HIV.Size = New System.Drawing.Size(251, 30)
        Me.Chk_HIV.TabIndex = 45820
        Me.Chk_HIV.Text = "ທີ່ໄດ້ຮັບຄຳປຶກສາກ່ຽວກັບເອດສ"
        Me.Chk_HIV.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Chk_HIV.UseVisualStyleBackColor = True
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
        'txt_Dist_id
        '
        Me.txt_Dist_id.Location = New System.Drawing.Point(260, 116)
        Me.txt_Dist_id.Name = "txt_Dist_id"
        Me.txt_Dist_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Dist_id.TabIndex = 45829
        Me.txt_Dist_id.Visible = False
        '
        'txt_Health_Service_id
        '
        Me.txt_Health_Service_id.Location = New System.Drawing.Point(260, 151)
        Me.txt_Health_Service_id.Name = "txt_Health_Service_id"
        Me.txt_Health_Service_id.Size = New System.Drawing.Size(46, 35)
        Me.txt_Health_Service_id.TabIndex = 45830
        Me.txt_Health_Service_id.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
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
        Me.Panel2.Location = New System.Drawing.Point(86, 182)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(313, 201)
        Me.Panel2.TabIndex = 45831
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
        'DT_Month
        '
        Me.DT_Month.CustomFormat = "MM/yyyy"
        Me.DT_Month.Enabled = False
        Me.DT_Month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_Month.Location = New System.Drawing.Point(86, 101)
        Me.DT_Month.Name = "DT_Month"
        Me.DT_Month.ShowUpDown = True
        Me.DT_Month.Size = New System.Drawing.Size(129, 35)
        Me.DT_Month.TabIndex = 45834
        Me.DT_Month.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'DT_year
        '
        Me.DT_year.CustomFormat = "yyyy"
        Me.DT_year.Enabled = False
        Me.DT_year.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DT_year.Location = New System.Drawing.Point(263, 102)
        Me.DT_year.Name = "DT_year"
        Me.DT_year.ShowUpDown = True
        Me.DT_year.Size = New System.Drawing.Size(114, 35)
        Me.DT_year.TabIndex = 45836
        Me.DT_year.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'Chk_Dt
        '
        Me.Chk_Dt.AutoSize = True
        Me.Chk_Dt.Location = New System.Drawing.Point(16, 69)
        Me.Chk_Dt.Name = "Chk_Dt"
        Me.Chk_Dt.Size = New System.Drawing.Size(63, 28)
        Me.Chk_Dt.TabIndex = 45837
        Me.Chk_Dt.TabStop = True
        Me.Chk_Dt.Text = "ວັນທີ:"
        Me.Chk_Dt.UseVisualStyleBackColor = True
        '
        'Chk_Month
        '
        Me.Chk_Month.AutoSize = True
        Me.Chk_Month.Location = New System.Drawing.Point(16, 106)
        Me.Chk_Month.Name = "Chk_Month"
        Me.Chk_Month.Size = New System.Drawing.Size(68, 28)
        Me.Chk_Month.TabIndex = 45838
        Me.Chk_Month.TabStop = True
        Me.Chk_Month.Text = "ເດືອນ:"
        Me.Chk_Month.UseVisualStyleBackColor = True
        '
        'Chk_year
        '
        Me.Chk_year.AutoSize = True
        Me.Chk_year.Location = New System.Drawing.Point(221, 106)
        Me.Chk_year.Name = "Chk_year"
        Me.Chk_year.Size = New System.Drawing.Size(42, 28)
        Me.Chk_year.TabIndex = 45839
        Me.Chk_year.TabStop = True
        Me.Chk_year.Text = "ປີ:"
        Me.Chk_year.UseVisualStyleBackColor = True
        '
        'TxtPV_NM
        '
        Me.TxtPV_NM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtPV_NM.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPV_NM.FormattingEnabled = True
        Me.TxtPV_NM.Location = New System.Drawing.Point(209, 260)
        Me.TxtPV_NM.Name = "TxtPV_NM"
        Me.TxtPV_NM.Size = New System.Drawing.Size(176, 32)
        Me.TxtPV_NM.TabIndex = 45840
        '
        'txtHcenter_Sym
        '
        Me.txtHcenter_Sym.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHcenter_Sym.Location = New System.Drawing.Point(36, 222)
        Me.txtHcenter_Sym.Multiline = False
        Me.txtHcenter_Sym.Name = "txtHcenter_Sym"
        Me.txtHcenter_Sym.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtHcenter_Sym.Size = New System.Drawing.Size(43, 36)
        Me.txtHcenter_Sym.TabIndex = 45843
        Me.txtHcenter_Sym.Text = ""
        Me.txtHcenter_Sym.Visible = False
        '
        'Cmb_group
        '
        Me.Cmb_group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_group.FormattingEnabled = True
        Me.Cmb_group.Items.AddRange(New Object() {"ຈັດລຽງຕາມວັນທີ", "ຈັດລຽງຕາມປື້ມ"})
        Me.Cmb_group.Location = New System.Drawing.Point(475, 63)
        Me.Cmb_group.Name = "Cmb_group"
        Me.Cmb_group.Size = New System.Drawing.Size(251, 32)
        Me.Cmb_group.TabIndex = 45844
        '
        'txt_header
        '
        Me.txt_header.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_header.Location = New System.Drawing.Point(475, 12)
        Me.txt_header.Multiline = False
        Me.txt_header.Name = "txt_header"
        Me.txt_header.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txt_header.Size = New System.Drawing.Size(385, 36)
        Me.txt_header.TabIndex = 45845
        Me.txt_header.Text = ""
        '
        'Frm_Report_MomCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 487)
        Me.Controls.Add(Me.txt_header)
        Me.Controls.Add(Me.Cmb_group)
        Me.Controls.Add(Me.txtHcenter_Sym)
        Me.Controls.Add(Me.TxtPV_NM)
        Me.Controls.Add(Me.Chk_year)
        Me.Controls.Add(Me.Chk_Month)
        Me.Controls.Add(Me.Chk_Dt)
        Me.Controls.Add(Me.DT_year)
        Me.Controls.Add(Me.DT_Month)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Cmb_Mom)
        Me.Controls.Add(Me.chk_HepB)
        Me.Controls.Add(Me.Chk_HIV)
        Me.Controls.Add(Me.txtMon_Chk_id)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Chk_Mom)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Chk_90Unit)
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
        Me.Name = "Frm_Report_MomCheck"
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
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_HPro As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_HDist As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Health_Service As System.Windows.Forms.CheckBox
    Friend WithEvents Cmb_HDist As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Health_Service As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Dist_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_Health_Service_id As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DT_Month As System.Windows.Forms.DateTimePicker
    Friend WithEvents DT_year As System.Windows.Forms.DateTimePicker
    Friend WithEvents Chk_Dt As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Month As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_year As System.Windows.Forms.RadioButton
    Friend WithEvents chk_Center As System.Windows.Forms.CheckBox
    Friend WithEvents TxtPV_ID As System.Windows.Forms.TextBox
    Friend WithEvents TxtPV_NM As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Hcenter As System.Windows.Forms.ComboBox
    Friend WithEvents txtHcenter_id As System.Windows.Forms.RichTextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents txtHcenter_Sym As System.Windows.Forms.RichTextBox
    Friend WithEvents Cmb_group As System.Windows.Forms.ComboBox
    Friend WithEvents txt_header As System.Windows.Forms.RichTextBox
End Class
