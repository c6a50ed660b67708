' Sets up the main window after login and keeps its two work grids readable. main_Load sets the
' filter checkboxes and starts the timers, then loads the data and today's reminders. It then
' shows the sent follow-ups dialog modally, writes the login row to tbl_user_log and checks the
' notification flag. format_data_grid_view hides, weights and titles the columns of DataGridView1
' and DataGridView2, then colours and iconises each row from status codes held in hidden columns.
' The grid click handlers copy hidden ids and visible cells into labels on main and on other forms
' before showing them. Database calls share the con connection prepared by connect(), and many
' catch blocks close it so a failed step does not leave it open.
Imports System.Data.SqlClient
Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only by column index, so the query behind each grid must keep its column order; a
    ''' shorter result throws at the first missing index and ends that grid's formatting.
    ''' </summary>
    Private Sub format_data_grid_view()

        Try
            With DataGridView1
                ' Columns 1 to 4 and 12 are hidden but still read: column 2 and column 4 drive the
                ' row colours below, and column 3 and column 12 are ids the click handlers copy
                ' out.
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(12).Visible = False
                ' Fill weights are relative among the visible fill columns, so in Fill mode column
                ' 5 (180) gets about 5.6 times the width of column 0 (32).
                .Columns(0).FillWeight = 32
                .Columns(5).FillWeight = 180
                .Columns(10).FillWeight = 75
                .Columns(11).FillWeight = 70
                .Columns(13).FillWeight = 110
                .Columns(15).FillWeight = 90
                .Columns(16).FillWeight = 80
                .Columns(17).FillWeight = 100
                .Columns(18).FillWeight = 85


                ' Columns 0 to 4 and 12 get no header text; column 0 is the icon column filled per
                ' row below.
                .Columns(5).HeaderText = "موضوع کار"
                .Columns(6).HeaderText = "فرستنده"
                .Columns(7).HeaderText = "عنوان فرستنده"
                .Columns(8).HeaderText = "گیرنده"
                .Columns(9).HeaderText = "عنوان گیرنده"
                .Columns(10).HeaderText = "تاریخ"
                .Columns(11).HeaderText = "ساعت"
                .Columns(13).HeaderText = "توضیحات"
                .Columns(14).HeaderText = "ارجاع دهنده"
                .Columns(15).HeaderText = "شماره نامه"
                .Columns(16).HeaderText = "تاریخ نامه"
                .Columns(18).HeaderText = "تاریخ دبیرخانه"
                .Columns(17).HeaderText = "شماره دبیرخانه"

            End With

            ' The rules run in order and each match overwrites earlier ones. For example, a row
            ' with column 2 "BS" and column 4 "PA" turns Blue at the second rule, then
            ' DarkSlateBlue with the mail icon at the "PA" rule, and finally OliveDrab with the
            ' mail___Copy icon.
            For i = 0 To DataGridView1.Rows.Count - 1
                Try

                If DataGridView1.Rows(i).Cells(2).Value = "DN" Then


                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Maroon

                End If
                If DataGridView1.Rows(i).Cells(2).Value = "BS" Then


                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Blue

                End If
                If DataGridView1.Rows(i).Cells(2).Value = "VI" Then


                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Green

                End If
                If DataGridView1.Rows(i).Cells(2).Value = "BA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                End If
                If DataGridView1.Rows(i).Cells(2).Value = "ER" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Gray
                End If
                If DataGridView1.Rows(i).Cells(2).Value = "PE" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkSlateBlue
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.PaleTurquoise
                End If
                ' Column 4 decides the icon and font, while column 2 mostly decides the fore
                ' colour; the combined checks further down pick a separate icon for "BS" rows.
                If DataGridView1.Rows(i).Cells(4).Value = "PA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkSlateBlue
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Panel4.BackColor
                    ' Any existing prefix is stripped before it is added again, so formatting the
                    ' same rows a second time leaves one prefix rather than two.
                    DataGridView1.Item(5, i).Value = "پیام:" + Replace(DataGridView1.Item(5, i).Value, "پیام:", "")
                    DataGridView1.Item(0, i).Value = My.Resources.mail
                    DataGridView1.Rows(i).DefaultCellStyle.Font = Label5.Font
                End If
                If DataGridView1.Rows(i).Cells(2).Value = "BS" And DataGridView1.Rows(i).Cells(4).Value = "PA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.OliveDrab
                    DataGridView1.Item(0, i).Value = My.Resources.mail___Copy
                End If

                ' "SA" and "VA" rows get different icons and take their fonts from Label5 and
                ' Label4, so changing those labels' fonts in the designer restyles these rows.
                If DataGridView1.Rows(i).Cells(4).Value = "SA" Then

                    DataGridView1.Item(0, i).Value = My.Resources.outbox_download_icon_copy
                    DataGridView1.Rows(i).DefaultCellStyle.Font = Label5.Font
                End If
                If DataGridView1.Rows(i).Cells(4).Value = "VA" Then

                    DataGridView1.Item(0, i).Value = My.Resources.inbox_download_icon
                    DataGridView1.Rows(i).DefaultCellStyle.Font = Label4.Font
                End If
                If DataGridView1.Rows(i).Cells(4).Value = "VA" And DataGridView1.Rows(i).Cells(2).Value = "BS" Then

                    DataGridView1.Item(0, i).Value = My.Resources.inbox_download_icon___Copy
                End If
                If DataGridView1.Rows(i).Cells(4).Value = "SA" And DataGridView1.Rows(i).Cells(2).Value = "BS" Then

                    DataGridView1.Item(0, i).Value = My.Resources.outbox_download_icon_copy___Copy
                End If
                ' This rule is checked last for column 2, so its Peru colour wins over any earlier
                ' fore colour. It also replaces the description cell's text and tints only that
                ' cell.
                If DataGridView1.Rows(i).Cells(2).Value = "SA" Then


                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Peru
                    DataGridView1.Item(13, i).Value = "پیشنویس نامه وارده"
                    DataGridView1.Item(13, i).Style.BackColor = Color.Linen

                End If

                Catch exRow As Exception

                End Try
            Next

        Catch ex As Exception
            ' A bad column index ends colouring without showing an error; a bad cell value only
            ' skips the rest of that row.
            con.Close()
        End Try


        ' The follow-up grid is formatted in its own Try, so a failure in the work grid above does
        ' not stop this one.
        Try

            With DataGridView2
                .Columns(0).FillWeight = 150
                .Columns(1).FillWeight = 100
                .Columns(2).FillWeight = 150
                .Columns(3).FillWeight = 100
                .Columns(4).FillWeight = 90
                .Columns(5).FillWeight = 90
                .Columns(6).FillWeight = 90
                .Columns(7).FillWeight = 190

                ' Hidden columns 10 and 11 carry the ids used by DataGridView2_CellDoubleClick,
                ' and column 12 carries the status that picks the row background below.
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
                .Columns(11).Visible = False
                .Columns(12).Visible = False


                .Columns(0).HeaderText = "پیگیر کار"
                .Columns(1).HeaderText = "سمت پیگیر"
                .Columns(2).HeaderText = "موضوع کار"
                .Columns(3).HeaderText = "شماره نامه"
                .Columns(4).HeaderText = "تاریخ نامه"
                .Columns(5).HeaderText = "تاریخ پیگیرشدن"
                .Columns(6).HeaderText = "مهلت پاسخ"
                .Columns(7).HeaderText = "توضیحات"

            End With

            For i = 0 To DataGridView2.Rows.Count - 1

                ' Row backgrounds are copied from Panel2 and Panel3, so the grid follows whatever
                ' colours those panels are given.
                If DataGridView2.Rows(i).Cells(12).Value = "SA" Then
                    DataGridView2.Rows(i).DefaultCellStyle.BackColor = Panel2.BackColor
                End If
                If DataGridView2.Rows(i).Cells(12).Value = "VA" Then
                    DataGridView2.Rows(i).DefaultCellStyle.BackColor = Panel3.BackColor
                End If

                ' The deadline cell is compared with the label text. When the cell holds text this
                ' is a string comparison, so it orders correctly only if both use the same
                ' zero-padded, year-first form.
                If DataGridView2.Rows(i).Cells(6).Value < lbl_date.Text Then
                    DataGridView2.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    DataGridView2.Item(6, i).Style.BackColor = Label2.BackColor
                    DataGridView2.Item(6, i).Style.ForeColor = Label2.ForeColor
                End If

            Next

        Catch ex2 As Exception
            con.Close()
        End Try

        ' Below 1200 pixels wide, DisplayedCells sizes columns to their content and the grid
        ' scrolls sideways. At 1200 or wider, Fill stretches the columns by the fill weights set
        ' above, which DisplayedCells ignores.
        Try
            If Me.Width < 1200 Then
                DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
                DataGridView2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            Else
                DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                DataGridView2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If
        Catch exFill As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Selects the first installed input layout whose lower-cased name is exactly "persian" or
    ''' "farsi". Names with extra words do not match, and if nothing matches the current input
    ''' language is left as it was.
    ''' </summary>
    Private Sub ChangeToPersian()
        For index As Integer = 0 To InputLanguage.InstalledInputLanguages.Count - 1
            Dim persian As Boolean = False

            Dim inputLangStr As String = InputLanguage.InstalledInputLanguages(index).LayoutName.ToLower()

            If inputLangStr = "persian" OrElse inputLangStr = "farsi" Then
                persian = True
            End If

            If persian = True Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(index)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs only after FormClosing has not been cancelled. It clears the password, shows the login
    ''' form again and then writes the exit row.
    ''' </summary>
    Private Sub main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        login.txt_pass.Text = ""
        login.Visible = True
        save_khorooj()

    End Sub
    ''' <summary>
    ''' Writes the login row. The vorood column gets the date and time from the labels, and the
    ''' khorooj column is reused to hold the client's address text.
    ''' </summary>
    Public Sub save_vorood()
        Try
            Dim strHostName As String = System.Net.Dns.GetHostName()
            ' Only the first address returned for the host name is recorded.
            Dim clientIPs As String = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString()

            Dim con_str As String = connectiondb.con_str

            Dim con_check As New SqlConnection
            Dim query1 As New SqlCommand

            Dim val_computer As String

            val_computer = clientIPs


            con_check.ConnectionString = con_str

            ' Opening and closing con_check tests the server first, so if it cannot be reached the
            ' catch runs before any insert is attempted.
            con_check.Open()
            con_check.Close()

            ' Login and logout rows share this table and are told apart by their contents: a login
            ' row has the timestamp in vorood, while a logout row has "0" in vorood and the
            ' timestamp in khorooj.
            query1.CommandText = "insert into tbl_user_log (user_id,vorood,khorooj) values(@user_id,@vorood,@khorooj) "
            query1.Parameters.Clear()
            query1.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            query1.Parameters.Add("@vorood", SqlDbType.NVarChar).Value = lbl_date.Text + " - " + lbl_time.Text
            query1.Parameters.Add("@khorooj", SqlDbType.NVarChar).Value = "ip: " + val_computer

            ' The insert itself runs on the shared con rather than on con_check.
            connect()
            query1.Connection = con
            con.Open()
            query1.ExecuteNonQuery()

            con.Close()

        Catch ex As Exception

            con.Close()
            ' A failed login log also calls login.update_soft, which save_khorooj does not do on
            ' failure.
            login.update_soft()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the logout row when the form closes. If it fails, the shared connection is closed and
    ''' nothing is shown.
    ''' </summary>
    Public Sub save_khorooj()
        Try


            Dim con_str As String = connectiondb.con_str

            Dim con_check As New SqlConnection
            Dim query1 As New SqlCommand


            con_check.ConnectionString = con_str

            con_check.Open()
            con_check.Close()

            query1.CommandText = "insert into tbl_user_log (user_id,vorood,khorooj) values(@user_id,@vorood,@khorooj) "
            query1.Parameters.Clear()
            query1.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            query1.Parameters.Add("@vorood", SqlDbType.NVarChar).Value = "0"
            query1.Parameters.Add("@khorooj", SqlDbType.NVarChar).Value = lbl_date.Text + " - " + lbl_time.Text

            connect()
            query1.Connection = con
            con.Open()
            query1.ExecuteNonQuery()

            con.Close()

        Catch ex As Exception

            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only the first row of tbl_notification is read, and a vaziyat of 1 opens the notification
    ''' dialog modally. An empty table throws at Rows(0) and ends in the catch, which calls
    ''' update_soft.
    ''' </summary>
    Private Sub notifications_check()
        Try
            Dim ds_notification As New DataSet
            Dim cmd As New SqlCommand
            Dim adp_notification As New SqlDataAdapter
            connect()
            ds_notification.Clear()
            cmd.Parameters.Clear()

            cmd.CommandText = "SELECT vaziyat from tbl_notification"

            cmd.Parameters.Clear()
            cmd.Connection = con
            adp_notification.SelectCommand = cmd
            adp_notification.SelectCommand.Connection = con
            con.Open()
            adp_notification.Fill(ds_notification, "tbl_notification")
            con.Close()
            If ds_notification.Tables(0).Rows(0).Item(0) = 1 Then
                notification.ShowDialog()
            End If
        Catch ex As Exception
            con.Close()
            login.update_soft()
        End Try

    End Sub
    Private Sub main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No sets e.Cancel, so the form stays open and FormClosed does not run; Yes lets
        ' the close continue.
        Select Case MsgBox("آیا مایل به خروج از برنامه هستید؟", MsgBoxStyle.YesNo, "توجه کنید!")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                e.Cancel = True

        End Select
    End Sub
    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_up.Text = login.lbl_up.Text

        Panel_filter.Width = 202
        ' Mono lays the right-to-left tool strip out from the left, under the user's photo; its buttons start past it.
        ToolStrip1.Padding = New Padding(PictureBox1.Right, 0, 1, 0)



        ' timer1_event runs once directly before the timers are started.
        timer1_event()
        timer_chat.Start()
        Timer1.Start()
        Timer_load_data.Start()
        ChangeToPersian()
        chk_dide_nashode.Checked = True
        chk_peygiri.Checked = True
        chk_virayesh.Checked = True
        chk_baz_shode.Checked = True

        ' The work folder and today's reminders are loaded once here, after the boxes above have
        ' built the filter; from now on lbl_con_str.TextChanged reloads on every box change.
        load_data()
        load_yaddasht()
        timer_filter_close.Start()
        Try
            ' Because this dialog is modal, the login log and the notification check wait until
            ' the user closes it.
            peygiri_ersali.ShowDialog()
        Catch ex3 As Exception
            con.Close()
        End Try

        save_vorood()
        notifications_check()

    End Sub
    ''' <summary>
    ''' Shows today's reminders for the logged-in user in DataGridView3, or a single message cell
    ''' when there are none.
    ''' </summary>
    Public Sub load_yaddasht()

        Try
            ' Clearing first removes the placeholder column a previous empty load may have added,
            ' before the grid is bound again.
            DataGridView3.Columns.Clear()
            DataGridView3.Rows.Clear()
        Catch ex As Exception

        End Try

        Try


            Dim ds_yaddasht As New DataSet
            Dim cmd As New SqlCommand
            Dim adp_yaddasht As New SqlDataAdapter
            connect()
            ds_yaddasht.Clear()
            cmd.Parameters.Clear()

            ' Rows match only when date_sabt equals the label text exactly, so reminders must be
            ' stored in the same date format the label shows.
            cmd.CommandText = "SELECT * from tbl_rminder where date_sabt=@date_sabt and user_id=@user_id"

            cmd.Parameters.Clear()

            cmd.Parameters.Add("@date_sabt", SqlDbType.NVarChar).Value = lbl_date.Text.ToString
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString


            cmd.Connection = con
            adp_yaddasht.SelectCommand = cmd
            adp_yaddasht.SelectCommand.Connection = con
            con.Open()
            adp_yaddasht.Fill(ds_yaddasht, "tbl_rminder")
            con.Close()
            DataGridView3.DataSource = ds_yaddasht
            DataGridView3.DataMember = "tbl_rminder"

        Catch ex As Exception
            con.Close()
            login.update_soft()
        End Try

        Try
        With DataGridView3
            ' Only the fourth column stays visible. If the query failed and the grid has fewer
            ' columns, the indexing throws and is ignored here.
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).HeaderText = "یادداشتها و یاد آوری های امروز "
        End With
        Catch exCols As Exception

        End Try

        ' An empty result, or a failed load that left no rows, falls through to this placeholder.
        If DataGridView3.RowCount = 0 Then
            DataGridView3.DataBindings.Clear()
            ' The grid is unbound before Columns.Add and Rows.Add, because DataGridView refuses to
            ' add rows directly while a DataSource is set.
            DataGridView3.DataSource = Nothing
            DataGridView3.AllowUserToAddRows = True
            DataGridView3.Columns.Add("1", "1")
            DataGridView3.Rows.Add(1)
            DataGridView3.Item(0, 0).Value = "یادداشت جدیدی برای امروز ندارید"

            ' With adding turned off again, the user sees only the message row and no blank entry
            ' row.
            DataGridView3.AllowUserToAddRows = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected row's id, sender, receiver and receiver title into labels on main for
    ''' other handlers to read. It uses CurrentRow, so a click with no current row throws and is
    ''' caught.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim x As Integer
            x = Me.DataGridView1.CurrentRow.Index
            lbl_moshakhasat_id.Text = DataGridView1.Item(3, x).Value
            lbl_girande.Text = DataGridView1.Item(8, x).Value
            lbl_ferestande.Text = DataGridView1.Item(6, x).Value
            lbl_onvan.Text = DataGridView1.Item(9, x).Value

        Catch ex As Exception
            con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the letter of the double-clicked row in open_work (a message in payam_view), with its
    ''' buttons enabled by the referral state in column 2, as search does.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim x As Integer = Me.DataGridView1.CurrentRow.Index
            lbl_moshakhasat_id.Text = DataGridView1.Item(3, x).Value
            ' Message rows open payam_view and return early, so open_work's buttons are left
            ' untouched for them.
            If DataGridView1.Item(4, x).Value = "PA" Then
                payam_view.RichTextBox1.Text = DataGridView1.Item(13, x).Value
                payam_view.lbl_id.Text = DataGridView1.Item(12, x).Value
                payam_view.lbl_moshakhasat_id.Text = DataGridView1.Item(3, x).Value
                payam_view.lbl_ferestande.Text = DataGridView1.Item(6, x).Value
                payam_view.lbl_mozoo.Text = Replace(DataGridView1.Item(5, x).Value, "پیام:", "")
                payam_view.Show()
                Exit Sub
            End If
            ' Each branch only sets the listed buttons; codes not listed, such as "PE" or "SA",
            ' leave open_work's buttons as they are.
            Select Case DataGridView1.Item(2, x).Value.ToString
                Case "DN", "BS"
                    open_work.btn_link.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_baygani.Enabled = True
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                Case "VI"
                    open_work.btn_edit.Enabled = True
                    open_work.btn_peygiri.Enabled = False
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                Case "ER", "BA"
                    open_work.btn_save.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_link.Enabled = True
                    open_work.btn_peyvast.Enabled = True
            End Select
            ' The edit button is enabled here only when the user text equals 1 and the row's
            ' column 4 is "SA".
            If login.txt_user.Text = 1 And DataGridView1.Item(4, x).Value = "SA" Then open_work.btn_edit.Enabled = True
            open_work.lbl_moshakhasat_id.Text = DataGridView1.Item(3, x).Value
            open_work.lbl_id.Text = DataGridView1.Item(12, x).Value
            ' The subject becomes both the window title and the name label of open_work.
            open_work.Text = DataGridView1.Item(5, x).Value
            open_work.lbl_name_name.Text = DataGridView1.Item(5, x).Value
            open_work.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the answer window for the follow-up (View_karpooshe_peygiri row: 0 ferestande, 1 semat,
    ''' 2 mozoo, 5 peygiri_date, 6 mohlat_date, 7 tozihate_peygiri, 10 tbl_name_moshakhasat_id,
    ''' 11 id). peygiri_pasokh enables main again when it closes.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        ' Uses CurrentRow like the other grid handlers, and any failure while filling
        ' peygiri_pasokh is silently ignored.
        Try
            Dim k As Integer = DataGridView2.CurrentRow.Index
            lbl_moshakhasat_id.Text = DataGridView2.Item(10, k).Value
            peygiri_pasokh.lbl_id.Text = DataGridView2.Item(11, k).Value
            peygiri_pasokh.lbl_peygiri_konande.Text = DataGridView2.Item(0, k).Value & " - " & DataGridView2.Item(1, k).Value
            peygiri_pasokh.lbl_mozoo.Text = DataGridView2.Item(2, k).Value
            peygiri_pasokh.lbl_date_peygiri.Text = DataGridView2.Item(5, k).Value
            peygiri_pasokh.lbl_mohlat.Text = DataGridView2.Item(6, k).Value
            peygiri_pasokh.RichTextBox_matn.Text = DataGridView2.Item(7, k).Value & ""
            ' main is disabled before the non-modal peygiri_pasokh is shown, so the user cannot
            ' use main while answering.
            Me.Enabled = False
            peygiri_pasokh.Show()
        Catch ex As Exception
        End Try
    End Sub
End Class
