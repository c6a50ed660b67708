' Manages the current user's rows in tbl_barchasb through a grid form. load_data fills the grid
' with the rows whose tbl_users_id matches the text in login.txt_user. The save, edit and delete
' buttons run parameterized INSERT, UPDATE and DELETE commands and then reload the grid. Clicking
' a grid row copies its id and text into lbl_id and txt_barchasb and switches the buttons from
' save mode to edit/delete mode; a successful edit or delete switches them back. Every handler
' shares the one con field, which is opened and closed around each command.
Imports System.Data
Imports System.Data.SqlClient
Imports PersianDate.Standard
Public Class set_links
    Private con As New SqlConnection 'This is an instance of connection class
    Private Sub connect() 'This is for each button's sub to access the connection
        ' The string is reassigned on every call, so con must be closed before this runs again,
        ' because ADO.NET rejects a ConnectionString change on an open connection.
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub set_link_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' When the link form is still open, it reloads its data and combo so it picks up changes
        ' made here.
        If link.Visible Then
            link.load_data()
            link.load_combo()
        End If

    End Sub
    Private Sub set_link_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' With an empty grid, CurrentRow is Nothing and this throws; the empty Catch leaves
            ' the fields and buttons unchanged.
            Dim i As Integer = DataGridView1.CurrentRow.Index
            ' Column 0 holds the id that edit and delete send as @id, and column 2 holds the text.
            ' These indices follow the column order returned by SELECT *.
            lbl_id.Text = DataGridView1.Item(0, i).Value
            txt_barchasb.Text = DataGridView1.Item(2, i).Value

            ' The form is now in edit/delete mode, with insert blocked, until an edit or delete
            ' succeeds.
            btn_edit.Enabled = True
            btn_del.Enabled = True
            btn_save.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub load_data()
        Try
            Dim ds As New DataSet
            Dim sqlcom As New SqlCommand
            Dim sqlda As New SqlDataAdapter
            Dim user_id As String = login.txt_user.Text
            connect() 'this action helps program to reach connection and also for check of conection
            ds.Clear()
            sqlcom.Parameters.Clear()
            sqlcom.CommandText = "SELECT * From tbl_barchasb where tbl_users_id=@tbl_users_id"

            sqlcom.Parameters.Clear()
            ' Only rows stored under the text currently in the login box are shown.
            sqlcom.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = user_id.ToString

            sqlcom.Connection = con
            sqlda.SelectCommand = sqlcom
            sqlda.SelectCommand.Connection = con
            'This block shows the way that program reads the database and uses a grid to show the result

            'connection
            con.Open()
            sqlda.Fill(ds, "tbl_barchasb")
            con.Close()
            ' DataMember must match the table name passed to Fill above.
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_barchasb"
        Catch ex As Exception
            ' Closing here lets the next connect call reassign the connection string.
            con.Close()
            MessageBox.Show(error_msg & Environment.NewLine & ex.Message, title_msg_info)
        End Try
        ' This is a separate Try, so if the fill failed and the grid has no columns, the index
        ' errors are ignored instead of shown twice.
        Try
            With DataGridView1
                ' Only column 2 stays visible, so the user sees just the text column.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Width = 150
                .Columns(2).HeaderText = "عنوان برچسب"

            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' Only an exactly empty box is rejected; spaces alone pass.
        If txt_barchasb.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)
            Exit Sub
        End If
        Try
            Dim user_id As String = login.txt_user.Text
            Dim barchasb As String = txt_barchasb.Text
            Dim ds As New DataSet
            Dim sqlcom As New SqlCommand
            Dim sqlda As New SqlDataAdapter
            ' The new row is owned by whoever is named in the login box.
            sqlcom.CommandText = "INSERT into tbl_barchasb (tbl_users_id,barchasb) values (@tbl_users_id,@barchasb)"

            sqlcom.Parameters.Clear()
            sqlcom.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = user_id.ToString
            sqlcom.Parameters.Add("@barchasb", SqlDbType.NVarChar).Value = barchasb.ToString

            connect()
            sqlcom.Connection = con
            'connection
            con.Open()
            sqlcom.ExecuteNonQuery()
            con.Close() 'Connection Closing
            MessageBox.Show(save_msg, title_msg_info)
            ' The buttons stay in save mode, so the user can keep adding rows.
            txt_barchasb.Text = ""
            load_data()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(error_msg & Environment.NewLine & ex.Message, title_msg_info)
        End Try
    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        If txt_barchasb.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)
            Exit Sub
        End If
        Try
            Dim user_id As String = login.txt_user.Text
            Dim barchasb As String = txt_barchasb.Text
            ' lbl_id holds the id copied by the last grid click.
            Dim id As String = lbl_id.Text
            Dim ds As New DataSet
            Dim sqlcom As New SqlCommand
            Dim sqlda As New SqlDataAdapter
            ' The update also rewrites tbl_users_id to the current login text.
            sqlcom.CommandText = "update tbl_barchasb set tbl_users_id=@tbl_users_id,barchasb=@barchasb where id=@id"

            sqlcom.Parameters.Clear()
            sqlcom.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
            sqlcom.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = user_id.ToString
            sqlcom.Parameters.Add("@barchasb", SqlDbType.NVarChar).Value = barchasb.ToString

            connect()
            sqlcom.Connection = con
            'connection
            con.Open()
            sqlcom.ExecuteNonQuery()
            con.Close() 'Connection Closing
            MessageBox.Show(edit_msg, title_msg_info)
            load_data()
            txt_barchasb.Text = ""
            btn_edit.Enabled = False
            btn_del.Enabled = False
            btn_save.Enabled = True

        Catch ex As Exception
            con.Close()
            MessageBox.Show(error_msg & Environment.NewLine & ex.Message, title_msg_info)
        End Try
    End Sub

    Private Sub btn_del_Click(sender As Object, e As EventArgs) Handles btn_del.Click
        ' Only OK goes on; Cancel or closing the box leaves the row untouched.
        Dim del_msg_res As Integer = MsgBox(del_msg, vbOKCancel, title_msg_buzz)
        If del_msg_res = vbOK Then
            Try
                Dim user_id As String = login.txt_user.Text
                Dim barchasb As String = txt_barchasb.Text
                Dim id As String = lbl_id.Text
                Dim ds As New DataSet
                Dim sqlcom As New SqlCommand
                Dim sqlda As New SqlDataAdapter
                ' The row is matched by id alone, taken from lbl_id.
                sqlcom.CommandText = "delete from tbl_barchasb where id=@id"

                sqlcom.Parameters.Clear()
                sqlcom.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString


                connect()
                sqlcom.Connection = con
                'connection
                con.Open()
                sqlcom.ExecuteNonQuery()
                con.Close() 'Connection Closing
                MessageBox.Show(edit_msg, title_msg_info)
                load_data()
                txt_barchasb.Text = ""
                ' The form returns to save mode after the row is gone, matching the state after an
                ' edit.
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True

            Catch ex As Exception
                con.Close()
                MessageBox.Show(error_msg & Environment.NewLine & ex.Message, title_msg_info)
            End Try
        End If
    End Sub
End Class
