<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Vaccin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Vaccin))
        Me.txtBill_no = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtName_Eng = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBook_Id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtBar_Code = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtrematk = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.txtbaby_id = New System.Windows.Forms.TextBox()
        Me.txt_Next_Day = New System.Windows.Forms.DateTimePicker()
        Me.txt_TimeTh = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtAge_Period = New System.Windows.Forms.TextBox()
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox()
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker()
        Me.chk_next_day = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtStff_Id = New System.Windows.Forms.TextBox()
        Me.txtStff_NmL = New System.Windows.Forms.TextBox()
        Me.txtName_Lao = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtBill_no
        '
        Me.txtBill_no.BackColor = System.Drawing.Color.White
        Me.txtBill_no.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBill_no.Location = New System.Drawing.Point(204, 49)
        Me.txtBill_no.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBill_no.Name = "txtBill_no"
        Me.txtBill_no.Size = New System.Drawing.Size(277, 35)
        Me.txtBill_no.TabIndex = 329
        Me.txtBill_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_dt
        '
        Me.txt_dt.CustomFormat = "dd/MM/yyyy"
        Me.txt_dt.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.Location = New System.Drawing.Point(1064, 178)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.ShowUpDown = True
        Me.txt_dt.Size = New System.Drawing.Size(107, 35)
        Me.txt_dt.TabIndex = 332
        Me.txt_dt.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        Me.txt_dt.Visible = False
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
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(980, 182)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 28)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "ວັນທີກວດ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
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
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 28)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "ລະຫັດຢາ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'txtName_Eng
        '
        Me.txtName_Eng.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName_Eng.Location = New System.Drawing.Point(204, 123)
        Me.txtName_Eng.Name = "txtName_Eng"
        Me.txtName_Eng.Size = New System.Drawing.Size(588, 35)
        Me.txtName_Eng.TabIndex = 343
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 24)
        Me.Label3.TabIndex = 346
        Me.Label3.Text = "ຊື່ຢາສາກົນ:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(913, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 24)
        Me.Label5.TabIndex = 348
        Me.Label5.Text = "Barcode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Visible = False
        '
        'txtBook_Id
        '
        Me.txtBook_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBook_Id.Location = New System.Drawing.Point(1027, 56)
        Me.txtBook_Id.Name = "txtBook_Id"
        Me.txtBook_Id.Size = New System.Drawing.Size(95, 35)
        Me.txtBook_Id.TabIndex = 349
        Me.txtBook_Id.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(912, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 24)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "ລະຫັດປື້ມ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button4.Image = My.Resources.Resources.Refresh
        Me.Button4.Location = New System.Drawing.Point(1147, 306)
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
        Me.txtBar_Code.Location = New System.Drawing.Point(1036, 116)
        Me.txtBar_Code.Name = "txtBar_Code"
        Me.txtBar_Code.Size = New System.Drawing.Size(135, 35)
        Me.txtBar_Code.TabIndex = 351
        Me.txtBar_Code.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(-91, 201)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(291, 24)
        Me.Label6.TabIndex = 395
        Me.Label6.Text = "ປະລິມານ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrematk
        '
        Me.txtrematk.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtrematk.Location = New System.Drawing.Point(203, 232)
        Me.txtrematk.Multiline = True
        Me.txtrematk.Name = "txtrematk"
        Me.txtrematk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtrematk.Size = New System.Drawing.Size(589, 100)
        Me.txtrematk.TabIndex = 397
        '
        'txtQuantity
        '
        Me.txtQuantity.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtQuantity.Location = New System.Drawing.Point(204, 195)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(587, 35)
        Me.txtQuantity.TabIndex = 406
        '
        'txtbaby_id
        '
        Me.txtbaby_id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtbaby_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtbaby_id.Location = New System.Drawing.Point(1022, 333)
        Me.txtbaby_id.Name = "txtbaby_id"
        Me.txtbaby_id.Size = New System.Drawing.Size(318, 35)
        Me.txtbaby_id.TabIndex = 415
        Me.txtbaby_id.Visible = False
        '
        'txt_Next_Day
        '
        Me.txt_Next_Day.CustomFormat = "dd/MM/yyyy"
        Me.txt_Next_Day.Enabled = False
        Me.txt_Next_Day.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Next_Day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_Next_Day.Location = New System.Drawing.Point(1092, 409)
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
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.Search
        Me.Button2.Location = New System.Drawing.Point(1144, 74)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 34)
        Me.Button2.TabIndex = 431
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(-49, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 24)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "ອາຍຸເດັກ/ຊ່ວງເວລາ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(818, 337)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(195, 24)
        Me.Label22.TabIndex = 433
        Me.Label22.Text = "ລະຫັດຂອງເດັກ:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label22.Visible = False
        '
        'txtAge_Period
        '
        Me.txtAge_Period.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtAge_Period.Location = New System.Drawing.Point(204, 159)
        Me.txtAge_Period.Name = "txtAge_Period"
        Me.txtAge_Period.Size = New System.Drawing.Size(587, 35)
        Me.txtAge_Period.TabIndex = 432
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
        'chk_next_day
        '
        Me.chk_next_day.Location = New System.Drawing.Point(966, 414)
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
        Me.Label8.Location = New System.Drawing.Point(7, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 24)
        Me.Label8.TabIndex = 437
        Me.Label8.Text = "ໝາຍເຫດ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStff_Id
        '
        Me.txtStff_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_Id.Location = New System.Drawing.Point(1002, 10)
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
        'txtName_Lao
        '
        Me.txtName_Lao.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName_Lao.Location = New System.Drawing.Point(204, 86)
        Me.txtName_Lao.Name = "txtName_Lao"
        Me.txtName_Lao.Size = New System.Drawing.Size(588, 35)
        Me.txtName_Lao.TabIndex = 440
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(37, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 24)
        Me.Label10.TabIndex = 444
        Me.Label10.Text = "ຊື່ຢາລາວ:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(540, -1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(371, 53)
        Me.Label19.TabIndex = 45668
        Me.Label19.Text = "ບັນທຶກຂໍ້ມູນຢາກັນບາດທະຍັກ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frm_Vaccin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(901, 445)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtBill_no)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStff_NmL)
        Me.Controls.Add(Me.txtName_Lao)
        Me.Controls.Add(Me.txtStff_Id)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtAge_Period)
        Me.Controls.Add(Me.chk_next_day)
        Me.Controls.Add(Me.txtrematk)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chk_Birth_Date)
        Me.Controls.Add(Me.txt_TimeTh)
        Me.Controls.Add(Me.txt_Birth_Date)
        Me.Controls.Add(Me.txt_Next_Day)
        Me.Controls.Add(Me.txtName_Eng)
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
        Me.Name = "Frm_Vaccin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Books"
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
    Friend WithEvents txtName_Eng As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBook_Id As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtBar_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtrematk As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents txtbaby_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_Next_Day As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_TimeTh As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtAge_Period As System.Windows.Forms.TextBox
    Friend WithEvents chk_Birth_Date As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Birth_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_next_day As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtStff_Id As System.Windows.Forms.TextBox
    Friend WithEvents txtStff_NmL As System.Windows.Forms.TextBox
    Friend WithEvents txtName_Lao As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
