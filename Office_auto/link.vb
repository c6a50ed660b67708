' Manages the labels attached to one record for the signed-in user. A tree lists the labels that
' can be chosen, saving inserts the chosen one into tbl_barchasb_sabt, and double-clicking a grid
' row deletes it. All SQL runs through the shared con, whose connection string connect() sets
' before each open, and each write ends by calling load_data so the grid reflects the table. The
' user id comes from login.txt_user and the record id from main.lbl_moshakhasat_id, so both forms
' must hold values before this one loads. Typing in TextBox1 rebuilds and filters the tree.
Imports System.Data.SqlClient
Public Class link
    ''' <summary>
    ''' Shared by every query here. Each caller runs connect() and opens it, then closes it in
    ''' Finally, because a connection string cannot be changed while the connection is open and the
    ''' next caller's connect() would throw.
    ''' </summary>
    Private con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub link_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' The tree is built first. Its errors are handled inside load_combo, while grid failures
        ' are reported here.
        load_combo()
        Try
            load_data()
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-clicking the header row gives RowIndex -1, so it is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim idx As Integer = e.RowIndex
        ' Column 0 holds the row id, which load_data hides from view but which is still readable
        ' here.
        lbl_id.Text = DataGridView1.Item(0, idx).Value
        Dim msg = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        ' 1 is MsgBoxResult.Ok, so the row is deleted only when the user confirms with OK.
        If msg = 1 Then

            Dim strid As String = lbl_id.Text
            Dim dscom As New DataSet
            Dim cmd As New SqlCommand
            Dim sda As New SqlDataAdapter
            Try
                'برای حذف انتخاب کردن آی دی ردیفه
                'FOR DELETE DATA BU ID  AND ONE ROW
                cmd.CommandText = "delete from tbl_barchasb_sabt where id=@id"
                cmd.Parameters.Clear()   '  برای جلوگیری از تکرار مقدار و ایجاد خطا
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = strid.ToString
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                ' Reloads the grid so the removed row disappears.
                load_data()

            Catch ex As Exception
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            Finally
                con.Close()
            End Try
        End If
    End Sub
    Sub load_data()
        Dim ds As New DataSet
        Dim cmd As New SqlCommand
        Dim sda As New SqlDataAdapter
        ' Rows are limited to the current user and the record chosen in main. For example, user
        ' "5" and record "12" show only rows saved with both of those values.
        Dim x As String = login.txt_user.Text
        Dim y As String = main.lbl_moshakhasat_id.Text
        connect()
        ds.Clear()
        cmd.Parameters.Clear()
        cmd.CommandText = "SELECT * From tbl_barchasb_sabt where tbl_users_id=@tbl_users_id AND tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
        cmd.Parameters.Clear()   '  برای جلوگیری از تکرار مقدار و ایجاد خطا
        cmd.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = x.ToString
        cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = y.ToString
        cmd.Connection = con
        sda.SelectCommand = cmd
        sda.SelectCommand.Connection = con
        con.Open()
        Try
            ' Fill leaves an already open connection open, so the Finally block must close it.
            sda.Fill(ds, "tbl_barchasb_sabt")
        Finally
            con.Close()
        End Try
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "tbl_barchasb_sabt" 'ترتیب جدول های شما از 0 شروع میشه و میتوانید آنرا به نام جدول تغییر دهید
        With DataGridView1
            ' Columns 0 to 2 are hidden ids and column 3 is the only visible one, so the table
            ' needs at least four columns or this throws.
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).Width = 150
            .Columns(3).HeaderText = "عنوان برچسب"
        End With

    End Sub
    Sub load_combo()
        Try
            TreeView1.Nodes.Clear()
            Dim moshakhasat As String = TextBox1.Text
            Dim tree As New DataSet
            Dim cmd As New SqlCommand
            Dim sda As New SqlDataAdapter
            Dim id As String = login.txt_user.Text
            connect()
            tree.Tables.Clear()
            tree.Clear()

            cmd.Parameters.Clear()
            ' AND binds tighter than OR, so a row matches when its text contains the search and it
            ' belongs either to user '1' or to the current user. An empty search matches every
            ' such row.
            cmd.CommandText = "SELECT * From tbl_barchasb where tbl_users_id='1' and barchasb like '%'+ @barchasb +'%' or tbl_users_id=@tbl_users_id and barchasb like '%'+ @barchasb +'%' order by barchasb "
            cmd.Parameters.Clear()   '  برای جلوگیری از تکرار مقدار و ایجاد خطا
            cmd.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = id.ToString
            cmd.Parameters.Add("@barchasb", SqlDbType.NVarChar).Value = moshakhasat.ToString
            cmd.Connection = con
            sda.SelectCommand = cmd
            sda.SelectCommand.Connection = con
            con.Open()
            sda.Fill(tree, "tbl_barchasb")
            con.Close()
            Dim source As New BindingSource
            source.DataSource = tree
            'با عنوان جدول در زمانی که طراحی کردید تغییر دهید
            source.DataMember = "tbl_barchasb"
            ' Because they are added right after Clear, the two roots sit at indexes 0 and 1,
            ' which the loop below uses.
            TreeView1.Nodes.Add(0, "برچسب های مدیر")
            TreeView1.Nodes.Add(1, "برچسب های من")
            Dim i As Integer
            For i = 0 To source.Count - 1

                ' Column 1 is the owning user id. Value 1 files the label under the first root and
                ' anything else goes under the second. Column 2 is the label text shown in the
                ' node.
                If tree.Tables("tbl_barchasb").Rows(i).Item(1) = 1 Then
                    TreeView1.Nodes(0).Nodes.Add(tree.Tables("tbl_barchasb").Rows(i).Item(2))
                Else
                    TreeView1.Nodes(1).Nodes.Add(tree.Tables("tbl_barchasb").Rows(i).Item(2))
                End If
            Next


        Catch ex As Exception

        Finally
            con.Close()
        End Try

    End Sub
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Try

            ' lbl_onvan is filled only by picking a child node in the tree.
            If lbl_onvan.Text <> "" Then

                Dim x As String = login.txt_user.Text
                Dim y As String = main.lbl_moshakhasat_id.Text
                Dim onvan As String = lbl_onvan.Text
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim sda As New SqlDataAdapter

                cmd.CommandText = "INSERT into tbl_barchasb_sabt (tbl_users_id,tbl_name_moshakhasat_id,barchasb_onvan) values (@tbl_users_id,@tbl_name_moshakhasat_id,@barchasb_onvan)"
                cmd.Parameters.Clear()   '  برای جلوگیری از تکرار مقدار و ایجاد خطا
                cmd.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = x.ToString
                cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = y.ToString
                cmd.Parameters.Add("@barchasb_onvan", SqlDbType.NVarChar).Value = onvan.ToString
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                ' Reloads the grid so the new row appears at once.
                load_data()
            Else
                MessageBox.Show("قبل از ذخیره یک برچسب را انتخاب نمایید", msg_str.title_msg_info)
            End If
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg, msg_str.title_msg_info)
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' The two root headings are not labels, so selecting them leaves lbl_onvan unchanged.
        If TreeView1.SelectedNode.Text = "برچسب های مدیر" Or TreeView1.SelectedNode.Text = "برچسب های من" Then

        Else
            lbl_onvan.Text = TreeView1.SelectedNode.Text


        End If

    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        load_combo()
        ' Rebuilding clears the nodes, so they are expanded again to show the filtered matches.
        TreeView1.ExpandAll()

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The enabled state of main's label-management menu item serves as the permission check
        ' for opening set_links.
        If main.مدیریتبرچسبهاToolStripMenuItem.Enabled = True Then

            set_links.Show()
            set_links.Focus()

        Else
            MessageBox.Show("شما مجوز دسترسی به این قسمت را ندارید، با مدیر سیستم تماس بگیرید", msg_str.title_msg_info)


        End If
    End Sub

End Class
