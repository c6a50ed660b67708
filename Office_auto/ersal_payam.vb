' Composes an outgoing message: the first button saves the message header row and reads back its
' new id, and that id keys every later step. With the id held in lbl_moshakhasat_id, files can be
' attached to tbl_name_zamime, then listed and deleted in the attachment grid. Each recipient left
' in the first grid gets a referral row in tbl_name_erja. The attach, send and follow-up buttons
' are enabled only after the header is saved, so the order is save, then attach, then send. All
' handlers share one connection field and open and close it around each command.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Imports System.Drawing.Imaging

Public Class ersal_payam
    ''' <summary>
    ''' Shared by every handler. Each one opens it just before its command and closes it right
    ''' after, and again in its Catch, so it is closed when the next handler starts.
    ''' </summary>
    Dim con As New Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Assigns the connection string before each use. SqlConnection rejects a new connection string
    ''' while it is open, so this may only be called while con is closed, which the close-in-Catch
    ''' pattern keeps true.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub ersal_payam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Makes the user search form's check box and button visible before showing it, so they
        ' appear when it opens.
        user_search.CheckBox1.Visible = True
        user_search.Button1.Visible = True
        user_search.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Holds the id that SCOPE_IDENTITY returns from the insert. The second Try block reads it,
        ' so it is declared outside both blocks.
        Dim new_id As Object = Nothing

        Try
            Dim k As String = login.txt_user.Text
            Dim mozoo As String = txt_mozoo.Text
            Dim ferestande As String = main.lbl_karbar.Text
            Dim ferestande_id As String = login.txt_user.Text
            Dim ferestande_onvan As String = main.lbl_semat.Text
            ' Recipient fields are stored as "-" on the header, and Button4 writes the real
            ' recipients later as referral rows.
            Dim girande As String = "-"
            Dim girande_onvan As String = "-"
            Dim noe_name As String = "PA"
            '------------------------------
            Dim ds As DataSet
            Dim cmd As SqlCommand
            Dim dadap As SqlDataAdapter
            ds = New DataSet
            cmd = New SqlCommand
            dadap = New SqlDataAdapter
            '-----------------------------------
            cmd.CommandText = "INSERT into tbl_name_moshakhasat (user_id,mozoo,ferestande,ferestande_id,ferestande_onvan,girande,girande_onvan,noe_name) values (@user_id,@mozoo,@ferestande,@ferestande_id,@ferestande_onvan,@girande,@girande_onvan,@noe_name); SELECT SCOPE_IDENTITY()"
            cmd.Parameters.Clear()

            ' Both user_id and ferestande_id take login.txt_user.Text, so the two columns always
            ' hold the same value.
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = k.ToString()
            cmd.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = mozoo.ToString()
            cmd.Parameters.Add("@ferestande", SqlDbType.NVarChar).Value = ferestande.ToString()
            cmd.Parameters.Add("@ferestande_id", SqlDbType.NVarChar).Value = ferestande_id.ToString()
            cmd.Parameters.Add("@ferestande_onvan", SqlDbType.NVarChar).Value = ferestande_onvan.ToString()
            cmd.Parameters.Add("@girande", SqlDbType.NVarChar).Value = girande.ToString()
            cmd.Parameters.Add("@girande_onvan", SqlDbType.NVarChar).Value = girande_onvan.ToString()
            cmd.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = noe_name.ToString()
            connect()
            cmd.Connection = con
            con.Open()
            new_id = cmd.ExecuteScalar()
            con.Close()
        Catch ex As Exception
            ' A failed insert ends the handler here, so the lookup and the enabling of the later
            ' buttons never run.
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            con.Close()
            Exit Sub
        End Try


        '-------------------------------------------------------------
        '-------------------------------------------------------------
        '-------------------------------------------------------------
        Try
            Dim ds_su As DataSet = New DataSet
            Dim cmd_su As SqlCommand = New SqlCommand
            Dim da_su As SqlDataAdapter = New SqlDataAdapter

            Dim user_id_su As String = login.txt_user.Text


            connect()
            ds_su.Clear()
            cmd_su.Parameters.Clear()
            ' The new message's row is looked up by the id returned from the insert above.
            cmd_su.CommandText = "SELECT top 1 id,user_id,sh_dabir_khane From tbl_name_moshakhasat where id=@id and user_id=@user_id order by id DESC"
            cmd_su.Parameters.Clear()
            cmd_su.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = user_id_su.ToString()
            ' The id from ExecuteScalar is passed as text, and the user_id filter also limits the
            ' match to the current login.
            cmd_su.Parameters.Add("@id", SqlDbType.NVarChar).Value = Convert.ToString(new_id)
            cmd_su.Connection = con
            da_su.SelectCommand = cmd_su
            da_su.SelectCommand.Connection = con
            con.Open()
            da_su.Fill(ds_su, "tbl_name_moshakhasat")
            con.Close()
            BindingSource2.DataSource = ds_su
            BindingSource2.DataMember = "tbl_name_moshakhasat"
            lbl_moshakhasat_id.DataBindings.Clear()
            ' The label's Text now follows the id column of the bound row. Button3, Button4,
            ' Button6 and load_data all read the message id from this label.
            lbl_moshakhasat_id.DataBindings.Add("text", BindingSource2, "id")
            ' Attach, send and follow-up become usable only once the header id is known.
            Button3.Enabled = True
            Button4.Enabled = True
            Button6.Enabled = True

        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            con.Close()
            Exit Sub
        End Try
        '--------------------------------
        '----------------------------------
        '----------------------------------
        MessageBox.Show("پیام ثبت شد", "ارسال پیام")
        ' Disabling the save button keeps this form from creating a second header row, since every
        ' later step uses the first one's id.
        Button1.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' The progress bar restarts at zero on each attempt and steps through fixed stages,
            ' including after a cancelled dialog.
            ProgressBar1.Value = 0
            ProgressBar1.PerformStep()
            With OpenFileDialog1
                .Title = "انتخاب فایل"
                .FileName = ""

            End With

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                Dim F_Size As New IO.FileInfo(OpenFileDialog1.FileName)
                ' Math.Ceiling rounds up to the next whole megabyte, so any file over the limit
                ' fails the check below.
                Dim F2 As Long = CLng(Math.Ceiling(F_Size.Length / 1000000))
                ' The limit is read as text from the main form's label and converted for the
                ' comparison. For example, a 2,500,000-byte file gives 2.5, rounded up to 3, which
                ' fails against a limit of 2.
                If F2 > main.lbl_file_size.Text Then

                    MessageBox.Show("حجم فایل انتخاب شده بیش از محدودیت تعیین شده توسط مدیر است، حد اکثر حجم مجاز فایل: " & main.lbl_file_size.Text & "MB" & Environment.NewLine & "حجم فایل شما: " & F2 & "MB")
                Else
                    '---------------------------------------------
                    '----------------------------------------------
                    Me.WindowState = FormWindowState.Normal
                    ProgressBar1.PerformStep()
                    Dim moshakhasat_id As String = lbl_moshakhasat_id.Text
                    Dim noe_sanad As String = "فایل ضمیمه"

                    Dim filename As String
                    filename = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                    Dim open As String = OpenFileDialog1.FileName
                    Dim fs As FileStream = New FileStream(open, FileMode.Open, FileAccess.Read)
                    Dim br As New BinaryReader(fs)
                    ' The whole file is read into memory in one call, and Convert.ToInt32 requires
                    ' its length to fit in an Integer.
                    Dim a() As Byte = br.ReadBytes(Convert.ToInt32(fs.Length))
                    br.Close()
                    fs.Close()

                    ProgressBar1.PerformStep()
                    '------------------------------
                    Dim ds_su As DataSet = New DataSet
                    Dim cmd_su As SqlCommand = New SqlCommand
                    Dim da_su As SqlDataAdapter = New SqlDataAdapter


                    '------------------------------
                    cmd_su.CommandText = "insert into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@tbl_name_moshakhasat_id,@noe_sanad,@name_sanad,@File_sanad)"
                    cmd_su.Parameters.Clear()
                    cmd_su.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moshakhasat_id.ToString()
                    cmd_su.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_sanad.ToString()
                    ' Strings.Right keeps at most the last 50 characters, so a long name keeps its
                    ' end and extension. A 70-character name loses its first 20 characters, and a
                    ' shorter name is stored whole.
                    cmd_su.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = Strings.Right(filename.ToString(), 50)
                    ' The file bytes go into the attachment row together with the message id taken
                    ' from the label.
                    cmd_su.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = a
                    ProgressBar1.PerformStep()
                    connect()
                    ProgressBar1.PerformStep()
                    cmd_su.Connection = con
                    con.Open()
                    ProgressBar1.PerformStep()
                    cmd_su.ExecuteNonQuery()
                    ProgressBar1.PerformStep()
                    con.Close()
                    ProgressBar1.PerformStep()
                End If

            Else
                MessageBox.Show("فایل انتخاب نشد")
            End If
            ' Refreshes the attachment grid whether the file was stored, rejected for size or not
            ' chosen.
            load_data()
            ProgressBar1.PerformStep()
            ProgressBar1.PerformStep()
            ProgressBar1.PerformStep()
            ProgressBar1.PerformStep()
        Catch ex As Exception
            ' Any failure, from reading the file to the insert, lands here. Closing the connection
            ' lets connect() run on the next attempt.
            MessageBox.Show(ex.Message & Environment.NewLine & "ممکن است نام فایل طولانی باشد")
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the attachments for the message id in lbl_moshakhasat_id into DataGridView2. The
    ''' file bytes column is not selected, so the grid holds only ids, type and name. Errors are
    ''' swallowed after the connection is closed, leaving the grid as it was.
    ''' </summary>
    Sub load_data()
        Try
            Dim ds_su As DataSet = New DataSet
            Dim cmd_su As SqlCommand = New SqlCommand
            Dim da_su As SqlDataAdapter = New SqlDataAdapter

            Dim id As String = lbl_moshakhasat_id.Text

            connect()
            ds_su.Clear()
            cmd_su.Parameters.Clear()
            cmd_su.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            cmd_su.Parameters.Clear()
            cmd_su.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id.ToString()
            cmd_su.Connection = con
            da_su.SelectCommand = cmd_su
            da_su.SelectCommand.Connection = con
            con.Open()
            da_su.Fill(ds_su, "tbl_name_zamime")
            con.Close()
            DataGridView2.DataSource = ds_su
            DataGridView2.DataMember = "tbl_name_zamime"
            With DataGridView2
                ' Column positions follow the SELECT order: column 0 is the attachment id, which
                ' the cell-click delete reads back, and column 1 is the message id. Both are
                ' hidden.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "نوع فایل"
                .Columns(3).HeaderText = "نام فایل"
                .Columns(2).Width = 150
                .Columns(3).Width = 545
            End With
        Catch ex As Exception
            con.Close()
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
        ' The first row of DataGridView1 is removed before sending, so it gets no referral row.
        DataGridView1.Rows.Remove(DataGridView1.Rows(0))

        ' Counts from 1 to RowCount and subtracts one to get a zero-based index. With three rows
        ' left, rows 0, 1 and 2 each get one insert.
        For i As Integer = 1 To DataGridView1.RowCount
            Dim in_i As Integer = i - 1
            Dim moshakhasat_id_en As String = lbl_moshakhasat_id.Text
            ' Column 0 of each row supplies the recipient id stored as tbl_karbar_id.
            Dim user_id As String = DataGridView1.Item(0, in_i).Value

            Dim date_erja As String = main.lbl_date.Text
            Dim time_erja As String = main.lbl_time.Text
            Dim vaziyat As String = "DN"
            ' Every recipient gets the same note text from RichTextBox1 and the same date and time
            ' from the main form's labels.
            Dim tozih As String = RichTextBox1.Text
            Dim erja_dahande_id As String = login.txt_user.Text


            Dim ds_su As DataSet = New DataSet
            Dim cmd_su As SqlCommand = New SqlCommand
            Dim da_su As SqlDataAdapter = New SqlDataAdapter

            cmd_su.CommandText = "INSERT into tbl_name_erja (tbl_name_moshakhasat_id,tbl_karbar_id,date_erja,time_erja,vaziyat,tozih,erja_dahande_id) values (@tbl_name_moshakhasat_id,@tbl_karbar_id,@date_erja,@time_erja,@vaziyat,@tozih,@erja_dahande_id)"
            cmd_su.Parameters.Clear()
            cmd_su.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moshakhasat_id_en.ToString()
            cmd_su.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = user_id.ToString()
            cmd_su.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString
            cmd_su.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString
            cmd_su.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
            cmd_su.Parameters.Add("@tozih", SqlDbType.NVarChar).Value = tozih.ToString
            cmd_su.Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = erja_dahande_id.ToString
            connect()
            cmd_su.Connection = con
            ' Each row opens and closes the connection on its own, with no transaction. If one
            ' insert fails, the rows already written stay and the loop stops.
            con.Open()
            cmd_su.ExecuteNonQuery()
            con.Close()
        Next
            MessageBox.Show("پیام ها ارسال شد", msg_str.title_msg_info)
            ' The form closes only after every row is inserted. A failure keeps it open and shows
            ' the message below instead.
            Me.Close()
        Catch ex As Exception
            ' This message appears for any exception in the loop, whatever its cause.
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & "توضیحات ارجاع را وارد نمایید و مجددا تلاش نمایید" & Environment.NewLine & "در صورتیکه توضیحاتی وجود ندارد خط تیره گذاشته شود", msg_str.title_msg_info)
            con.Close()
        End Try

    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Try
            ' A header click has no row to delete.
            If e.RowIndex < 0 Then Exit Sub
            Dim soton As Integer
            ' The current row is used rather than e.RowIndex. Its column 0 holds the attachment id
            ' that load_data hides.
            soton = DataGridView2.CurrentRow.Index
            lbl_peyvast_id.Text = DataGridView2.Item(0, soton).Value
            Dim REply As Integer
            REply = MsgBox("آیا مایل به حذف پیوست می باشید؟", MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
            ' MsgBox returns 1 for OK, so Cancel leaves the attachment in place.
            If REply = 1 Then
                Dim zamime_id_d As String = lbl_peyvast_id.Text

                Dim ds_su As DataSet = New DataSet
                Dim cmd_su As SqlCommand = New SqlCommand
                Dim da_su As SqlDataAdapter = New SqlDataAdapter

                cmd_su.CommandText = "delete from tbl_name_zamime where id=@id"
                cmd_su.Parameters.Clear()
                cmd_su.Parameters.Add("@ID", SqlDbType.NVarChar).Value = zamime_id_d.ToString()
                connect()
                cmd_su.Connection = con
                con.Open()
                cmd_su.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                ' Reloading drops the deleted attachment from the grid.
                load_data()

            End If
        Catch ex As Exception
            ' Errors are swallowed here with only the connection closed, so a failed delete shows
            ' no message.
            con.Close()
        End Try
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
        ' Closes this form, then shows payam_ersal_shode.
        payam_ersal_shode.Show()
    End Sub



    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Passes the message id through the main form's label, and the subject and body text, to
        ' peygiri_set before showing it, so that form opens with them already filled in.
        main.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        peygiri_set.lbl_name_moshakhasat.Text = txt_mozoo.Text
        peygiri_set.RichTextBox1.Text = RichTextBox1.Text
        peygiri_set.Show()
        Me.Close()
    End Sub
End Class
