' Records a reply to a tracked item and manages the reply's attachments. Saving writes the reply
' text, date and status to tbl_peygiri by the id in lbl_id. It then unlocks the attach button,
' which stores a chosen .jpg as binary in tbl_peygiri_zamime, keyed on the id shown on the main
' form. Both database actions share one form-level connection, and connect() reloads its
' connection string before each open. Other buttons open attachment-viewer forms or export the
' letter text to an RTF file.
Imports System.Data.SqlClient
Imports System.IO

Public Class peygiri_pasokh
    ''' <summary>
    ''' A single connection is shared by the save and attach handlers, and each handler closes it in
    ''' its catch block as well. The next click can then set its connection string and open it
    ''' again.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        ' Setting ConnectionString is only allowed while the connection is closed, so callers run
        ' this before Open.
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub peygiri_pasokh_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The main form is re-enabled here so it becomes usable again once this form closes.
        main.Enabled = True

    End Sub

    Private Sub peygiri_pasokh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btn_peyvast.Click
        Try
            With OpenFileDialog1
                .Title = "انتخاب فایل"
                ' The filter only offers .jpg files, although the stored bytes are not checked.
                .Filter = "picture files (*.jpg)|*.jpg"
                .Multiselect = False
            End With
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub


            Dim tbl_name_moshakhasat_id = main.lbl_moshakhasat_id.Text

            Dim noe_sanad = "پاسخ"
            Dim name_sanad = OpenFileDialog1.SafeFileName
            Dim path_file = OpenFileDialog1.FileName
            '******************************************************
            Dim fs As FileStream = New FileStream(path_file, FileMode.Open, FileAccess.Read)

            Dim br As BinaryReader = New BinaryReader(fs)
            ' The whole file is read into memory at once, and its length must fit in Int32 for the
            ' conversion.
            Dim bytes As Byte() = br.ReadBytes(Convert.ToInt32(fs.Length))
            br.Close()
            '**************************************************************************************

            Dim ds As New DataSet
            Dim com As New SqlCommand
            Dim dataAd As New SqlDataAdapter
            Dim table_name = "PASOKH"
            com.CommandText = "INSERT into tbl_peygiri_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@tbl_name_moshakhasat_id,@noe_sanad,@name_sanad,@File_sanad)"
            com.Parameters.Clear()
            com.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = tbl_name_moshakhasat_id.ToString
            com.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_sanad.ToString
            com.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = name_sanad.ToString
            ' The file bytes go in as a Binary parameter, and the name and record id go in as
            ' NVarChar text.
            com.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = bytes

            connect()
            com.Connection = con
            con.Open()

            com.ExecuteNonQuery()
            con.Close()

            MessageBox.Show("پیوست ارسال شد", msg_str.title_msg_info)

        Catch ex As Exception
            ' Closing here keeps the shared connection reusable after a failed insert. The message
            ' that follows points to a long file name as one likely cause.
            con.Close()

            MessageBox.Show(msg_str.error_msg & Environment.NewLine & "ممکن است نام فایل طولانی باشد", msg_str.title_msg_info)
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The viewer form receives the main form's current record id before it is shown.
        open_peyvast_peygiri.lbl_moshakhasat_id.Text = main.lbl_moshakhasat_id.Text
        open_peyvast_peygiri.Show()
    End Sub


    Private Shared Function RetrieveFile(filename As String) As Byte()
        Dim connectionString As String = connectiondb.con_str

        Dim sqlConnection As SqlConnection = New SqlConnection(connectionString)

        Dim command As SqlCommand = New SqlCommand("SELECT * From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id", sqlConnection)
        command.Parameters.AddWithValue("@tbl_name_moshakhasat_id", main.lbl_moshakhasat_id.Text)

        Dim dataReader As SqlDataReader

        sqlConnection.Open()
        Dim mstream As MemoryStream = New MemoryStream()
        Try

        ' SequentialAccess streams the row, so column 4 must be read in order by offset.
        dataReader = command.ExecuteReader(CommandBehavior.SequentialAccess)

        dataReader.Read()

        ' The stream that holds the file in memory is made before the Try above.

        ' get the file data in chunks
        '------------------------------------

        Dim offset As Long = 0

        While True

            Dim buffer(255) As Byte

            ' Column 4 is copied 256 bytes at a time. For example, a 600-byte value gives chunks
            ' of 256, 256 and 88, and the 88-byte chunk ends the loop. A 512-byte value gives 256,
            ' 256 and then 0.
            Dim chunkSize As Long = dataReader.GetBytes(4, offset, buffer, 0, 256)

            mstream.Write(buffer, 0, CInt(chunkSize))

            offset = offset + chunkSize

            If Not (chunkSize = 256) Then

                Exit While

            End If

        End While

        '------------------------------------

        ' Close the connection as data is now in the stream, or the read failed
        Finally
            sqlConnection.Close()
        End Try

        Dim imageData As Byte() = mstream.ToArray()

        mstream.Dispose()

        Return imageData

    End Function


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Dropping TopMost lets the form opened next appear above this one.
        Me.TopMost = False

        Dim row_number = main.DataGridView2.CurrentRow.Index
        ' The record id is taken from column 10 of the main grid's selected row, so a row must be
        ' selected.
        open_table_payvast.lbl_moshakhasat_id.Text = CStr(main.DataGridView2.Item(10, main.DataGridView2.CurrentRow.Index).Value)
        open_table_payvast.Show()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_sabt.Click
        Try


            Dim id = lbl_id.Text
            Dim pasokh_date = main.lbl_date.Text
            Dim vaziyat = "REP"
            Dim pasokh_tozihat = RichTextBox_pasokh.Text

            Dim ds As New DataSet
            Dim com As New SqlCommand
            Dim dataAd As New SqlDataAdapter
            com.CommandText = "update tbl_peygiri set pasokh_tozihat=@pasokh_tozihat,pasokh_date=@pasokh_date,vaziyat=@vaziyat where id=@id"
            com.Parameters.Clear()
            com.Parameters.Add("@id", SqlDbType.NVarChar).Value = id.ToString
            com.Parameters.Add("@pasokh_tozihat", SqlDbType.NVarChar).Value = pasokh_tozihat.ToString
            com.Parameters.Add("@pasokh_date", SqlDbType.NVarChar).Value = pasokh_date.ToString
            com.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
            connect()
            com.Connection = con
            con.Open()

            com.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            ' Once the reply is saved, the main grid reloads and saving is locked. Attaching
            ' becomes possible only after the reply exists.
            main.load_data()
            Me.btn_peyvast.Enabled = True
            btn_sabt.Enabled = False
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The file name comes from the current minute and second, so 5 minutes 7 seconds gives
            ' "57.RTF". The temp folder must already exist under the application directory.
            Dim randomFileName As String = My.Application.Info.DirectoryPath & "\temp\" & Now.Minute & Now.Second & ".RTF"

            RichTextBox_matn.SaveFile(randomFileName)
            ' The saved file opens in whatever program is registered for .RTF, and then this form
            ' closes.
            Process.Start(randomFileName)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
