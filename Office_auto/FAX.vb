' A form that lists the attachments stored for one record, lets the user tick rows, and faxes each
' ticked attachment through a fax server using the fax COM library. On load, load_data fills the
' grid. Button1_Click then walks the ticked rows. For each one it puts the row id into lbl_id,
' which RetrieveFile reads to pull the stored bytes. It writes those bytes to a temp file and
' hands that path to send_fax. send_fax reads the fax settings, submits the job and prepends the
' tracking id to RichTextBox1. Every query shares the con object, and lbl_id must be set before
' RetrieveFile runs.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports FAXCOMEXLib
Public Class FAX

#Region "connect"
    Dim con As New SqlConnection
    ''' <summary>
    ''' Only assigns the connection string; each caller opens and closes con itself.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = con_str
    End Sub
#End Region

#Region "FAX_SEND"


    Private Sub FAX_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        open_work.Show()
    End Sub

    Private Sub FAX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub
    ''' <summary>
    ''' Fills the grid with attachments whose tbl_name_moshakhasat_id matches lbl_moshakhasat_id.
    ''' The column indexes below assume one grid column ahead of the four selected ones, so id is
    ''' column 1 and name_sanad is column 4.
    ''' </summary>
    Sub load_data()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim adapater As New SqlDataAdapter
            Dim id As String = lbl_moshakhasat_id.Text

            connect()

            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id.ToString
            cmd.Connection = con
            adapater.SelectCommand = cmd
            adapater.SelectCommand.Connection = con
            con.Open()
            adapater.Fill(ds, "tbl_name_zamime")
            con.Close()

            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_name_zamime"
            With DataGridView1
                .Columns(3).Width = 140
                .Columns(4).Width = 350
                ' Hides the id and the owner id, which Button1_Click still reads from the hidden
                ' cells.
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "نوع فایل"
                .Columns(4).HeaderText = "نام فایل"
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' i is the grid row index, so only the file from row 0 gets the server cover page. Every other
    ''' row is sent with no cover page.
    ''' </summary>
    Sub send_fax(file_name As String, detail As String, i As Integer)
        '''''''''''''''1CoverPage = 1 not download*''''''''''''''
        Dim ds As New DataSet
        Dim cmd As New SqlCommand
        connect()
        ds.Clear()
        cmd.Parameters.Clear()
        ' Only the first settings row is used. Its fields are read by position: 1 is the sender
        ' fax number, 2 the home phone, 3 the office phone, 4 the cover page, 6 the server name
        ' and 7 the street address.
        cmd.CommandText = "SELECT * From tbl_fax_setting"
        cmd.Parameters.Clear()
        cmd.Connection = con
        Dim adapater As New SqlDataAdapter
        adapater.SelectCommand = cmd
        adapater.SelectCommand.Connection = con
        con.Open()
        adapater.Fill(ds, "tbl_fax_setting")
        con.Close()

        Dim o_doc As New FAXCOMEXLib.FaxDocument
        Dim o_server As New FAXCOMEXLib.FaxServer

        Dim fax_id As Object
        ' The handler is armed after the settings query, so a failed query raises to the Catch in
        ' Button1_Click instead.
        On Error GoTo ErrHandler
        o_server.Connect(ds.Tables(0).Rows(0)(6))

        o_doc.Body = file_name
        o_doc.DocumentName = "Negah Office automation - www.Jallemex.ir"
        o_doc.Priority = FAX_PRIORITY_TYPE_ENUM.fptLOW
        o_doc.Recipients.Add(LBL_GIRANDE_NO.Text, lbl_girande.Text)
        o_doc.AttachFaxToReceipt = True
        If i = 0 Then
            o_doc.CoverPageType = FAX_COVERPAGE_TYPE_ENUM.fcptSERVER
            o_doc.CoverPage = ds.Tables(0).Rows(0)(4)
        Else
            o_doc.CoverPageType = FAX_COVERPAGE_TYPE_ENUM.fcptNONE
            o_doc.CoverPage = ds.Tables(0).Rows(0)(4)
        End If
        o_doc.Note = main.lbl_date.Text
        o_doc.ReceiptAddress = "Jallemex.ir"
        o_doc.ReceiptType = FAX_RECEIPT_TYPE_ENUM.frtNONE
        ' The job is held by the fax service until the time shown in main.lbl_time.
        o_doc.ScheduleType = FAX_SCHEDULE_TYPE_ENUM.fstSPECIFIC_TIME
        o_doc.ScheduleTime = main.lbl_time.Text
        o_doc.Subject = main.lbl_sherkat_name.Text
        o_doc.Sender.Title = "آقا/خانم:"
        o_doc.Sender.Name = main.lbl_sherkat_name.Text + "\" + main.lbl_karbar.Text
        o_doc.Sender.City = "ایران"
        o_doc.Sender.State = "ایران"
        o_doc.Sender.Company = main.lbl_sherkat_name.Text
        o_doc.Sender.Country = "Iran"
        o_doc.Sender.Email = "jallemex@gmail.com"
        o_doc.Sender.FaxNumber = ds.Tables(0).Rows(0)(1)
        o_doc.Sender.HomePhone = ds.Tables(0).Rows(0)(2)
        o_doc.Sender.OfficeLocation = "Iran"
        o_doc.Sender.OfficePhone = ds.Tables(0).Rows(0)(3)
        o_doc.Sender.StreetAddress = ds.Tables(0).Rows(0)(7)
        o_doc.Sender.TSID = "Office fax machine"
        o_doc.Sender.ZipCode = "44118"
        o_doc.Sender.BillingCode = "23A54"
        o_doc.Sender.Department = "Accts Payable"
        o_doc.Sender.SaveDefaultSender()
        ' ConnectedSubmit returns an array of job ids with one per recipient; with a single
        ' recipient, fax_id(0) is its tracking id.
        fax_id = o_doc.ConnectedSubmit(o_server)

        ' New results are prepended, so the latest send appears at the top.
        RichTextBox1.Text = "فایل " + detail + " شما با کد پیگیری زیر به دستگاه فاکس ارسال شد :" + System.Environment.NewLine & fax_id(0) & System.Environment.NewLine & "__________________________________________________________________" & System.Environment.NewLine & RichTextBox1.Text
        o_server.Disconnect()

        Exit Sub


