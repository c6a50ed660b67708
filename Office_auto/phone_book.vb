' Shows the current user's phone book in a grid and lets the user search, add, edit and delete
' entries in tbl_phonebook. Every text box change re-runs load_data, so the four text boxes act as
' search filters and as the input fields for saving. Double-clicking a row loads it into the boxes
' and lbl_id, switching the form from save mode to edit/delete mode. A single click can instead
' pass the row's values back to the FAX or email form when one of them is visible. Each database
' operation opens the shared connection just before running and closes it in a Finally block.
Imports System.Data.SqlClient
Public Class phone_book
    ''' <summary>
    ''' Shared by every handler, and opened and closed around each command. connect must set its
    ''' connection string before the first Open.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Sub load_data()
        Try
            Dim dst As New DataSet
            Dim cmd As New SqlCommand
            Dim adpt As New SqlDataAdapter
            connect()
            dst.Clear()
            cmd.Parameters.Clear()
            ' Returns the logged-in user's rows plus the rows stored under user_id '1', with the
            ' same filters applied to both groups. Each filter wraps its text box value in '%', so
            ' an empty box matches any non-NULL value. A row with NULL in a filtered column never
            ' matches, because NULL LIKE is not true.
            cmd.CommandText = "SELECT * From tbl_phonebook WHERE (user_id=@user_id AND name_contact LIKE '%' + @name_contact + '%' AND phone LIKE '%' + @phone +'%' AND fax like '%' + @fax + '%' and mobile like '%' + @mobile +'%') or (user_id='1' AND name_contact LIKE '%' + @name_contact + '%' AND phone LIKE '%' + @phone +'%' AND fax like '%' + @fax + '%' and mobile like '%' + @mobile +'%') order by name_contact"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            cmd.Parameters.Add("@name_contact", SqlDbType.NVarChar).Value = txt_name.Text
            cmd.Parameters.Add("@phone", SqlDbType.NVarChar).Value = txt_phone.Text
            cmd.Parameters.Add("@fax", SqlDbType.NVarChar).Value = txt_fax.Text
            cmd.Parameters.Add("@mobile", SqlDbType.NVarChar).Value = txt_mobile.Text
            cmd.Connection = con
            adpt.SelectCommand = cmd
            adpt.SelectCommand.Connection = con
            Try
                con.Open()
                adpt.Fill(dst, "tbl_phonebook")
            Finally
                con.Close()
            End Try
            ' The grid layout below uses fixed column positions from SELECT *. Columns 0 and 1 are
            ' hidden, and the click handlers read them as the row id and the owner's user id.
            DataGridView1.DataSource = dst
            DataGridView1.DataMember = "tbl_phonebook"
            With DataGridView1
                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = False
                .Columns.Item(2).Width = 180
                .Columns.Item(3).Width = 150
                .Columns.Item(4).Width = 150
                .Columns.Item(5).Width = 230
                .Columns(2).HeaderText = "نام"
                .Columns(3).HeaderText = "تلفن"
                .Columns(4).HeaderText = "فاکس"
                .Columns(5).HeaderText = "ایمیل"
            End With
        Catch ex As Exception
            ' Any failure here, including a query or layout error, is passed to login.update_soft
            ' and is not shown to the user.
            login.update_soft()
        End Try
    End Sub
    Private Sub phone_book_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub

    ''' <summary>
    ''' The handlers for all four text boxes re-query on every keystroke, giving live filtering.
    ''' </summary>
    Private Sub txt_name_TextChanged(sender As Object, e As EventArgs) Handles txt_name.TextChanged
        load_data()
    End Sub

    Private Sub txt_phone_TextChanged(sender As Object, e As EventArgs) Handles txt_phone.TextChanged
        load_data()
    End Sub

    Private Sub txt_fax_TextChanged(sender As Object, e As EventArgs) Handles txt_fax.TextChanged
        load_data()
    End Sub

    Private Sub txt_mobile_TextChanged(sender As Object, e As EventArgs) Handles txt_mobile.TextChanged
        load_data()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Try
            Dim dst As New DataSet
            Dim cmd As New SqlCommand
            Dim adpt As New SqlDataAdapter
            ' The user id comes from the login form's text box, so new entries belong to whoever
            ' is logged in.
            cmd.CommandText = "INSERT into tbl_phonebook ( user_id, name_contact, phone, fax, mobile) values (@user_id,@name_contact,@phone,@fax,@mobile)"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            cmd.Parameters.Add("@name_contact", SqlDbType.NVarChar).Value = txt_name.Text
            cmd.Parameters.Add("@phone", SqlDbType.NVarChar).Value = txt_phone.Text
            cmd.Parameters.Add("@fax", SqlDbType.NVarChar).Value = txt_fax.Text
            cmd.Parameters.Add("@mobile", SqlDbType.NVarChar).Value = txt_mobile.Text
            connect()
            cmd.Connection = con
            Try
                con.Open()
                cmd.ExecuteNonQuery()
            Finally
                con.Close()
            End Try
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            load_data()
            ' Clearing each box raises its TextChanged event, so these four lines trigger four
            ' more load_data calls after the explicit one.
            txt_name.Text = ""
            txt_phone.Text = ""
            txt_fax.Text = ""
            txt_mobile.Text = ""
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Try
            Dim dst As New DataSet
            Dim cmd As New SqlCommand
            Dim adpt As New SqlDataAdapter
            cmd.CommandText = "update tbl_phonebook set  user_id=@user_id, name_contact=@name_contact, phone=@phone,fax=@fax, mobile=@mobile where id=@id"
            cmd.Parameters.Clear()
            ' lbl_id is only set by the double-click handler, which is also the only place that
            ' enables this button.
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_id.Text
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            cmd.Parameters.Add("@name_contact", SqlDbType.NVarChar).Value = txt_name.Text
            cmd.Parameters.Add("@phone", SqlDbType.NVarChar).Value = txt_phone.Text
            cmd.Parameters.Add("@fax", SqlDbType.NVarChar).Value = txt_fax.Text
            cmd.Parameters.Add("@mobile", SqlDbType.NVarChar).Value = txt_mobile.Text
            connect()
            cmd.Connection = con
            Try
                con.Open()
                cmd.ExecuteNonQuery()
            Finally
                con.Close()
            End Try
            MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
            load_data()
            txt_name.Text = ""
            txt_phone.Text = ""
            txt_fax.Text = ""
            txt_mobile.Text = ""
            ' Switches the buttons back to save mode, undoing what the double-click handler set.
            btn_del.Enabled = False
            btn_edit.Enabled = False
            btn_save.Enabled = True
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub btn_del_Click(sender As Object, e As EventArgs) Handles btn_del.Click
        Try
            Dim dst As New DataSet
            Dim cmd As New SqlCommand
            Dim adpt As New SqlDataAdapter
            ' Deletes by the id that the double-click put in lbl_id. This runs only after the row
            ' passed the owner check in that handler.
            cmd.CommandText = "delete from tbl_phonebook where id=@id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_id.Text
            connect()
            cmd.Connection = con
            Try
                con.Open()
                cmd.ExecuteNonQuery()
            Finally
                con.Close()
            End Try
            MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
            load_data()
            txt_name.Text = ""
            txt_phone.Text = ""
            txt_fax.Text = ""
            txt_mobile.Text = ""
            btn_del.Enabled = False
            btn_edit.Enabled = False
            btn_save.Enabled = True
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on a double-click. It allows editing only when hidden column 1
    ''' matches the logged-in user, so rows stored under user_id '1' can't be edited by other users.
    ''' For example, user "5" double-clicking a row whose column 1 is "1" gets the permission
    ''' message.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim i As Integer = DataGridView1.CurrentRow.Index
            If login.txt_user.Text <> DataGridView1(1, i).Value Then
                MessageBox.Show("شما مجوز لازم برای تغییر در این شماره را ندارید، با مدیر سیستم صحبت کنید", "کنترل دسترسی", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Column 0 is the row id, which the edit and delete commands later use in their
                ' WHERE clause.
                lbl_id.Text = DataGridView1(0, i).Value
                Dim name_v As Object = DataGridView1(2, i).Value
                Dim phone_v As Object = DataGridView1(3, i).Value
                Dim fax_v As Object = DataGridView1(4, i).Value
                Dim mobile_v As Object = DataGridView1(5, i).Value
                ' Setting these boxes raises TextChanged, which re-filters the grid to the
                ' selected row's values.
                txt_name.Text = name_v
                txt_phone.Text = phone_v
                txt_fax.Text = fax_v
                txt_mobile.Text = mobile_v
                btn_del.Enabled = True
                btn_edit.Enabled = True
                btn_save.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a single cell click and serves picker mode. If the FAX form is visible, it receives
    ''' column 4 and the name. If the email form is visible, it receives column 5 and the name. In
    ''' either case this form then closes.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim i As Integer = DataGridView1.CurrentRow.Index
            If FAX.Visible = True Then
                FAX.LBL_GIRANDE_NO.Text = DataGridView1(4, i).Value
                FAX.lbl_girande.Text = DataGridView1(2, i).Value
                Me.Close()
            End If
            If email.Visible = True Then
                email.LBL_GIRANDE_NO.Text = DataGridView1(5, i).Value
                email.lbl_girande.Text = DataGridView1(2, i).Value
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
