Imports System.Drawing
Imports System.Reflection

''' <summary>The logo screen: SaveImageToSQL stores and loads AP_Airline_info.com_Logo (ID 'APIS').</summary>
Public Class LogoTests
    Implements IDisposable

    ' The image lies alone in a folder of its own, where the file dialog opens.
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "welledor-logo-test")
    Private ReadOnly png As String = IO.Path.Combine(folder, "logo.png")

    ''' <summary>
    ''' An 8 by 6 bitmap with one red pixel at 1,1, so its size and that pixel show a stored image
    ''' loaded back unchanged. com_Logo starts as NULL for every test.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        Using b As New Bitmap(8, 6)
            b.SetPixel(1, 1, Color.Red)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Db.Exec("UPDATE AP_Airline_info SET com_Logo = NULL WHERE ID = 'APIS'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
        Db.Exec("UPDATE AP_Airline_info SET com_Logo = NULL WHERE ID = 'APIS'")
        IO.Directory.Delete(folder, True)
    End Sub

    ''' <summary>Clicks the choose button and, in the file dialog it opens, types the file name and clicks Open.</summary>
    Private Sub Choose(ByVal f As WelleDor.FrmAirline_Info, ByVal file As String)
        ' The file dialog is driven by a 100 ms timer started before the click. Each tick reads
        ' the dialog's non-public openSaveButton, and once it is visible the tick stops the timer,
        ' types the path into fileNameComboBox and clicks Open.
        Run(Sub()
                Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.OpenFileDialog1)
                Dim timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick, Sub()
                                           Dim open = DirectCast(field("openSaveButton"), Button)
                                           If Not open.Visible Then Return
                                           timer.Stop()
                                           DirectCast(field("fileNameComboBox"), ComboBox).Text = file
                                           open.PerformClick()
                                       End Sub
                timer.Start()
                f.OpenFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(file)
                Try
                    f.BtnBrowse.PerformClick()
                Finally
                    ' The timer is disposed even if the click throws, so it cannot tick into a
                    ' later test.
                    timer.Dispose()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ChosenPngIsStored()
        ' The stored column must equal the file's bytes exactly, and saving shows no message.
        Dim f = Open(Of WelleDor.FrmAirline_Info)("Settings", "Logo")
        Choose(f, png)
        Assert.Equal(New Size(8, 6), Run(Function() f.PictureBox1.Image.Size))
        Assert.Empty(Messages(Sub() f.BtnSave.PerformClick()))
        Assert.Equal(IO.File.ReadAllBytes(png), Db.Scalar("SELECT com_Logo FROM AP_Airline_info WHERE ID = 'APIS'"))
    End Sub

    <Fact>
    Public Sub StoredLogoShowsWhenTheScreenOpens()
        Db.Exec("UPDATE AP_Airline_info SET com_Logo = @p1 WHERE ID = 'APIS'", IO.File.ReadAllBytes(png))
        Dim f = Open(Of WelleDor.FrmAirline_Info)("Settings", "Logo")
        Run(Sub()
                Dim shown = DirectCast(f.PictureBox1.Image, Bitmap)
                Assert.Equal(New Size(8, 6), shown.Size)
                Assert.Equal(Color.Red.ToArgb(), shown.GetPixel(1, 1).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub StoringWithNoImageSaysSoAndStoresNothing()
        Dim f = Open(Of WelleDor.FrmAirline_Info)("Settings", "Logo")
        ' With no image chosen, PictureBox1 is empty, Save shows its message and com_Logo stays
        ' NULL, read back as DBNull.
        Assert.Null(Run(Function() f.PictureBox1.Image))
        Assert.Equal({"No Image Is There "}, Messages(Sub() f.BtnSave.PerformClick()))
        Assert.IsType(Of DBNull)(Db.Scalar("SELECT com_Logo FROM AP_Airline_info WHERE ID = 'APIS'"))
    End Sub
End Class