' Replaces the whole log with the error. Resume Next then lets Disconnect fail silently if the
' connection never opened.
ErrHandler:
        RichTextBox1.Text = "Error number: " & Hex(Err.Number) & ", " & Err.Description
        On Error GoTo -1
        On Error Resume Next
        o_server.Disconnect()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        phone_book.Show()
        phone_book.TopMost = True
        phone_book.Focus()
    End Sub

    ''' <summary>
    ''' Reads column 4 of the tbl_name_zamime row whose id is in lbl_id, in 256-byte chunks. A short
    ''' read ends the loop: a 600-byte file reads 256, 256 and then 88 bytes. A file that is an
    ''' exact multiple of 256 bytes ends on a final read of 0 bytes.
    ''' </summary>
    Private Shared Function RetrieveFile(ByVal filename As String) As Byte()
        Dim connection As New SqlConnection(con_str)
        Dim command As New SqlCommand("SELECT * From tbl_name_zamime where id=@id", connection)
        command.Parameters.AddWithValue("@id", FAX.lbl_id.Text)

        connection.Open()
        Dim reader As SqlDataReader = Nothing
        Dim stream As New MemoryStream()
        Try
            reader = command.ExecuteReader(CommandBehavior.SequentialAccess)
            reader.Read()

            Dim currentIndex As Long = 0, bufferSize As Integer = 256
            Do
                Dim buffer As Byte() = New Byte(255) {}
                Dim numBytesRead As Long = reader.GetBytes(4, currentIndex, buffer, 0, bufferSize)

                stream.Write(buffer, 0, CInt(numBytesRead))
                currentIndex += numBytesRead
                If numBytesRead <> bufferSize Then Exit Do
            Loop
        Finally
            If reader IsNot Nothing Then reader.Close()
            connection.Close()
        End Try

        Dim fileData As Byte() = stream.ToArray()
        stream.Dispose()
        Return fileData

    End Function


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The label text is converted to a number for the comparison, so a value of 0 means no
        ' recipient has been picked.
        If LBL_GIRANDE_NO.Text = 0 Then
            MessageBox.Show("گیرنده فاکس را انتخاب نمایید", title_msg_info)
            Exit Sub
        End If

        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1(0, i).Value = True Then
                Dim file As FileStream = Nothing
                Dim bytFileData As Byte()

                ' RetrieveFile takes the row id from this label, so it must be set first.
                lbl_id.Text = DataGridView1(1, i).Value
                Try

                    ' The row index prefix keeps same-named files apart, so row 2 holding a.pdf
                    ' becomes temp\2a.pdf. The temp folder must already exist.
                    file = New FileStream(My.Application.Info.DirectoryPath + "\temp\" & i & DataGridView1(4, i).Value, FileMode.Create, FileAccess.Write)
                    bytFileData = RetrieveFile(i & DataGridView1(4, i).Value)
                    file.Write(bytFileData, 0, bytFileData.Length)
                    file.Flush()
                    ' The file is closed before send_fax so the fax service reads the complete
                    ' file.
                    file.Close()

                    send_fax(My.Application.Info.DirectoryPath + "\temp\" & i & DataGridView1(4, i).Value, DataGridView1(4, i).Value, i)


                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    ' Closes the stream again when an exception skipped the earlier Close.
                    If file IsNot Nothing Then file.Close()
                End Try

            End If
        Next

    End Sub
#End Region
End Class
