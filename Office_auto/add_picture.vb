Imports System.Data.SqlClient
Public Class add_picture
    ''' <summary>
    ''' One connection object is shared by the whole form; connect() only points it at the
    ''' configured database, and the insert in Button4_Click opens and closes it.
    ''' </summary>
    Dim CON As New SqlClient.SqlConnection

    Private Sub connect()
        ' ADO.NET allows ConnectionString to change only while the connection is closed, so it is
        ' closed first; closing an already closed connection does nothing.
        CON.Close()
        CON.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub add_picture_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reuses the icon of the main form.
        Me.Icon = main.Icon
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        'عکس جدید اسکن شودفاهل
        Try
            Label1.Visible = True
            Dim ocx As New WIA.CommonDialog
            Dim scanImage As WIA.ImageFile
            ' Opens the WIA scanner dialog and asks for a grayscale, size-minimised scan, then
            ' saves it to temp\SCAN.jpg, the file the next block reads.
            scanImage = ocx.ShowAcquireImage(WIA.WiaDeviceType.ScannerDeviceType, WIA.WiaImageIntent.GrayscaleIntent, WIA.WiaImageBias.MinimizeSize)
            scanImage.SaveFile(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg")
        Catch ex As Exception
            MessageBox.Show("خطا در ارتباط با اسکنر، ممکن است اسکنر نصب نشده باشد و یا برنامه با اسکنر شما همخوانی نداشته باشد" & Environment.NewLine & ex.Message)
        End Try
        ' This block runs even when scanning threw, so it loads whatever SCAN.jpg is on disk; if
        ' there is none, the empty handler swallows the error and Button4 stays disabled.
        Try
            Label1.Visible = False
            ' Read through System.IO: Mono's Image.FromFile hands the backslashed path to libgdiplus.
            PictureBox1.Image = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg")))

            Dim imgWidth As Integer = PictureBox1.Image.Width
            Dim imgHeight As Integer = PictureBox1.Image.Height

            ' The loop runs imgWidth - 680 times, so any width above 840 ends at exactly 680: 1000
            ' becomes 680.
            If imgWidth > 840 Then
                For k As Integer = 0 To imgWidth - 681
                    imgWidth = imgWidth - 1
                Next
            End If
            ' Likewise any height above 1400 ends at 936: 2000 becomes 936.
            If imgHeight > 1400 Then
                For j As Integer = 0 To imgHeight - 937
                    imgHeight = imgHeight - 1
                Next
            End If
            Dim news As Size
            news = New Size(imgWidth, imgHeight)

            Dim newbit As Image = PictureBox1.Image
            ' The Bitmap(image, size) constructor scales rather than crops, so the aspect ratio
            ' can change: a 1000x1200 scan becomes 680x1200.
            Dim bit As Image = New Bitmap(newbit, news)

            PictureBox1.Image = bit

            Label2.Text = PictureBox1.Image.Width.ToString() & "*" & PictureBox1.Image.Height.ToString()
            lbl_path.Text = My.Application.Info.DirectoryPath & "\temp\SCAN.jpg"
            ' The scaled image is written PNG-encoded to temp\img.jpg, the file Button4 uploads,
            ' so Button4 is enabled only after this save succeeds.
            Using img_file As IO.Stream = IO.File.Create(My.Application.Info.DirectoryPath & "\temp\img.jpg")
                PictureBox1.Image.Save(img_file, Imaging.ImageFormat.Png)
            End Using
            Button4.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Zoom in and zoom out are not inverses: 100 becomes 120 and then 96.
        PictureBox1.Height = CInt(PictureBox1.Height * 1.2)
        PictureBox1.Width = CInt(PictureBox1.Width * 1.2)
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PictureBox1.Height = CInt(PictureBox1.Height * 0.8)
        PictureBox1.Width = CInt(PictureBox1.Width * 0.8)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        '_____________________________________________________________
        Try
            Dim moshakhasat_id As String = name_varede.lbl_moshakhasat_id.Text
            Dim noe_sanad As String = "تصویر"
            Dim name_sanad As String = "PIC.JPG"
            Dim mypath As String = My.Application.Info.DirectoryPath & "\temp\img.jpg"

            Dim FS As IO.FileStream
            ' Reads the whole prepared image into a byte array for the File_sanad column.
            FS = New IO.FileStream(mypath, IO.FileMode.Open, IO.FileAccess.Read)
            ' FileStream objesi oluşturup mypath içeriğini okuyoruz
            Dim BR As New IO.BinaryReader(FS)
            ' BinaryReader objesi oluşturup FS nin içeriğini okutuyoruz
            Dim arrRes As Byte() = BR.ReadBytes(Convert.ToInt32(FS.Length))
            FS.Close()
            BR.Close()
            ' byte tipinde arrRes dizisine BR değerini aktarıyoruz
            Dim DS As New DataSet
            Dim CMD As New SqlClient.SqlCommand
            Dim DA As New SqlClient.SqlDataAdapter
            CMD.CommandText = "INSERT into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@tbl_name_moshakhasat_id,@noe_sanad,@name_sanad,@File_sanad)"
            CMD.Parameters.Clear()
            ' The owning record id is read from a label on the name_varede form.
            CMD.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moshakhasat_id.ToString
            CMD.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_sanad.ToString
            CMD.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = name_sanad.ToString
            CMD.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = arrRes
            connect()
            CMD.Connection = CON
            CON.Open()
            CMD.ExecuteNonQuery()
            CON.Close()
            ' The form closes first, then name_varede reloads its data so the new attachment is
            ' shown there.
            Me.Close()
            name_varede.load_data()

        Catch ex As Exception
            ' Closes the connection if the insert failed after it was opened.
            CON.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            MessageBox.Show(ex.Message)
        End Try
        ' Both temp files are deleted whether the insert succeeded or failed, so a failed upload
        ' needs a fresh scan.
        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg") = True Then
                System.IO.File.Delete(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg")
            End If
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\img.jpg") = True Then
                System.IO.File.Delete(My.Application.Info.DirectoryPath & "\temp\img.jpg")
            End If
        Catch ex As Exception

        End Try

        '_____________________________________________________________
    End Sub
End Class
