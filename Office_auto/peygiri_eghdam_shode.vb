' Lists the View_peygiri rows whose peygir_shode_id equals the user name typed on the login form
' and whose vaziyat is 'DAC', ordered by mohlat_date, and lets the user act on the selected row. A
' cell click fills two text boxes and copies the row's ids into labels on main. The button
' handlers and RetrieveFile read those ids back, so a row must be clicked before they run. Button4
' saves new text and sets vaziyat to 'ACT', Button1 opens the row's stored document, Button2 opens
' its attachments form, and Button3 exports the texts to an RTF file.
Imports System.IO
Imports System.Data.SqlClient
Public Class peygiri_eghdam_shode
    ''' <summary>
    ''' Shared by load_data and Button4_Click, while RetrieveFile uses its own local connection.
    ''' connect() only sets the connection string, so each caller opens and closes it.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    Private Sub connect()

        con.ConnectionString = connectiondb.con_str

    End Sub

    Private Sub load_data()

        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim tbl_name_peygiran_usernamee As String

            tbl_name_peygiran_usernamee = login.txt_user.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()

            cmd.CommandText = "SELECT * From View_peygiri where peygir_shode_id=@peygir_shode_id AND vaziyat='DAC' order by mohlat_date"



            cmd.Parameters.Clear()
            cmd.Parameters.Add("@peygir_shode_id", SqlDbType.NVarChar).Value = tbl_name_peygiran_usernamee.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            ' The table is named "View_peygiri" so that the DataMember set below can bind the grid
            ' to it.
            da.Fill(ds, "View_peygiri")
            con.Close()

            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "View_peygiri"
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try

        ' Columns are addressed by position, so the view must return at least 14 columns in this
        ' order. If it returns fewer, the swallowed exception skips the remaining settings. Index
        ' 13 is read by Button1_Click, and indexes 0, 1, 6 and 7 are read by the cell click.
        Try
            With DataGridView1
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Width = 85
                .Columns(5).Width = 85
                .Columns(6).Width = 130
                .Columns(7).Width = 150
                .Columns(8).Width = 90
                .Columns(9).Visible = False
                .Columns(10).Width = 100
                .Columns(11).Width = 90
                .Columns(12).Width = 90
                .Columns(13).Visible = False

                .Columns(4).HeaderText = "تاریخ پیگیرشدن"
                .Columns(5).HeaderText = "مهلت پاسخ"
                .Columns(6).HeaderText = "توضیحات"

                .Columns(7).HeaderText = "پاسخ"
                .Columns(8).HeaderText = "تاریخ پاسخ"
                .Columns(10).HeaderText = "پیگیر شونده"
                .Columns(11).HeaderText = "موضوع نامه"
                .Columns(12).HeaderText = "شماره نامه"

            End With

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim i As Int32
            i = DataGridView1.CurrentRow.Index
            ' Appending "" turns a DBNull cell into an empty string instead of an error.
            RichTextBox1.Text = DataGridView1.Item(6, i).Value & ""
            RichTextBox2.Text = DataGridView1.Item(7, i).Value & ""
            ' These labels on main carry the selection to Button2, Button4 and RetrieveFile.
            main.lbl_peygiri_id.Text = DataGridView1.Item(0, i).Value
            main.lbl_moshakhasat_id.Text = DataGridView1.Item(1, i).Value
            Button1.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True
            Button3.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        open_peyvast_peygiri.lbl_moshakhasat_id.Text = main.lbl_moshakhasat_id.Text
        open_peyvast_peygiri.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' TopMost is cleared so the InputBox is not covered by this form, and it is set again
        ' after prompting.
        Me.TopMost = False
        Dim txt_tozihate_peygiri As String

        txt_tozihate_peygiri = InputBox("درخواست را وارد نمایید", "متن درخواست پیگیری", "")
        ' Cancel also returns "", so an empty first entry gets one warning and a second prompt. If
        ' that is empty too, the check below skips the update entirely.
        If txt_tozihate_peygiri = "" Then
            MessageBox.Show("متن درخواست پیگیری را وارد نمایید")

            txt_tozihate_peygiri = InputBox("درخواست را وارد نمایید", "متن درخواست پیگیری", "")

        End If
        Me.TopMost = True
        If txt_tozihate_peygiri <> "" Then
            Try

                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                Dim id_peygiri As String
                Dim vaziyat As String
                id_peygiri = main.lbl_peygiri_id.Text
                vaziyat = "ACT"
                ' Setting vaziyat to 'ACT' takes the row out of this form's 'DAC' filter, so the
                ' reload below no longer shows it.
                cmd.CommandText = "update tbl_peygiri set vaziyat=@vaziyat,tozihate_peygiri=@tozihate_peygiri where id=@id"

                cmd.Parameters.Clear()
                cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = id_peygiri.ToString
                cmd.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
                cmd.Parameters.Add("@tozihate_peygiri", SqlDbType.NVarChar).Value = txt_tozihate_peygiri.ToString


                connect()
                cmd.Connection = con
                con.Open()


                cmd.ExecuteNonQuery()
                con.Close()


                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                ' Both grids are refreshed, and the selection-dependent buttons are disabled
                ' because the saved row is gone. Button3 stays enabled.
                main.load_data()
                load_data()
                Button1.Enabled = False
                Button2.Enabled = False
                Button4.Enabled = False
            Catch ex As Exception
                con.Close()
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns column 4 (by ordinal) of the first tbl_name_zamime row whose tbl_name_moshakhasat_id
    ''' matches main.lbl_moshakhasat_id. It throws InvalidOperationException when no row matches,
    ''' and Finally closes the connection on every path.
    ''' </summary>
    Private Shared Function RetrieveFile(filename As String) As Byte()

        Dim con As New SqlConnection(connectiondb.con_str)
        Dim cmd As New SqlCommand("SELECT * From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id", con)
        cmd.Parameters.AddWithValue("@tbl_name_moshakhasat_id", main.lbl_moshakhasat_id.Text)
        con.Open()
        Try

        ' SequentialAccess streams the row in column order, so column 4 is read with GetBytes in
        ' chunks rather than loaded whole.
        Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SequentialAccess)

        Dim file As Byte()

        If Not reader.Read() Then
            Throw New InvalidOperationException("فایلی برای این نامه یافت نشد")
        End If


        Dim stream As New MemoryStream()
        Const chunkSize As Integer = 256
        Dim dataIndex As Long = 0
        Dim bufferSize As Long
        Do

            Dim buffer(chunkSize - 1) As Byte

            ' Example: a 600-byte value yields reads of 256, 256 and 88 bytes, and 88 ≠ 256 ends
            ' the loop. For exactly 512 bytes, a third call returns 0 and ends it without writing
            ' anything.
            bufferSize = reader.GetBytes(4, dataIndex, buffer, 0, chunkSize)
            stream.Write(buffer, 0, CInt(bufferSize))
            dataIndex += bufferSize

            If bufferSize <> chunkSize Then
                Exit Do
            End If
        Loop While True

        con.Close()

        file = stream.ToArray()
        stream.Dispose()

        Return file
        Finally
            con.Close()
        End Try

    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim i As Int32
        i = DataGridView1.CurrentRow.Index
        ' Rows whose cell 13 holds 'VA' open open_peyvast. All others write the retrieved bytes to
        ' temp\<moshakhasat id>22.doc under the application folder, replacing any earlier file,
        ' and open it with the program associated with .doc.
        If DataGridView1.Rows(i).Cells(13).Value = "VA" Then
            open_peyvast.Show()
        Else

            Try
                Me.TopMost = False
                Using fs As New FileStream(My.Application.Info.DirectoryPath & "\temp\" & main.lbl_moshakhasat_id.Text & "22.doc", FileMode.Create, FileAccess.Write)
                Dim b As Byte() = RetrieveFile("word.doc")
                fs.Write(b, 0, b.Length)
                fs.Flush()
                fs.Close()
                End Using
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\temp\" & main.lbl_moshakhasat_id.Text & "22.doc")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Takes main's icon and fills the grid when the form loads.
    ''' </summary>
    Private Sub peygiri_eghdam_shode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            ' Builds one text from the request (RichTextBox1) and the reply (RichTextBox2), each
            ' under its own heading.
            RichTextBox3.Text = "..........درخواست:" & Environment.NewLine & RichTextBox1.Text & Environment.NewLine & Environment.NewLine & "..........پاسخ:" & Environment.NewLine & RichTextBox2.Text
            Dim path As String
            ' The name is the minute followed by the second, with no padding. For example, 7:05
            ' gives "75.RTF", and 1:15 and 11:05 both give "115.RTF", so a later export can
            ' overwrite an earlier one.
            path = My.Application.Info.DirectoryPath & "\temp\" & Now.Minute & Now.Second & ".RTF"
            RichTextBox3.SaveFile(path)
            System.Diagnostics.Process.Start(path)

            ' The form closes once the RTF file has been handed to its associated program.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
