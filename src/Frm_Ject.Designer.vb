<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Ject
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Ject))
        Me.txtBill_no = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnAddNew = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.txtStff_Id = New System.Windows.Forms.TextBox()
        Me.txtStff_NmL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtCust_Nm = New System.Windows.Forms.TextBox()
        Me.txtCust_ID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBook_Id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtBar_Code = New System.Windows.Forms.TextBox()
        Me.txt_Remark = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_TimeTh = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Inject_By = New System.Windows.Forms.TextBox()
        Me.txtVL_Nm = New System.Windows.Forms.TextBox()
        Me.txtVL_ID = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_Mobile = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_Place = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txt_Place_ID = New System.Windows.Forms.TextBox()
        Me.FG = New AxVSFlex8U.AxVSFlexGrid()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Cmb_Health = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtLocat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtHealth_ID = New System.Windows.Forms.TextBox()
        Me.txtdist_id = New System.Windows.Forms.TextBox()
        CType(Me.FG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBill_no
        '
        Me.txtBill_no.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBill_no.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBill_no.Location = New System.Drawing.Point(164, 52)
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
        Me.txt_dt.Location = New System.Drawing.Point(163, 88)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.ShowUpDown = True
        Me.txt_dt.Size = New System.Drawing.Size(152, 35)
        Me.txt_dt.TabIndex = 332
        Me.txt_dt.Value = New Date(2009, 12, 28, 0, 0, 0, 0)
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(373, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 41)
        Me.Button1.TabIndex = 336
        Me.Button1.Text = "ພີມ"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(85, 90)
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
        Me.BtnSave.Location = New System.Drawing.Point(263, 8)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(108, 41)
        Me.BtnSave.TabIndex = 335
        Me.BtnSave.Text = "ບັນທຶກ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(84, 53)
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
        Me.BtnAddNew.Location = New System.Drawing.Point(163, 8)
        Me.BtnAddNew.Name = "BtnAddNew"
        Me.BtnAddNew.Size = New System.Drawing.Size(100, 41)
        Me.BtnAddNew.TabIndex = 334
        Me.BtnAddNew.Text = "ເພີ່ມໃໝ່"
        Me.BtnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddNew.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(12, 8)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(46, 41)
        Me.Button6.TabIndex = 333
        Me.Button6.UseVisualStyleBackColor = True
        '
        'txtStff_Id
        '
        Me.txtStff_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_Id.Location = New System.Drawing.Point(681, 9)
        Me.txtStff_Id.Name = "txtStff_Id"
        Me.txtStff_Id.ReadOnly = True
        Me.txtStff_Id.Size = New System.Drawing.Size(123, 35)
        Me.txtStff_Id.TabIndex = 341
        Me.txtStff_Id.Visible = False
        '
        'txtStff_NmL
        '
        Me.txtStff_NmL.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtStff_NmL.Location = New System.Drawing.Point(806, 9)
        Me.txtStff_NmL.Name = "txtStff_NmL"
        Me.txtStff_NmL.ReadOnly = True
        Me.txtStff_NmL.Size = New System.Drawing.Size(192, 35)
        Me.txtStff_NmL.TabIndex = 342
        Me.txtStff_NmL.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(599, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 33)
        Me.Label9.TabIndex = 340
        Me.Label9.Text = "ພະນັກງາານ:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button5.Image = Global.WelleDor.My.Resources.Resources.Search
        Me.Button5.Location = New System.Drawing.Point(254, 197)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(34, 34)
        Me.Button5.TabIndex = 345
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtCust_Nm
        '
        Me.txtCust_Nm.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtCust_Nm.Location = New System.Drawing.Point(254, 197)
        Me.txtCust_Nm.Name = "txtCust_Nm"
        Me.txtCust_Nm.Size = New System.Drawing.Size(227, 35)
        Me.txtCust_Nm.TabIndex = 344
        '
        'txtCust_ID
        '
        Me.txtCust_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtCust_ID.Location = New System.Drawing.Point(163, 197)
        Me.txtCust_ID.Name = "txtCust_ID"
        Me.txtCust_ID.Size = New System.Drawing.Size(320, 35)
        Me.txtCust_ID.TabIndex = 343
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(-1, 203)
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
        Me.Label5.Location = New System.Drawing.Point(44, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 24)
        Me.Label5.TabIndex = 348
        Me.Label5.Text = "Barcode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBook_Id
        '
        Me.txtBook_Id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBook_Id.Location = New System.Drawing.Point(163, 124)
        Me.txtBook_Id.Name = "txtBook_Id"
        Me.txtBook_Id.Size = New System.Drawing.Size(276, 35)
        Me.txtBook_Id.TabIndex = 349
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(52, 129)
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
        Me.Button4.Location = New System.Drawing.Point(445, 160)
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
        Me.txtBar_Code.Location = New System.Drawing.Point(163, 160)
        Me.txtBar_Code.Name = "txtBar_Code"
        Me.txtBar_Code.Size = New System.Drawing.Size(318, 35)
        Me.txtBar_Code.TabIndex = 351
        '
        'txt_Remark
        '
        Me.txt_Remark.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Remark.Location = New System.Drawing.Point(604, 232)
        Me.txt_Remark.Name = "txt_Remark"
        Me.txt_Remark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Remark.Size = New System.Drawing.Size(504, 35)
        Me.txt_Remark.TabIndex = 392
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Saysettha OT", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(487, -12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(428, 76)
        Me.Label19.TabIndex = 394
        Me.Label19.Text = "ຂໍ້ມູນການສັກຢາກັນບາດທະຍັກ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(492, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 24)
        Me.Label6.TabIndex = 395
        Me.Label6.Text = "ເຂັມທີ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_TimeTh
        '
        Me.txt_TimeTh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_TimeTh.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_TimeTh.FormattingEnabled = True
        Me.txt_TimeTh.Items.AddRange(New Object() {"ເລືອກ", "1", "2", "3", "4", "5", "6"})
        Me.txt_TimeTh.Location = New System.Drawing.Point(604, 128)
        Me.txt_TimeTh.Name = "txt_TimeTh"
        Me.txt_TimeTh.Size = New System.Drawing.Size(121, 32)
        Me.txt_TimeTh.TabIndex = 396
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(484, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 24)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "ສະຖານທີ່ສັກຢາ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(493, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 24)
        Me.Label8.TabIndex = 400
        Me.Label8.Text = "ຊື່ຜູ້ສັກ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Inject_By
        '
        Me.txt_Inject_By.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Inject_By.Location = New System.Drawing.Point(603, 195)
        Me.txt_Inject_By.Name = "txt_Inject_By"
        Me.txt_Inject_By.Size = New System.Drawing.Size(320, 35)
        Me.txt_Inject_By.TabIndex = 399
        '
        'txtVL_Nm
        '
        Me.txtVL_Nm.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtVL_Nm.Location = New System.Drawing.Point(163, 233)
        Me.txtVL_Nm.Name = "txtVL_Nm"
        Me.txtVL_Nm.Size = New System.Drawing.Size(320, 35)
        Me.txtVL_Nm.TabIndex = 401
        '
        'txtVL_ID
        '
        Me.txtVL_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtVL_ID.Location = New System.Drawing.Point(163, 233)
        Me.txtVL_ID.Name = "txtVL_ID"
        Me.txtVL_ID.Size = New System.Drawing.Size(122, 35)
        Me.txtVL_ID.TabIndex = 402
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(52, 239)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 24)
        Me.Label10.TabIndex = 403
        Me.Label10.Text = "ທີ່ຢູ່:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Mobile
        '
        Me.txt_Mobile.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Mobile.Location = New System.Drawing.Point(604, 89)
        Me.txt_Mobile.Name = "txt_Mobile"
        Me.txt_Mobile.Size = New System.Drawing.Size(320, 35)
        Me.txt_Mobile.TabIndex = 404
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(493, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 24)
        Me.Label11.TabIndex = 405
        Me.Label11.Text = "ເບີໂທ:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.Image = Global.WelleDor.My.Resources.Resources.Search
        Me.Button2.Location = New System.Drawing.Point(445, 123)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 34)
        Me.Button2.TabIndex = 406
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txt_Place
        '
        Me.txt_Place.FormattingEnabled = True
        Me.txt_Place.Location = New System.Drawing.Point(603, 161)
        Me.txt_Place.Name = "txt_Place"
        Me.txt_Place.Size = New System.Drawing.Size(201, 32)
        Me.txt_Place.TabIndex = 407
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button3.Image = Global.WelleDor.My.Resources.Resources.AddCus
        Me.Button3.Location = New System.Drawing.Point(1179, 50)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 34)
        Me.Button3.TabIndex = 408
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'txt_Place_ID
        '
        Me.txt_Place_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txt_Place_ID.Location = New System.Drawing.Point(769, 124)
        Me.txt_Place_ID.Name = "txt_Place_ID"
        Me.txt_Place_ID.ReadOnly = True
        Me.txt_Place_ID.Size = New System.Drawing.Size(71, 35)
        Me.txt_Place_ID.TabIndex = 409
        Me.txt_Place_ID.Visible = False
        '
        'FG
        '
        Me.FG.DataSource = Nothing
        Me.FG.Location = New System.Drawing.Point(12, 274)
        Me.FG.Name = "FG"
        Me.FG.OcxState = CType(resources.GetObject("FG.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FG.Size = New System.Drawing.Size(1231, 291)
        Me.FG.TabIndex = 410
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(489, 235)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 24)
        Me.Label12.TabIndex = 411
        Me.Label12.Text = "ໝາຍເຫດ:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmb_Health
        '
        Me.Cmb_Health.FormattingEnabled = True
        Me.Cmb_Health.Location = New System.Drawing.Point(906, 159)
        Me.Cmb_Health.Name = "Cmb_Health"
        Me.Cmb_Health.Size = New System.Drawing.Size(188, 32)
        Me.Cmb_Health.TabIndex = 413
        Me.Cmb_Health.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(810, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 24)
        Me.Label13.TabIndex = 412
        Me.Label13.Text = "ສຸກສາລາ:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Visible = False
        '
        'txtLocat
        '
        Me.txtLocat.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtLocat.Location = New System.Drawing.Point(906, 158)
        Me.txtLocat.Name = "txtLocat"
        Me.txtLocat.Size = New System.Drawing.Size(250, 35)
        Me.txtLocat.TabIndex = 414
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(810, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 24)
        Me.Label14.TabIndex = 415
        Me.Label14.Text = "ສະຖານທີ່:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHealth_ID
        '
        Me.txtHealth_ID.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtHealth_ID.Location = New System.Drawing.Point(1119, 108)
        Me.txtHealth_ID.Name = "txtHealth_ID"
        Me.txtHealth_ID.ReadOnly = True
        Me.txtHealth_ID.Size = New System.Drawing.Size(71, 35)
        Me.txtHealth_ID.TabIndex = 416
        Me.txtHealth_ID.Visible = False
        '
        'txtdist_id
        '
        Me.txtdist_id.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtdist_id.Location = New System.Drawing.Point(974, 118)
        Me.txtdist_id.Name = "txtdist_id"
        Me.txtdist_id.ReadOnly = True
        Me.txtdist_id.Size = New System.Drawing.Size(71, 35)
        Me.txtdist_id.TabIndex = 417
        Me.txtdist_id.Visible = False
        '
        'Frm_Ject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1255, 604)
        Me.Controls.Add(Me.Cmb_Health)
        Me.Controls.Add(Me.txtdist_id)
        Me.Controls.Add(Me.txtHealth_ID)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtLocat)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.FG)
        Me.Controls.Add(Me.txt_Place_ID)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.txt_Place)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtVL_Nm)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_Mobile)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtVL_ID)
        Me.Controls.Add(Me.txtCust_ID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_Inject_By)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_TimeTh)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCust_Nm)
        Me.Controls.Add(Me.txtBar_Code)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt_Remark)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBook_Id)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtStff_Id)
        Me.Controls.Add(Me.txtStff_NmL)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtBill_no)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnAddNew)
        Me.Controls.Add(Me.Button6)
        Me.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.Name = "Frm_Ject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Books"
        CType(Me.FG, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtStff_Id As System.Windows.Forms.TextBox
    Friend WithEvents txtStff_NmL As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtCust_Nm As System.Windows.Forms.TextBox
    Friend WithEvents txtCust_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBook_Id As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtBar_Code As System.Windows.Forms.TextBox
    Friend WithEvents txt_Remark As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_TimeTh As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Inject_By As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_Nm As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txt_Place As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txt_Place_ID As System.Windows.Forms.TextBox
    Friend WithEvents FG As AxVSFlex8U.AxVSFlexGrid
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Health As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLocat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtHealth_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtdist_id As System.Windows.Forms.TextBox
End Class
