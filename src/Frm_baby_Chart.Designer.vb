<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_baby_Chart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_baby_Chart))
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
        Me.txtrematk = New System.Windows.Forms.TextBox()
        Me.txtbaby_id = New System.Windows.Forms.TextBox()
        Me.txt_Next_Day = New System.Windows.Forms.DateTimePicker()
        Me.txt_TimeTh = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSymptom = New System.Windows.Forms.TextBox()
        Me.chk_Birth_Date = New System.Windows.Forms.CheckBox()
        Me.txt_Birth_Date = New System.Windows.Forms.DateTimePicker()
        Me.chk_next_day = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtStff_Id = New System.Windows.Forms.TextBox()
        Me.txtStff_NmL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtRecommend = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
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
        Me.txtBaby_Barcode = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_Baby_Name = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtdist_id = New System.Windows.Forms.TextBox()
        Me.txtHealth_ID = New System.Windows.Forms.TextBox()
        Me.Cmb_Health = New System.Windows.Forms.ComboBox()
        Me.txtLocat = New System.Windows.Forms.TextBox()
        Me.LBHS = New System.Windows.Forms.Label()
        Me.LBLocat = New System.Windows.Forms.Label()
        Me.txt_Place = New System.Windows.Forms.ComboBox()
        Me.txt_Place_ID = New System.Windows.Forms.TextBox()
        Me.Birth_DT = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBill_no
        '
        Me.txtBill_no.BackColor = System.Drawing.Color.White
        Me.txtBill_no.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBill_no.Location = New System.Drawing.Point(1080, 285)
        Me.txtBill_no.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBill_no.Name = "txtBill_no"
        Me.txtBill_no.ReadOnly = True
        Me.txtBill_no.Size = New System.Drawing.Size(277, 35)
        Me.txtBill_no.TabIndex = 329
        Me.txtBill_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBill_no.Visible = False
        '
        'txt_dt
        '
        Me.txt_dt.CustomFormat = "dd/MM/yyyy"
        Me.txt_dt.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.Location = New System.Drawing.Point(203, 231)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.ShowUpDown = True
        Me.txt_dt.Size = New System.Drawing.Size(107, 35)
        Me.txt_dt.TabIndex = 332
        Me.txt_dt.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(119, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 28)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "ວັນທີກວດ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(959, 290)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 28)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "ເລກທີ່ການກວດ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtName.Location = New System.Drawing.Point(202, 267)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(318, 35)
        Me.txtName.TabIndex = 343
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(34, 276)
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
        Me.Label5.Location = New System.Drawing.Point(79, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 24)
        Me.Label5.TabIndex = 348
        Me.Label5.Text = "Barcode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBook_Id
        '
        Me.txtBook_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBook_Id.Location = New System.Drawing.Point(203, 50)
        Me.txtBook_Id.Name = "txtBook_Id"
        Me.txtBook_Id.Size = New System.Drawing.Size(278, 35)
        Me.txtBook_Id.TabIndex = 349
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 60)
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
        Me.txtBar_Code.Location = New System.Drawing.Point(202, 86)
        Me.txtBar_Code.Name = "txtBar_Code"
        Me.txtBar_Code.Size = New System.Drawing.Size(318, 35)
        Me.txtBar_Code.TabIndex = 351
        '
        'txtrematk
        '
        Me.txtrematk.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtrematk.Location = New System.Drawing.Point(202, 342)
        Me.txtrematk.Multiline = True
        Me.txtrematk.Name = "txtrematk"
        Me.txtrematk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtrematk.Size = New System.Drawing.Size(818, 89)
        Me.txtrematk.TabIndex = 397
        '
        'txtbaby_id
        '
        Me.txtbaby_id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtbaby_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtbaby_id.Location = New System.Drawing.Point(202, 123)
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
        Me.txt_Next_Day.Location = New System.Drawing.Point(1177, 406)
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
        Me.Label7.Location = New System.Drawing.Point(944, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 24)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "ຜົນຂອງການກວດ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(21, 127)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(175, 24)
        Me.Label22.TabIndex = 433
        Me.Label22.Text = "ລະຫັດຂອງເດັກ:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSymptom
        '
        Me.txtSymptom.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtSymptom.Location = New System.Drawing.Point(1110, 187)
        Me.txtSymptom.Name = "txtSymptom"
        Me.txtSymptom.Size = New System.Drawing.Size(317, 35)
        Me.txtSymptom.TabIndex = 432
        Me.txtSymptom.Visible = False
        '
        'chk_Birth_Date
        '
        Me.chk_Birth_Date.Location = New System.Drawing.Point(1078, 462)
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
        Me.txt_Birth_Date.Location = New System.Drawing.Point(1232, 457)
        Me.txt_Birth_Date.Name = "txt_Birth_Date"
        Me.txt_Birth_Date.ShowUpDown = True
        Me.txt_Birth_Date.Size = New System.Drawing.Size(152, 35)
        Me.txt_Birth_Date.TabIndex = 434
        Me.txt_Birth_Date.Value = New Date(2013, 9, 5, 15, 51, 0, 0)
        Me.txt_Birth_Date.Visible = False
        '
        'chk_next_day
        '
        Me.chk_next_day.Location = New System.Drawing.Point(1051, 411)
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
        Me.Label8.Location = New System.Drawing.Point(6, 347)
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
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(959, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 24)
        Me.Label10.TabIndex = 444
        Me.Label10.Text = "ສະຖານທີ່ແພດກວດ:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Visible = False
        '
        'txtRecommend
        '
        Me.txtRecommend.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtRecommend.Location = New System.Drawing.Point(1167, 222)
        Me.txtRecommend.Name = "txtRecommend"
        Me.txtRecommend.Size = New System.Drawing.Size(318, 35)
        Me.txtRecommend.TabIndex = 445
        Me.txtRecommend.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(998, 231)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 24)
        Me.Label12.TabIndex = 446
        Me.Label12.Text = "ຄຳແນະນຳຂອງແພດ:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = My.Resources.Resources.Search
        Me.Button2.Location = New System.Drawing.Point(486, 51)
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
        Me.Button4.Location = New System.Drawing.Point(1147, 306)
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
        Me.GroupBox1.Location = New System.Drawing.Point(26, 374)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(994, 285)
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
        Me.FG2.Size = New System.Drawing.Size(927, 189)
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
        'txtBaby_Barcode
        '
        Me.txtBaby_Barcode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBaby_Barcode.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBaby_Barcode.Location = New System.Drawing.Point(202, 159)
        Me.txtBaby_Barcode.Name = "txtBaby_Barcode"
        Me.txtBaby_Barcode.Size = New System.Drawing.Size(318, 35)
        Me.txtBaby_Barcode.TabIndex = 465
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(79, 163)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(117, 24)
        Me.Label17.TabIndex = 464
        Me.Label17.Text = "ບາໂຄດເດັກ:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Baby_Name
        '
        Me.txt_Baby_Name.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Baby_Name.Location = New System.Drawing.Point(203, 195)
        Me.txt_Baby_Name.Name = "txt_Baby_Name"
        Me.txt_Baby_Name.Size = New System.Drawing.Size(317, 35)
        Me.txt_Baby_Name.TabIndex = 462
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(52, 198)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 28)
        Me.Label15.TabIndex = 463
        Me.Label15.Text = "ຊື່ແລະນາມສະກຸນເດັກ:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtdist_id
        '
        Me.txtdist_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtdist_id.Location = New System.Drawing.Point(963, 95)
        Me.txtdist_id.Name = "txtdist_id"
        Me.txtdist_id.ReadOnly = True
        Me.txtdist_id.Size = New System.Drawing.Size(71, 35)
        Me.txtdist_id.TabIndex = 477
        Me.txtdist_id.Visible = False
        '
        'txtHealth_ID
        '
        Me.txtHealth_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHealth_ID.Location = New System.Drawing.Point(963, 131)
        Me.txtHealth_ID.Name = "txtHealth_ID"
        Me.txtHealth_ID.ReadOnly = True
        Me.txtHealth_ID.Size = New System.Drawing.Size(71, 35)
        Me.txtHealth_ID.TabIndex = 476
        Me.txtHealth_ID.Visible = False
        '
        'Cmb_Health
        '
        Me.Cmb_Health.FormattingEnabled = True
        Me.Cmb_Health.Location = New System.Drawing.Point(1359, 245)
        Me.Cmb_Health.Name = "Cmb_Health"
        Me.Cmb_Health.Size = New System.Drawing.Size(188, 32)
        Me.Cmb_Health.TabIndex = 473
        Me.Cmb_Health.Visible = False
        '
        'txtLocat
        '
        Me.txtLocat.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtLocat.Location = New System.Drawing.Point(1359, 244)
        Me.txtLocat.Name = "txtLocat"
        Me.txtLocat.Size = New System.Drawing.Size(192, 35)
        Me.txtLocat.TabIndex = 474
        '
        'LBHS
        '
        Me.LBHS.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LBHS.Location = New System.Drawing.Point(1279, 248)
        Me.LBHS.Name = "LBHS"
        Me.LBHS.Size = New System.Drawing.Size(80, 24)
        Me.LBHS.TabIndex = 472
        Me.LBHS.Text = "ສຸກສາລາ:"
        Me.LBHS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBHS.Visible = False
        '
        'LBLocat
        '
        Me.LBLocat.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LBLocat.Location = New System.Drawing.Point(1278, 249)
        Me.LBLocat.Name = "LBLocat"
        Me.LBLocat.Size = New System.Drawing.Size(84, 24)
        Me.LBLocat.TabIndex = 475
        Me.LBLocat.Text = "ສະຖານທີ່:"
        Me.LBLocat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Place
        '
        Me.txt_Place.FormattingEnabled = True
        Me.txt_Place.Location = New System.Drawing.Point(1126, 248)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(139, 32)
        Me.txt_Place.TabIndex = 478
        Me.txt_Place.Visible = False
        '
        'txt_Place_ID
        '
        Me.txt_Place_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Place_ID.Location = New System.Drawing.Point(963, 54)
        Me.txt_Place_ID.Name = "txt_Place_ID"
        Me.txt_Place_ID.ReadOnly = True
        Me.txt_Place_ID.Size = New System.Drawing.Size(71, 35)
        Me.txt_Place_ID.TabIndex = 479
        Me.txt_Place_ID.Visible = False
        '
        'Birth_DT
        '
        Me.Birth_DT.CustomFormat = "dd/MM/yyyy"
        Me.Birth_DT.Enabled = False
        Me.Birth_DT.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Birth_DT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Birth_DT.Location = New System.Drawing.Point(400, 231)
        Me.Birth_DT.Name = "Birth_DT"
        Me.Birth_DT.ShowUpDown = True
        Me.Birth_DT.Size = New System.Drawing.Size(121, 35)
        Me.Birth_DT.TabIndex = 485
        Me.Birth_DT.Value = New Date(2013, 10, 3, 0, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(315, 236)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 28)
        Me.Label11.TabIndex = 484
        Me.Label11.Text = "ວັນທີເກີດ:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHeight
        '
        Me.txtHeight.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHeight.Location = New System.Drawing.Point(202, 304)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHeight.Size = New System.Drawing.Size(108, 35)
        Me.txtHeight.TabIndex = 482
        Me.txtHeight.Text = "0"
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(104, 309)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 24)
        Me.Label24.TabIndex = 483
        Me.Label24.Text = "ລວງສູງ(ຊມ):"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWeight
        '
        Me.txtWeight.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtWeight.Location = New System.Drawing.Point(400, 304)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWeight.Size = New System.Drawing.Size(120, 35)
        Me.txtWeight.TabIndex = 480
        Me.txtWeight.Text = "0"
        Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(308, 311)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 24)
        Me.Label18.TabIndex = 481
        Me.Label18.Text = "ນໍ້າໜັກ(ກຼມ):"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Saysettha OT", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(527, -2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(438, 53)
        Me.Label6.TabIndex = 45668
        Me.Label6.Text = "ໂພສະນາການ ແລະ ການຈະເລີນພັນ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_baby_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(962, 635)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Birth_DT)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtWeight)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txt_Place_ID)
        Me.Controls.Add(Me.txt_Place)
        Me.Controls.Add(Me.txtdist_id)
        Me.Controls.Add(Me.txtHealth_ID)
        Me.Controls.Add(Me.Cmb_Health)
        Me.Controls.Add(Me.txtLocat)
        Me.Controls.Add(Me.LBHS)
        Me.Controls.Add(Me.LBLocat)
        Me.Controls.Add(Me.txtBaby_Barcode)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_Baby_Name)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtRecommend)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtBill_no)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStff_NmL)
        Me.Controls.Add(Me.txtStff_Id)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtSymptom)
        Me.Controls.Add(Me.chk_next_day)
        Me.Controls.Add(Me.txtrematk)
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
        Me.Name = "Frm_baby_Chart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Books"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.FG2, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtrematk As System.Windows.Forms.TextBox
    Friend WithEvents txtbaby_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_Next_Day As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_TimeTh As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSymptom As System.Windows.Forms.TextBox
    Friend WithEvents chk_Birth_Date As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Birth_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_next_day As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtStff_Id As System.Windows.Forms.TextBox
    Friend WithEvents txtStff_NmL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRecommend As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents FG2 As AxVSFlex8U.AxVSFlexGrid
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtBaby_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_Baby_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtdist_id As System.Windows.Forms.TextBox
    Friend WithEvents txtHealth_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Health As System.Windows.Forms.ComboBox
    Friend WithEvents txtLocat As System.Windows.Forms.TextBox
    Friend WithEvents LBHS As System.Windows.Forms.Label
    Friend WithEvents LBLocat As System.Windows.Forms.Label
    Friend WithEvents txt_Place As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Place_ID As System.Windows.Forms.TextBox
    Friend WithEvents Birth_DT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
