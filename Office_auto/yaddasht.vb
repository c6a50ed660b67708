' Lets the logged-in user keep dated reminder notes in tbl_rminder, matched by a Persian date
' string and a user id. On load, and whenever the Persian date picker changes, load_data fills the
' first grid with notes for that date and load_last_data fills the second grid with the five
' nearest later-dated notes. Button1 inserts the editor text for the current date. Clicking a row
' in the first grid loads that note into the editor and its id into lbl_id, then enables Button2,
' which deletes by that id. Every query shares the one connection field, which connect resets
' before each use.
Imports System.Data.SqlClient
Public Class yaddasht
    ''' <summary>
    ''' Shared by all queries; each method calls connect, then opens and closes it around its own
    ''' command.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    Private Sub connect()
        con.Close()
        ' The connection string can only be reassigned while the connection is closed, hence the
        ' Close first.
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub yaddasht_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Main.Icon

        load_data()
        Timer1.Start()
        load_last_data()
    End Sub

    Private Sub PersianDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As FreeControls.PersianMonthCalendarEventArgs) Handles PersianDateTimePicker1.ValueChanged
        Dim month, day, p_date As String
        ' Month and day are zero-padded because dates are compared as NVarChar text: unpadded,
        ' month 10 gives "/10/" and month 9 gives "/9/", and "1" < "9" would sort month 10 first,
        ' while padded "09" < "10" keeps calendar order.
        month = PersianDateTimePicker1.Value.Month.ToString("00")
        day = PersianDateTimePicker1.Value.Day.ToString("00")
        p_date = PersianDateTimePicker1.Value.Year & "/" & month & "/" & day
        txt_date.Text = p_date
        ' Both grids depend on txt_date, so both are refreshed after it changes.
        load_data()
        load_last_data()

    End Sub
    Public Sub load_data()
        Try
            Dim dt As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Call connect()
            dt.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * from tbl_rminder where date_sabt=@date_sabt and user_id=@user_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@date_sabt", SqlDbType.NVarChar).Value = txt_date.Text.ToString
            ' The user filter is read from the login form's text box, so it reflects whoever
            ' logged in.
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(dt, "tbl_rminder")
            con.Close()
            DataGridView1.DataSource = (dt)
            DataGridView1.DataMember = "tbl_rminder"

        Catch ex As Exception
            login.update_soft()
        End Try


        Try


            With DataGridView1
                ' Relies on the column order returned by SELECT *, leaving column 3, the note
                ' text, visible. The Try skips this styling when the grid has fewer columns, for
                ' example after a failed fill.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "یادداشتها و یاد آوری های " & txt_date.Text
            End With
        Catch ex As Exception

        End Try
    End Sub
    Public Sub load_last_data()
        Try
            Dim dt As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Call connect()
            dt.Clear()
            cmd.Parameters.Clear()
            ' The text comparison with ascending order and top 5 gives the five earliest dates
            ' after the selected one.
            cmd.CommandText = "SELECT top 5 * from tbl_rminder where date_sabt>@date_sabt and user_id=@user_id order by date_sabt"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@date_sabt", SqlDbType.NVarChar).Value = txt_date.Text.ToString
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(dt, "tbl_rminder")
            con.Close()
            DataGridView2.DataSource = (dt)
            DataGridView2.DataMember = "tbl_rminder"

        Catch ex As Exception
            login.update_soft()
        End Try


        Try
            With DataGridView2
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                ' Column 2 is labelled as the date and column 3 as the upcoming reminders, sized
                ' 100:270 when the grid fills its width.
                .Columns(2).FillWeight = 100
                .Columns(3).FillWeight = 270
                .Columns(2).HeaderText = "تاریخ"
                .Columns(3).HeaderText = "یادآوری های روز های بعد "
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim dt As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            ' The id column is left out of the insert; delete later finds rows by that id.
            cmd.CommandText = "INSERT into tbl_rminder ( user_id, date_sabt, matn) values (@user_id,@date_sabt,@matn)"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            cmd.Parameters.Add("@date_sabt", SqlDbType.NVarChar).Value = txt_date.Text
            cmd.Parameters.Add("@matn", SqlDbType.NVarChar).Value = RichTextBox1.Text

            Call connect()

            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)

            ' Only the first grid is reloaded here; the upcoming list refreshes when the date
            ' changes.
            load_data()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Try
            ' Column 3 holds the note text and column 0 the id, the same columns hidden or shown
            ' in load_data. A DBNull cell makes the assignment throw, and the empty Catch leaves
            ' the editor unchanged.
            Dim I As Integer = DataGridView1.CurrentRow.Index
            RichTextBox1.Text = DataGridView1(3, I).Value
            lbl_id.Text = DataGridView1(0, I).Value
            Button2.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim dt As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.CommandText = "Delete from tbl_rminder where id=@id "
            cmd.Parameters.Clear()
            ' lbl_id holds the id copied by the last row click, so Button2 acts on that row.
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_id.Text
            Call connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            load_data()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub
End Class
