''' <summary>Shows a report in its docked viewer; the report screens create it and show it non-modal.</summary>
Public Class FrmPreview
    Inherits System.Windows.Forms.Form

    Friend WithEvents ReportViewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Me.ClientSize = New Size(1000, 650)
        Me.Text = "Preview"
        Me.Controls.Add(ReportViewer)
    End Sub
End Class
