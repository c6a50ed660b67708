' Lets the user attach records from tbl_olgoo to groups from tbl_group, keeping each link as a row
' in tbl_grp_olgoo. On load the form tries to create that link table, then lists the groups in
' DataGridView1. Clicking a group calls load_child, which fills DataGridView2 with that group's
' links. A button column in DataGridView2 deletes a link. All queries share the form-level
' connection, which connect() prepares and each caller opens and closes itself.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class group_olgoo
    ''' <summary>
    ''' Shared by every query on the form; only one command uses it at a time because each block
    ''' closes it before returning.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection()
    Private Sub connect()
        ' Sets only the connection string; callers must still call Open, and their Catch blocks
        ' call Close so a failure does not leave it open.
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub group_olgoo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Puts the base_data form back on top once this form closes.
        base_data.TopMost = True
    End Sub
    Private Sub group_olgoo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = main.Icon
        Try
            Dim create_db As String = connectiondb.con_str
            Using con_create_db As New SqlConnection
            Dim cmd_create_db As New SqlCommand
            'اتصال به پایگاه داده جاری برای ایجاد جدول در صورت نبود
            con_create_db.ConnectionString = create_db
            con_create_db.Open()
            cmd_create_db.Connection = con_create_db

            'دستور ساخت جدول
            cmd_create_db.CommandText = "CREATE table [dbo].[tbl_grp_olgoo]([ID] [int] IDENTITY(1,1) NOT NULL,[grp] [int] NULL,[olgoo] [int] NULL)"
            ' If the table already exists, SQL Server rejects the CREATE and the empty Catch below
            ' swallows it, so the update message is skipped.
            cmd_create_db.ExecuteNonQuery()
            con_create_db.Close()
            End Using
            ' Shown only when the table was really created, in practice the first time the form
            ' opens against a database.
            MessageBox.Show("پایگاه داده آپدیت شد", "توجه نمایید")
        Catch ex As Exception

        End Try
        Try
            Dim ds_con As New DataSet
            Dim cmd_db As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            connect()
            ds_con.Clear()
            cmd_db.Parameters.Clear()

            cmd_db.CommandText = "SELECT * From tbl_group"
            cmd_db.Parameters.Clear()
            cmd_db.Connection = con
            da.SelectCommand = cmd_db
            da.SelectCommand.Connection = con

            con.Open()
            da.Fill(ds_con, "tbl_group")
            con.Close()
            ' --------------------------------------------------------------------------------------
            DataGridView1.DataSource = ds_con
            DataGridView1.DataMember = "tbl_group"
            With DataGridView1
                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "نام گروه"

                .Columns(0).Width = 75
                .Columns(1).Width = 370

                ' Only the ID and name of each group are shown; any column past the fourth stays
                ' visible.
                .Columns(2).Visible = False
                .Columns(3).Visible = False
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            con.Close()
        End Try


    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        load_child()
    End Sub
    Public Sub load_child()
        Try
            Dim ds_con As New DataSet
            Dim cmd_db As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            connect()
            ds_con.Clear()
            cmd_db.Parameters.Clear()

            cmd_db.CommandText = "SELECT dbo.tbl_grp_olgoo.ID, dbo.tbl_grp_olgoo.grp, dbo.tbl_grp_olgoo.olgoo, dbo.tbl_olgoo.olgoo_name FROM " &
                                 " dbo.tbl_grp_olgoo INNER JOIN " &
                                " dbo.tbl_olgoo ON dbo.tbl_grp_olgoo.olgoo = dbo.tbl_olgoo.ID where grp=@grp"

            cmd_db.Parameters.Clear()
            ' The group key is the first cell of the selected group row.
            cmd_db.Parameters.Add("@grp", SqlDbType.NVarChar).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            cmd_db.Connection = con
            da.SelectCommand = cmd_db
            da.SelectCommand.Connection = con

            con.Open()
            ' A new DataSet is built on each call, so the grid is rebound rather than appended to.
            da.Fill(ds_con, "tbl_group")
            con.Close()
            ' --------------------------------------------------------------------------------------
            DataGridView2.DataSource = ds_con
            DataGridView2.DataMember = "tbl_group"
            With DataGridView2
                .Columns(0).FillWeight = 70
                ' The query returns four fields, yet index 4 is used, so column 0 is an extra
                ' column not filled by the query. Index 4 holds olgoo_name, and the hidden 1 to 3
                ' hold ID, grp and olgoo.
                .Columns(4).FillWeight = 200
                .Columns(4).HeaderText = "نام گروه"
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
            End With
            For i As Integer = 0 To DataGridView2.RowCount - 1
                ' Writes the delete caption into every row's extra column.
                DataGridView2.Item(0, i).Value = "حذف"

            Next i
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            con.Close()
        End Try
    End Sub
    Private Sub DataGridView2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        ' A header click has RowIndex -1, so only clicks on data rows of a button column go
        ' further.
        Dim Btn_del_click As Boolean =
        TypeOf DataGridView2.Columns(e.ColumnIndex) Is DataGridViewButtonColumn _
        AndAlso e.RowIndex >= 0

        If Btn_del_click Then
            Dim msgbox_delsee As Integer = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
            ' MsgBox returns 1 for OK, so Cancel leaves the row alone.
            If msgbox_delsee = 1 Then
                Try
                    Dim str_sel_id As String
                    ' Column 1 is the hidden link ID from tbl_grp_olgoo.
                    str_sel_id = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value
                    Dim ds_con As New DataSet
                    Dim cmd_db As New SqlClient.SqlCommand
                    Dim da As New SqlClient.SqlDataAdapter
                    cmd_db.CommandText = "delete from tbl_grp_olgoo where id=@id"
                    cmd_db.Parameters.Clear()
                    cmd_db.Parameters.Add("@ID", SqlDbType.NVarChar).Value = str_sel_id.ToString
                    connect()

                    cmd_db.Connection = con
                    con.Open()
                    cmd_db.ExecuteNonQuery()
                    con.Close()

                    MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                    ' Removed from the grid only after the delete succeeds; any exception skips
                    ' this.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                Catch ex As Exception
                    con.Close()
                    MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
                End Try
            End If
        End If


    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Office_auto.add_olgoo.Show()
        Office_auto.add_olgoo.Focus()
        Office_auto.add_olgoo.TopMost = True
        ' Places the other form's grid at its top-left corner, 20 pixels shorter than that form.
        Office_auto.add_olgoo.DataGridView1.Location = New System.Drawing.Point(5, 5)
        Office_auto.add_olgoo.DataGridView1.Height = Office_auto.add_olgoo.Height - 20

    End Sub
End Class
