<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHealth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHealth))
        Me.LBX = New System.Windows.Forms.Label()
        Me.LBY = New System.Windows.Forms.Label()
        Me.txtDay = New System.Windows.Forms.TextBox()
        Me.dtB = New System.Windows.Forms.DateTimePicker()
        Me.dtMS = New System.Windows.Forms.DateTimePicker()
        Me.txtWgt = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBW1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FG = New AxVSFlex8U.AxVSFlexGrid()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBX
        '
        Me.LBX.AutoSize = True
        Me.LBX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBX.Location = New System.Drawing.Point(7, 616)
        Me.LBX.Name = "LBX"
        Me.LBX.Size = New System.Drawing.Size(49, 16)
        Me.LBX.TabIndex = 27
        Me.LBX.Text = "Label1"
        '
        'LBY
        '
        Me.LBY.AutoSize = True
        Me.LBY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBY.Location = New System.Drawing.Point(62, 616)
        Me.LBY.Name = "LBY"
        Me.LBY.Size = New System.Drawing.Size(49, 16)
        Me.LBY.TabIndex = 28
        Me.LBY.Text = "Label1"
        '
        'txtDay
        '
        Me.txtDay.Location = New System.Drawing.Point(1015, 611)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(56, 20)
        Me.txtDay.TabIndex = 30
        Me.txtDay.Text = "0"
        Me.txtDay.Visible = False
        '
        'dtB
        '
        Me.dtB.CustomFormat = "dd/MM/yyyy"
        Me.dtB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtB.Location = New System.Drawing.Point(804, 612)
        Me.dtB.Name = "dtB"
        Me.dtB.Size = New System.Drawing.Size(92, 20)
        Me.dtB.TabIndex = 31
        Me.dtB.Visible = False
        '
        'dtMS
        '
        Me.dtMS.CustomFormat = "dd/MM/yyyy"
        Me.dtMS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMS.Location = New System.Drawing.Point(917, 611)
        Me.dtMS.Name = "dtMS"
        Me.dtMS.Size = New System.Drawing.Size(92, 20)
        Me.dtMS.TabIndex = 32
        Me.dtMS.Visible = False
        '
        'txtWgt
        '
        Me.txtWgt.Location = New System.Drawing.Point(1077, 610)
        Me.txtWgt.Name = "txtWgt"
        Me.txtWgt.Size = New System.Drawing.Size(56, 20)
        Me.txtWgt.TabIndex = 33
        Me.txtWgt.Text = "0"
        Me.txtWgt.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1139, 612)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 18)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(140, 612)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 24)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "ລະຫັດເດັກ:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(433, 610)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 24)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "ຊື່ເດັກ:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(242, 612)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 24)
        Me.Label3.TabIndex = 37
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(494, 612)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 24)
        Me.Label4.TabIndex = 38
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBW1
        '
        Me.LBW1.AutoSize = True
        Me.LBW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBW1.Image = CType(resources.GetObject("LBW1.Image"), System.Drawing.Image)
        Me.LBW1.Location = New System.Drawing.Point(1203, 1)
        Me.LBW1.Name = "LBW1"
        Me.LBW1.Size = New System.Drawing.Size(17, 16)
        Me.LBW1.TabIndex = 29
        Me.LBW1.Text = "   "
        Me.LBW1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-6, -19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1203, 618)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'FG
        '
        Me.FG.DataSource = Nothing
        Me.FG.Location = New System.Drawing.Point(83, 1)
        Me.FG.Name = "FG"
        Me.FG.OcxState = CType(resources.GetObject("FG.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FG.Size = New System.Drawing.Size(236, 203)
        Me.FG.TabIndex = 39
        '
        'FrmHealth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 641)
        Me.Controls.Add(Me.FG)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtWgt)
        Me.Controls.Add(Me.dtMS)
        Me.Controls.Add(Me.dtB)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.LBW1)
        Me.Controls.Add(Me.LBY)
        Me.Controls.Add(Me.LBX)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FrmHealth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmHealth"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LBX As System.Windows.Forms.Label
    Friend WithEvents LBY As System.Windows.Forms.Label
    Friend WithEvents LBW1 As System.Windows.Forms.Label
    Friend WithEvents txtDay As System.Windows.Forms.TextBox
    Friend WithEvents dtB As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtMS As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtWgt As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FG As AxVSFlex8U.AxVSFlexGrid
End Class
