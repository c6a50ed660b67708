' Lists, adds and deletes tbl_janeshin rows for the user named in login.txt_user, showing each one
' joined with its tbl_users name, family and semat in DataGridView1. Every database action shares
' the form-level connection con: connect() sets its connection string, the handler opens it around
' a single command, then closes it. After a successful insert or delete, load_data runs again so
' the grid matches the table.
Imports System.Data.SqlClient

Public Class janeshin
    ''' <summary>
    ''' Shared by all handlers, so each path must close it (in Catch too); opening it while it is
    ''' still open would raise an exception on the next action.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    ''' <summary>
    ''' Fills a new DataSet with every row whose karbar_id equals the login text, binds it to the
    ''' grid, then sets the columns' widths and headers.
    ''' </summary>
    Public Sub load_data()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            connect()
            ds.Clear()
            cmd.Parameters.Clear()

            cmd.CommandText = "SELECT dbo.tbl_janeshin.ID, dbo.tbl_janeshin.janeshin_id, dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.tbl_janeshin.karbar_id " & _
                              "FROM  dbo.tbl_janeshin INNER JOIN dbo.tbl_users ON dbo.tbl_janeshin.janeshin_id = dbo.tbl_users.ID where (dbo.tbl_janeshin.karbar_id=@karbar_id)"
            ' The value is passed as a parameter, not joined into the SQL text.
            cmd.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text

            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_janeshin")
            con.Close()
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_janeshin"

            ' Indexes follow the SELECT order: 0 is tbl_janeshin.ID, 1 is janeshin_id, 2 to 4 are
            ' name, family and semat, and 5 is karbar_id; IDs 0 and 5 are hidden.
            With DataGridView1
                .Columns(0).Visible = False
                .Columns(1).Width = 50
                .Columns(2).Width = 100
                .Columns(3).Width = 100
                .Columns(4).Width = 130
                .Columns(5).Visible = False
                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "شناسه کاربر"
                .Columns(2).HeaderText = "نام"
                .Columns(3).HeaderText = "نام خانوادگی"
                .Columns(4).HeaderText = "سمت"

            End With
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg + Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub btn_ferestande_Click(sender As Object, e As EventArgs) Handles btn_ferestande.Click
        user_search.Show()
        user_search.DataGridView1.Columns(0).Visible = False
    End Sub

    Private Sub Btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' "----" marks that no janeshin_id has been chosen yet; the insert runs only when the
        ' label holds something else.
        If lbl_ferestande_id.Text = "----" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter

                cmd.CommandText = "INSERT into tbl_janeshin ( karbar_id, janeshin_id) values (@karbar_id,@janeshin_id)"
                cmd.Parameters.Clear()
                ' Stores the pair (current login, chosen user ID) as a new row.
                cmd.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                cmd.Parameters.Add("@janeshin_id", SqlDbType.NVarChar).Value = lbl_ferestande_id.Text.ToString

                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                load_data()
                lbl_ferestande.Text = ""
                ' Puts the marker back, so saving again needs a new selection.
                lbl_ferestande_id.Text = "----"


            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Runs on double-click, although its name says content click.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A RowIndex of -1 means the header row, which has no record to delete.
        If e.RowIndex < 0 Then Exit Sub
        Dim answer As Integer
        answer = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        ' MsgBox returns 1 (Ok) when OK is pressed; Cancel leaves the table unchanged.
        If answer = 1 Then
            Try
                Dim name As String = ""
                name = lbl_ferestande_id.Text

                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter

                cmd.CommandText = "delete from tbl_janeshin where id=@id"
                cmd.Parameters.Clear()
                ' Reads the hidden column 0 (tbl_janeshin.ID) of the current row as the key to
                ' delete.
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = DataGridView1(0, DataGridView1.CurrentRow.Index).Value.ToString()

                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                load_data()

            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    Private Sub janeshin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copies the icon from the main form.
        Me.Icon = main.Icon
        load_data()
    End Sub
End Class
