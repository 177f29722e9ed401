<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWelleDor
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MnuEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGrowth = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuEntry, Me.MnuOpen, Me.MnuGrowth, Me.MnuReport, Me.MnuSetting})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MnuEntry.Name = "MnuEntry"
        Me.MnuEntry.Text = "ບັນທຶກ (New)"
        Me.MnuOpen.Name = "MnuOpen"
        Me.MnuOpen.Text = "ແກ້ໄຂ (Open saved)"
        Me.MnuGrowth.Name = "MnuGrowth"
        Me.MnuGrowth.Text = "ການຈະເລີນເຕີບໂຕ (Growth)"
        Me.MnuReport.Name = "MnuReport"
        Me.MnuReport.Text = "ລາຍງານ (Reports)"
        Me.MnuSetting.Name = "MnuSetting"
        Me.MnuSetting.Text = "ຕັ້ງຄ່າ (Settings)"
        '
        'Label1: the office line, Label4: the location line; the reports print both.
        '
        Me.Label1.Font = New System.Drawing.Font("Saysettha OT", 18.0!)
        Me.Label1.Location = New System.Drawing.Point(20, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(700, 40)
        Me.Label4.Font = New System.Drawing.Font("Saysettha OT", 14.0!)
        Me.Label4.Location = New System.Drawing.Point(20, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(700, 32)
        '
        'FrmWelleDor
        '
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmWelleDor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WelleDor"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuGrowth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
