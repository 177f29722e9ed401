''' <summary>The logo stored in AP_Airline_info, shown and stored through SaveImageToSQL.</summary>
Public Class FrmAirline_Info
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zoom scales the logo to fit the box and keeps its proportions, so any size of image can be
    ''' chosen.
    ''' </summary>
    Friend WithEvents PictureBox1 As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
    Friend WithEvents OpenFileDialog1 As New OpenFileDialog With {.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif"}
    Friend WithEvents BtnBrowse As New Button With {.Text = "ເລືອກຮູບ (Choose)", .Dock = DockStyle.Bottom}
    Friend WithEvents BtnSave As New Button With {.Text = "ບັນທຶກ (Store)", .Dock = DockStyle.Bottom}

    Public Sub New()
        Me.Text = "Logo"
        Me.ClientSize = New Size(420, 380)
        Me.Controls.Add(PictureBox1)
        Me.Controls.Add(BtnBrowse)
        ' The two bottom-docked buttons stack under the picture, which fills the space they leave.
        Me.Controls.Add(BtnSave)
    End Sub

    Private Sub FrmAirline_Info_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every load, before the user can browse, with 0 as the argument LoadPhoto
        ' receives.
        LoadPhoto(0)
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The chosen picture is only displayed here, so nothing is written until BtnSave is
            ' clicked.
            PictureBox1.Image = New Bitmap(Image.FromFile(OpenFileDialog1.FileName))
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Browse and store are separate steps, so a chosen file can be looked at first and dropped
        ' by closing the form.
        Update_Image()
    End Sub
End Class
