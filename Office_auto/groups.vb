' Maintains the tbl_group table from a form. load_data reads every row into DataGridView1 and sets
' its column widths and headers. Clicking a row copies its id, title, prefix and suffix into the
' edit fields and switches the buttons from save mode to edit/delete mode. The save, edit and
' delete handlers each run one parameterized command and then reload the grid. All database work
' shares the one form-level connection, which connect() points at connectiondb.con_str before each
' Open.
Imports System.Data.SqlClient
Public Class groups
    ''' <summary>
    ''' Shared by every handler and opened and closed around each single command rather than kept
    ''' open.
    ''' </summary>
    Dim con As New SqlConnection
    ''' <summary>
    ''' Reassigns the connection string on every call, which works only while con is closed; each
    ''' handler closes it after its command and again in its Catch.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub groups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Forms.main.Icon
        load_data()
    End Sub
    ''' <summary>
    ''' Builds a fresh DataSet on each call, so reloading after a change replaces the grid's rows
    ''' instead of appending to them. On any failure it shows the error and exits before the column
    ''' setup, which needs the query to return at least four columns.
    ''' </summary>
    Private Sub load_data()
        Dim cmd As SqlCommand
        Dim ds As DataSet
        Dim da As SqlDataAdapter
        Dim usr As String
        Try
            ds = New DataSet
            cmd = New SqlCommand
            da = New SqlDataAdapter
            usr = My.Forms.login.txt_user.Text
            connect()

            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * From tbl_group"
            cmd.Parameters.Clear()
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_group")
            con.Close()

            ' DataMember picks the table by the name given to Fill, so the two names must match.
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = ("tbl_group")

        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            Exit Sub
        End Try

        ' Positions 0 to 3 follow the column order of SELECT *, shown here as id, group title,
        ' letter-number prefix and letter-number suffix.
        With DataGridView1
            .Columns(0).Width = 75
            .Columns(1).Width = 175
            .Columns(2).Width = 115
            .Columns(3).Width = 115

            .Columns(0).HeaderText = "شناسه"
            .Columns(1).HeaderText = "عنوان گروه"
            .Columns(2).HeaderText = "پیشوند شماره نامه"
            .Columns(3).HeaderText = "پسوند شماره نامه"

        End With

    End Sub

    ''' <summary>
    ''' Text boxes are filled from the current row in order. Only the suffix goes through ToString,
    ''' so a null suffix shows as empty text. A failing implicit conversion of another cell is
    ''' swallowed by the empty Catch, leaving the fields set before it in place.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim row As Integer
            row = DataGridView1.CurrentRow.Index
            lbl_id.Text = DataGridView1.Item(0, row).Value
            txt_group.Text = DataGridView1.Item(1, row).Value
            txt_sh_name.Text = DataGridView1.Item(2, row).Value
            ' Enters edit mode: save stays disabled until an edit or a delete restores the
            ' buttons.
            btn_edit.Enabled = True
            btn_del.Enabled = True
            btn_save.Enabled = False
            txt_sh_pas.Text = DataGridView1.Item(3, row).Value.ToString()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' Only the group title is required, so the prefix and suffix may be blank.
        If txt_group.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try


                ' Checks the prefix against the rows currently loaded in the grid, not against the
                ' table. For example, entering a prefix that already appears in any row stops here
                ' before any database call.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If txt_sh_name.Text = DataGridView1.Item(2, i).Value Then
                        MessageBox.Show("پیشوند شماره نامه گروه ها نباید تکراری باشد")
                        Exit Sub
                    End If
                Next


                Dim grp As String = txt_group.Text
                Dim sh_name As String = txt_sh_name.Text
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter

                ' No id is supplied, so its value comes from the database.
                cmd.CommandText = "INSERT into tbl_group ( grp, sh_name, sh_name2) values (@grp,@sh_name,@sh_name2)"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@grp", SqlDbType.NVarChar).Value = grp.ToString()
                cmd.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = sh_name.ToString()
                cmd.Parameters.Add("@sh_name2", SqlDbType.NVarChar).Value = txt_sh_pas.Text.ToString()
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                ' Only the title box is cleared, so the prefix and suffix keep their text for the
                ' next entry.
                txt_group.Text = ""
                load_data()
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub


    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        If txt_group.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try
                Dim grp As String = txt_group.Text
                Dim id As String

                Dim sh_name As String = txt_sh_name.Text

                ' The row to update is the one whose id the last cell click put in lbl_id.
                id = lbl_id.Text
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter

                cmd.CommandText = "update tbl_group set grp=@grp,sh_name=@sh_name, sh_name2=@sh_name2 where id=@id"
                cmd.Parameters.Clear()
                ' The id is sent as NVarChar text and compared against the id column on the
                ' server.
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString()
                cmd.Parameters.Add("@grp", SqlDbType.NVarChar).Value = grp.ToString()
                cmd.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = sh_name.ToString()
                cmd.Parameters.Add("@sh_name2", SqlDbType.NVarChar).Value = txt_sh_pas.Text.ToString()
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                load_data()
                txt_group.Text = ""
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    Private Sub btn_del_Click(sender As Object, e As EventArgs) Handles btn_del.Click
        ' With OkCancel, MsgBox returns 1 for OK, so Cancel skips the delete.
        Dim ms As Integer = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        If ms = 1 Then
            Try
                Dim usr As String
                usr = My.Forms.login.txt_user.Text
                Dim grp As String

                grp = txt_group.Text
                Dim id As String

                ' Deletes the row last selected in the grid, as recorded in lbl_id.
                id = lbl_id.Text
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter

                cmd.CommandText = "delete from tbl_group where id=@id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString()
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                load_data()
                txt_group.Text = ""
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If

    End Sub

    Private Sub txt_sh_name_TextChanged(sender As Object, e As EventArgs) Handles txt_sh_name.TextChanged
        ' The preview is the suffix, then the fixed literal "000001_98", then the prefix. For
        ' example, suffix "B" and prefix "A" give "B000001_98A".
        Label2.Text = txt_sh_pas.Text + "000001_98" + txt_sh_name.Text
    End Sub

    Private Sub txt_sh_pas_TextChanged(sender As Object, e As EventArgs) Handles txt_sh_pas.TextChanged
        ' Same text as the prefix handler, so a change in either box refreshes the preview.
        Label2.Text = txt_sh_pas.Text + "000001_98" + txt_sh_name.Text
    End Sub
End Class
