' Moves a logo between the AP_Airline_info row with ID 'APIS' and the airline-info form. LoadPhoto
' reads the stored bytes into PictureBox1, and Update_Image writes the file chosen in
' OpenFileDialog1 back to that row. Both share one module-level connection and open and close it
' around each command, including in their catch blocks.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Module SaveImageToSQL
    Public ImageSlno As Integer
    Public s As Integer
    ''' <summary>
    ''' Built once from the AllUser fields when the module is first used, so those values must be
    ''' set before then.
    ''' </summary>
    Public con As New OleDbConnection("Provider=SQLOLEDB;User id=" & AllUser.MDServerUser & ";database=" & AllUser.MDDatabaName & ";password=" & AllUser.MDServerPassword & ";data source=" & AllUser.MDServerName & "")
    Public Sub LoadPhoto(ByVal slno As Decimal)
        Try
            Dim sqlStr As String = "SELECT com_Logo FROM AP_Airline_info WHERE ID ='APIS' "
            con.Open()
            Dim sqlCom As New OleDbCommand(sqlStr, con)
            ' A missing row or NULL logo makes this cast or the Length check throw; the catch then
            ' leaves the picture unchanged.
            Dim img As Byte() = DirectCast(sqlCom.ExecuteScalar(), Byte())
            con.Close()
            If img.Length > 0 Then
                Dim mstream As New MemoryStream(img, True)
                mstream.Write(img, 0, img.Length)
                DrawToScale(New Bitmap(mstream))
                mstream.Close()
            End If
        Catch ex As Exception
            con.Close()
        End Try
    End Sub
    Private Sub DrawToScale(ByVal bmp As Image)
        ' The picture box gets its own copy, separate from the stream-backed bitmap.
        My.Forms.FrmAirline_Info.PictureBox1.Image = New Bitmap(bmp)
    End Sub
    Public Sub Update_Image()
        If My.Forms.FrmAirline_Info.PictureBox1.Image Is Nothing = True Then
            MsgBox("No Image Is There ")
        Else
            Update_Image(ImageSlno)
        End If
    End Sub
    Public Sub Update_Image(ByVal slno As Integer)
        Try
            Dim fs As New FileStream(My.Forms.FrmAirline_Info.OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)

            ' Files longer than Integer range fail at CInt and end in the catch.
            Dim imgbyte As Byte() = New Byte(CInt(fs.Length) - 1) {}
            br.Read(imgbyte, 0, CInt(fs.Length))
            fs.Close()
            con.Open()
            Dim sql As String = "UPDATE AP_Airline_info SET com_Logo = ? where ID = 'APIS'"
            Dim cmd As New OleDbCommand(sql, con)
            ' OleDb binds ? placeholders by position, so the parameter name is not used for
            ' matching.
            cmd.Parameters.Add("@com_Logo", OleDbType.Binary, imgbyte.Length).Value = imgbyte
            cmd.ExecuteNonQuery()
            con.Close()
        Catch ex As Exception
            con.Close()
            MsgBox(ex.ToString)
        End Try
    End Sub
End Module
