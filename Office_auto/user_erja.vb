' Lists the rows of tbl_user_erja for the user id held in lbl_karbar_id, ordered by sort_order
' then id, and lets them be deleted or reordered from the grid. Every query shares the con field,
' and connect() must run before each Open so the connection string is set. Double-clicking a row
' deletes it after confirmation, and ending a cell edit writes that row's sort_order back. Both
' then call load_data, so the grid is rebuilt from the database.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class user_erja
    'tbl_user_erja
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Public Sub load_data()

        Try

            Dim ds As New DataSet
            Dim cmd2 As New SqlCommand
            Dim da As New SqlDataAdapter
            connect()
            ds.Clear()
            cmd2.Parameters.Clear()
            ' The column indexes used below follow this SELECT * column order: index 0 is read as
            ' id and index 6 as sort_order.
            cmd2.CommandText = "SELECT * from tbl_user_erja where user_set_id=@user_set_id order by sort_order,id"
            cmd2.Parameters.Clear()
            cmd2.Parameters.Add("@user_set_id", SqlDbType.NVarChar).Value = lbl_karbar_id.Text.ToString
            cmd2.Connection = con
            da.SelectCommand = cmd2

            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_user_erja")
            con.Close()
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_user_erja"
            With DataGridView1
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "نام"
                .Columns(2).HeaderText = "نام خانوادگی"
                .Columns(3).HeaderText = "سمت"

                .Columns(4).HeaderText = "شناسه"
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "ردیف"
            End With
        Catch ex As Exception
            ' On failure the connection is closed and no message is shown, so the grid keeps its
            ' previous contents.
            con.Close()
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        user_search.Button1.Visible = True
        user_search.Show()
    End Sub


    Private Sub user_erja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = main.Icon
        load_data()
    End Sub


    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click on the header row gives a RowIndex of -1, which is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim i As Integer = Me.DataGridView1.CurrentRow.Index
        Dim res As Integer = MsgBox(msg_str.del_msg, vbOKCancel, msg_str.title_msg_buzz)
        ' MsgBox returns 1 for OK, so Cancel (2) leaves the row untouched.
        If res = 1 Then
            Try

                Dim ds As New DataSet
                Dim cmd2 As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd2.CommandText = "delete from tbl_user_erja where id=@id"
                cmd2.Parameters.Clear()
                ' The id comes from the hidden column 0 of the current row.
                cmd2.Parameters.Add("@ID", SqlDbType.NVarChar).Value = DataGridView1.Item(0, i).Value.ToString
                connect()
                cmd2.Connection = con
                con.Open()
                cmd2.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                load_data()
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try

        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim i As Integer = Me.DataGridView1.CurrentRow.Index
        Try

            Dim ds As New DataSet
            Dim cmd2 As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd2.CommandText = "update tbl_user_erja set sort_order=@sort_order where id=@id"
            cmd2.Parameters.Clear()
            cmd2.Parameters.Add("@ID", SqlDbType.NVarChar).Value = DataGridView1.Item(0, i).Value.ToString
            ' Whichever cell was edited, column 6 of the current row is the value saved, so only
            ' edits to the row-number column change stored data.
            cmd2.Parameters.Add("@sort_order", SqlDbType.NVarChar).Value = DataGridView1.Item(6, i).Value.ToString
            connect()
            cmd2.Connection = con
            con.Open()
            cmd2.ExecuteNonQuery()
            con.Close()
            ' Reloading re-sorts the grid, so the edited row moves to its new position.
            load_data()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try

    End Sub


End Class
