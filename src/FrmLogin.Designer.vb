<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.BtnLogin = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtHost_id = New System.Windows.Forms.TextBox()
        Me.txt_Bk_ID = New System.Windows.Forms.TextBox()
        Me.txtDis_id = New System.Windows.Forms.TextBox()
        Me.txtHSV_id = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1, txtUser, Label2, txtPassword
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.Text = "ຜູ້ໃຊ້ (User)"
        Me.txtUser.Location = New System.Drawing.Point(118, 12)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(200, 23)
        Me.txtUser.TabIndex = 0
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.Text = "ລະຫັດ (Password)"
        Me.txtPassword.Location = New System.Drawing.Point(118, 41)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = "*"c
        Me.txtPassword.Size = New System.Drawing.Size(200, 23)
        Me.txtPassword.TabIndex = 1
        '
        'BtnLogin, BtnCancel
        '
        Me.BtnLogin.Location = New System.Drawing.Point(118, 72)
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.Size = New System.Drawing.Size(95, 28)
        Me.BtnLogin.TabIndex = 2
        Me.BtnLogin.Text = "Login"
        Me.BtnCancel.Location = New System.Drawing.Point(223, 72)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(95, 28)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "Cancel"
        '
        'GroupBox1: the login scope, filled from the user's row
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.txtHost_id)
        Me.GroupBox1.Controls.Add(Me.txt_Bk_ID)
        Me.GroupBox1.Controls.Add(Me.txtDis_id)
        Me.GroupBox1.Controls.Add(Me.txtHSV_id)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(12, 110)
        Me.GroupBox1.Size = New System.Drawing.Size(306, 110)
        Me.GroupBox1.Text = "Scope"
        Me.RadioButton1.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton1.Size = New System.Drawing.Size(140, 22)
        Me.RadioButton1.Text = "Facility"
        Me.RadioButton2.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton2.Size = New System.Drawing.Size(140, 22)
        Me.RadioButton2.Text = "Province"
        Me.CheckBox1.Location = New System.Drawing.Point(8, 72)
        Me.CheckBox1.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox1.Text = "District"
        Me.CheckBox2.Location = New System.Drawing.Point(150, 72)
        Me.CheckBox2.Size = New System.Drawing.Size(140, 22)
        Me.CheckBox2.Text = "Health centre"
        Me.txtHost_id.Location = New System.Drawing.Point(150, 20)
        Me.txtHost_id.Size = New System.Drawing.Size(70, 23)
        Me.txt_Bk_ID.Location = New System.Drawing.Point(226, 20)
        Me.txt_Bk_ID.Size = New System.Drawing.Size(70, 23)
        Me.txtDis_id.Location = New System.Drawing.Point(150, 46)
        Me.txtDis_id.Size = New System.Drawing.Size(70, 23)
        Me.txtHSV_id.Location = New System.Drawing.Point(226, 46)
        Me.txtHSV_id.Size = New System.Drawing.Size(70, 23)
        '
        'FrmLogin
        '
        Me.AcceptButton = Me.BtnLogin
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(330, 232)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.BtnLogin)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WelleDor - Login"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnLogin As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtHost_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_Bk_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtDis_id As System.Windows.Forms.TextBox
    Friend WithEvents txtHSV_id As System.Windows.Forms.TextBox
End Class
