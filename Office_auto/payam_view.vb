''' <summary>
''' Shows one message record and lets the user act on it, with every database call going through the
''' shared con field that connect() prepares before each open. On load it sets the record's vaziyat
''' in tbl_name_erja to 'BS' and then reads the sender id for lbl_moshakhasat_id into
''' lbl_ferestande_id. The buttons mark the record 'DL' or 'BA', save the text as RTF, open related
''' forms, forward the message or begin a reply in ersal_payam. lbl_id and lbl_moshakhasat_id are
''' read during Load, so they must be filled before the form is shown. Closing re-enables main and
''' reloads its data.
''' </summary>
Public Class payam_view
    ''''''''''''''''''''''''''''' SQL ''''''''''''''''''

    Dim con As New SqlClient.SqlConnection
    Private Sub connect()
        ' Only sets the connection string; each caller opens and closes con itself, and the catch
        ' blocks close it so the next call can reset it.
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub load_ferestande_id()

        Try
            Dim dt_user_info As New DataSet
            Dim cmd_user_info As New SqlClient.SqlCommand
            Dim da_user_info As New SqlClient.SqlDataAdapter
            connect()
            dt_user_info.Clear()
            cmd_user_info.Parameters.Clear()
            cmd_user_info.CommandText = "SELECT ferestande_id from tbl_name_moshakhasat where id=@id"
            cmd_user_info.Parameters.Clear()
            ' The id is bound as NVarChar, taken straight from the label text.
            cmd_user_info.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_moshakhasat_id.Text.ToString()
            cmd_user_info.Connection = con
            da_user_info.SelectCommand = cmd_user_info
            da_user_info.SelectCommand.Connection = con
            con.Open()
            da_user_info.Fill(dt_user_info, "ferestande_id")
            con.Close()
            ' If no row matches, Rows(0) throws and control goes to the catch, which reports the
            ' error and calls login.update_soft().
            lbl_ferestande_id.Text = dt_user_info.Tables(0).Rows(0)(0)

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            con.Close()
            login.update_soft()

        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim answer = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        ' 1 is the OK result of an OkCancel box, so Cancel leaves the record untouched.
        If answer = 1 Then

            Try
                Dim id As String = lbl_id.Text
                Dim dt_uup_sabt As New DataSet
                Dim cmd_uup_sabt As New SqlClient.SqlCommand
                Dim da_uup_sabt As New SqlClient.SqlDataAdapter
                cmd_uup_sabt.CommandText = "update tbl_name_erja set vaziyat='DL' where id=@id"
                cmd_uup_sabt.Parameters.Clear()
                cmd_uup_sabt.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
                connect()
                cmd_uup_sabt.Connection = con
                con.Open()
                cmd_uup_sabt.ExecuteNonQuery()

                con.Close()

                MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                ' Reloads main so the deleted status shows; FormClosing reloads it again after
                ' Me.Close().
                main.load_data()
                Me.Close()
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, including those started by the delete, 'BA' and forward buttons.
    ''' </summary>
    Private Sub payam_view_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        main.Enabled = True
        main.TopMost = True
        main.load_data()
    End Sub

    Private Sub payam_view_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = main.Icon
        Try

            Dim id As String = lbl_id.Text
            Dim dt_uup_sabt As New DataSet
            Dim cmd_uup_sabt As New SqlClient.SqlCommand
            Dim da_uup_sabt As New SqlClient.SqlDataAdapter
            ' Opening the form marks the record 'BS'; a failure here is only reported, and loading
            ' continues.
            cmd_uup_sabt.CommandText = "update tbl_name_erja set vaziyat='BS' where id=@id"
            cmd_uup_sabt.Parameters.Clear()
            cmd_uup_sabt.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
            connect()
            cmd_uup_sabt.Connection = con
            con.Open()
            cmd_uup_sabt.ExecuteNonQuery()

            con.Close()

        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)

        End Try
        ' Runs whether or not the status update succeeded; the sender id it fills is used by the
        ' reply button.
        load_ferestande_id()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.TopMost = False
        ' The id is copied before Show so the attachment form has it when it opens.
        open_table_payvast.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        open_table_payvast.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        link.lbl_id.Text = lbl_id.Text
        link.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Try
            Dim id As String = lbl_id.Text
            Dim vaziyat As String = "BA"
            Dim dt_uup_sabt As New DataSet
            Dim cmd_uup_sabt As New SqlClient.SqlCommand
            Dim da_uup_sabt As New SqlClient.SqlDataAdapter
            ' The 'BA' status is written through View_karpooshe rather than tbl_name_erja.
            cmd_uup_sabt.CommandText = "update View_karpooshe set vaziyat=@vaziyat where id=@id"
            cmd_uup_sabt.Parameters.Clear()
            cmd_uup_sabt.Parameters.Add("@id", SqlDbType.NVarChar).Value = id.ToString
            cmd_uup_sabt.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
            connect()
            cmd_uup_sabt.Connection = con
            con.Open()
            cmd_uup_sabt.ExecuteNonQuery()
            con.Close()
            main.load_data()
            Me.Close()
        Catch ex As Exception
            con.Close()
            MessageBox.Show("99020" + Environment.NewLine + ex.Message)
        End Try

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim fbd As New FolderBrowserDialog
        fbd.ShowDialog()
        ' A cancelled dialog leaves SelectedPath empty, so nothing is saved.
        If fbd.SelectedPath <> "" Then
            ' The file name is the first five characters of the text with invalid characters
            ' replaced; for example "a/b:cd" becomes "a_b_c", and shorter text gives a shorter
            ' name.
            Dim file_name As String = Mid(RichTextBox1.Text, 1, 5)
            For Each ch As Char In IO.Path.GetInvalidFileNameChars()
                file_name = file_name.Replace(ch, "_"c)
            Next
            RichTextBox1.SaveFile(fbd.SelectedPath & "\" & file_name & ".rtf")
            MessageBox.Show("پیام مورد نظر ذخیره شد")
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ersal_payam.Show()
        ' Forwarding prefixes the text with the current user's name, then locks the subject and
        ' text so only the remaining controls can be used.
        ersal_payam.RichTextBox1.Text = "***ارسال مجدد توسط" & main.lbl_karbar.Text & "***" & Environment.NewLine & RichTextBox1.Text
        ersal_payam.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        ersal_payam.txt_mozoo.Enabled = False
        ersal_payam.RichTextBox1.Enabled = False
        ersal_payam.Button1.Enabled = False
        ersal_payam.Button3.Enabled = True
        ersal_payam.Button4.Enabled = True
        ersal_payam.Button6.Enabled = True
        Me.Close()
        ersal_payam.Focus()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Try
            ersal_payam.Show()
            ersal_payam.Focus()
            ersal_payam.txt_mozoo.Text = "پاسخ " & lbl_mozoo.Text

            ' A row is added when the grid holds only one, so that a second row exists after row 0
            ' is filled below.
            If ersal_payam.DataGridView1.RowCount = 1 Then
                ersal_payam.DataGridView1.Rows.Add(1)
            End If

            ersal_payam.DataGridView1.AllowUserToAddRows = True
            ' Row 0 receives the original sender's id in column 0 and name in columns 1 and 2,
            ' making the sender the reply's recipient.
            ersal_payam.DataGridView1.Item(0, 0).Value = lbl_ferestande_id.Text
            ersal_payam.DataGridView1.Item(1, 0).Value = lbl_ferestande.Text
            ersal_payam.DataGridView1.Item(2, 0).Value = lbl_ferestande.Text

            ersal_payam.DataGridView1.Rows.Add(1)


            ' Adding rows is switched off again after the extra row is added, and sort_slot_first
            ' then reorders the grid; any error in this handler is ignored.
            ersal_payam.DataGridView1.AllowUserToAddRows = False
            user_search.sort_slot_first(ersal_payam.DataGridView1)
        Catch ex As Exception

        End Try

    End Sub
End Class
