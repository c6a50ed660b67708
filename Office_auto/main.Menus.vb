' Event handlers for the main form's menus, toolbar buttons and timers. Most of them open another
' form as a dialog. A few query SQL Server through the form's con connection after calling
' connect(), opening it just around each Fill. The filter panel loads the user's tags from
' tbl_barchasb, and Button1 fills DataGridView1 from View_filter. The row count then goes into
' lbl_sum_kar, whose change can raise a tray balloon while minimized. Timer_load_data reloads the
' work folder and notes while chk_refresh is checked, and timer_chat polls for unread chat rows.
' The six status boxes build a SQL condition in lbl_con_str, and a change there reloads the grid.
' My.Settings.min decides whether minimizing hides the form into the tray.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Media

Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The enabled state of BtnCreatePaper serves as the permission check here: ersale_name opens
    ''' modally only when that button is enabled, and an access message is shown otherwise. TopMost
    ''' is cleared first so this form does not stay above the dialog.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        If BtnCreatePaper.Enabled = True Then
            Me.TopMost = False
            ersale_name.ShowDialog()
        Else
            MessageBox.Show("دسترسی شما به این قسمت محدود شده است، با مدیر سیستم تماس بگیرید", "دسترسی")
        End If
    End Sub

    ''' <summary>
    ''' Although it is named after PictureBox6, this handles PictureBox2.Click. It shows the filter
    ''' panel with a default range from the first of the month to today. It then fills the tag combo
    ''' with the signed-in user's rows of tbl_barchasb.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Panel_filter.Show()
        ' The first 8 characters of the date label plus "01" give the first day of its month. For
        ' example, "YYYY/MM/17" becomes "YYYY/MM/01", so the default range runs from the start of
        ' the month to today.
        txt_filter_date1.Text = Mid(lbl_date.Text, 1, 8) + "01"
        txt_filter_date2.Text = lbl_date.Text
        Try
            Dim ds As DataSet = New DataSet
            Dim com As SqlCommand = New SqlCommand
            Dim da As SqlDataAdapter = New SqlDataAdapter
            ' The user id is read from the login form's text box, so that form must still hold the
            ' signed-in user's name while main is open.
            Dim user_id As String = login.txt_user.Text

            connect()

            ds.Clear()
            com.Parameters.Clear()
            com.CommandText = "SELECT * From tbl_barchasb where tbl_users_id=@tbl_users_id"
            com.Parameters.Clear()
            ' The id is passed as a parameter rather than spliced into the SQL text.
            com.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = user_id.ToString()
            com.Connection = con

            da.SelectCommand = com
            da.SelectCommand.Connection = con

            ' The connection is open only for the Fill. If Fill throws, the Catch below closes it.
            con.Open()
            da.Fill(ds, "tbl_barchasb")
            con.Close()

            Combo_filter_barchasb.DataSource = ds.Tables("tbl_barchasb")
            Combo_filter_barchasb.DisplayMember = "barchasb"
            Combo_filter_barchasb.ValueMember = "barchasb"
            ' Selecting index 0 and then clearing Text leaves the list bound but the box empty, so
            ' Button1 takes its no-tag branch until the user picks a tag. If the user has no tags,
            ' setting index 0 throws, and the Catch leaves the empty box as it is.
            Combo_filter_barchasb.SelectedIndex = 0
            Combo_filter_barchasb.Text = ""
        Catch ex As Exception
            ' Errors here are dropped silently once the connection is closed.
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the filter. With an empty tag box it matches only on user, type code (Label12) and date
    ''' range. Otherwise it also requires barchasb_onvan to contain the tag text. Timer_load_data is
    ''' stopped first so its tick, which calls load_data, cannot rebind the grid while the query
    ''' runs. If the query fails, the timer stays stopped.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Combo_filter_barchasb.Text = "" Then
            Try
                Timer_load_data.Stop()
                Dim ds As DataSet = New DataSet
                Dim com As SqlCommand = New SqlCommand
                Dim da As SqlDataAdapter = New SqlDataAdapter
                Dim user_id As String = login.txt_user.Text


                connect()

                ds.Clear()
                com.Parameters.Clear()
                ' With Label12 empty, the pattern becomes '%%' and matches every non-null
                ' noe_name, so leaving both type boxes unchecked shows all types. The dates are
                ' compared as NVarChar, so between depends on the date text sorting like the date
                ' itself, as a fixed-width year/month/day form does.
                com.CommandText = "SELECT * From View_filter where tbl_karbar_id=@tbl_karbar_id AND noe_name LIKE'%'+ @noe_name +'%' AND date_name between @date1 and @date2 order by id desc"
                com.Parameters.Clear()
                com.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = user_id.ToString()
                com.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = Label12.Text.ToString()
                com.Parameters.Add("@barchasb_onvan", SqlDbType.NVarChar).Value = Combo_filter_barchasb.Text.ToString()
                com.Parameters.Add("@date1", SqlDbType.NVarChar).Value = txt_filter_date1.Text.ToString()
                com.Parameters.Add("@date2", SqlDbType.NVarChar).Value = txt_filter_date2.Text.ToString()
                com.Connection = con

                da.SelectCommand = com
                da.SelectCommand.Connection = con

                con.Open()
                da.Fill(ds, "View_filter")
                con.Close()

                ' Binding the DataSet with DataMember selects the View_filter table. Writing the
                ' row count into lbl_sum_kar fires lbl_sum_kar_TextChanged.
                DataGridView1.DataSource = ds
                DataGridView1.DataMember = "View_filter"
                lbl_sum_kar.Text = DataGridView1.RowCount
                ' The grid formatting is applied again after every rebinding.
                format_data_grid_view()
                Timer_load_data.Start()
            Catch ex As Exception
                ' The "3" prefix tags the message as coming from this query.
                MessageBox.Show("3" + ex.Message)
                con.Close()
            End Try
        Else
            Try
                Timer_load_data.Stop()
                Dim ds As DataSet = New DataSet
                Dim com As SqlCommand = New SqlCommand
                Dim da As SqlDataAdapter = New SqlDataAdapter
                Dim user_id As String = login.txt_user.Text


                connect()

                ds.Clear()
                com.Parameters.Clear()
                ' This query is the same as the other branch plus a partial match on the tag. A
                ' tag such as "ab" therefore also returns rows tagged "abc".
                com.CommandText = "SELECT * From View_filter where tbl_karbar_id=@tbl_karbar_id AND noe_name LIKE'%'+ @noe_name +'%' AND barchasb_onvan like '%' + @barchasb_onvan + '%' and date_name between @date1 and @date2 order by id desc"
                com.Parameters.Clear()
                com.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = user_id.ToString()
                com.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = Label12.Text.ToString()
                com.Parameters.Add("@barchasb_onvan", SqlDbType.NVarChar).Value = Combo_filter_barchasb.Text.ToString()
                com.Parameters.Add("@date1", SqlDbType.NVarChar).Value = txt_filter_date1.Text.ToString()
                com.Parameters.Add("@date2", SqlDbType.NVarChar).Value = txt_filter_date2.Text.ToString()
                com.Connection = con

                da.SelectCommand = com
                da.SelectCommand.Connection = con

                con.Open()
                da.Fill(ds, "View_filter")
                con.Close()

                DataGridView1.DataSource = ds
                DataGridView1.DataMember = "View_filter"
                lbl_sum_kar.Text = DataGridView1.RowCount
                format_data_grid_view()
                Timer_load_data.Start()
            Catch ex As Exception
                MessageBox.Show("3" + ex.Message)
                con.Close()
            End Try
        End If
    End Sub

    Private Sub timer_filter_close_Tick(sender As Object, e As EventArgs) Handles timer_filter_close.Tick
    End Sub

    ''' <summary>
    ''' Turns auto-refresh back on. It reloads the work folder and the notes once, then swaps this
    ''' button for a checked chk_refresh. Setting Checked to True raises chk_refresh_CheckedChanged,
    ''' but that handler acts only on False, so nothing is undone.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_refresh.Click
        load_data()
        load_yaddasht()
        btn_refresh.Visible = False
        chk_refresh.Visible = True
        chk_refresh.Checked = True
    End Sub

    ''' <summary>
    ''' Stopping the timer at the start and restarting it at the end measures the next interval from
    ''' when loading finished. It also keeps a slow load from overlapping the next tick. An
    ''' exception leaves the timer stopped. When chk_refresh is unchecked, a tick only restarts the
    ''' timer.
    ''' </summary>
    Private Sub Timer_load_data_Tick(sender As Object, e As EventArgs) Handles Timer_load_data.Tick
        Try
            Timer_load_data.Stop()
            If chk_refresh.Checked = True Then
                load_data()
                load_yaddasht()
            End If
            Timer_load_data.Start()
        Catch ex As Exception
            Timer_load_data.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Sorting the grid is followed by format_data_grid_view every time.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        format_data_grid_view()
    End Sub

    ''' <summary>
    ''' Runs on every change to the work count, including counts written by a filter. For the
    ''' comparison the label text is converted to a number, so it must hold a numeric string. The
    ''' beep and balloon appear only while minimized. The balloon reports lbl_karbar, this count and
    ''' DataGridView2's row count.
    ''' </summary>
    Private Sub lbl_sum_kar_TextChanged(sender As Object, e As EventArgs) Handles lbl_sum_kar.TextChanged
        If lbl_sum_kar.Text <> 0 Then
            If WindowState = FormWindowState.Minimized Then
                Beep()
                NotifyIcon1.Visible = True
                NotifyIcon1.Icon = Me.Icon
                NotifyIcon1.Text = "اتوماسیون اداری نگاه"
                NotifyIcon1.BalloonTipTitle = "اتوماسیون اداری نگاه"
                NotifyIcon1.BalloonTipText = Environment.NewLine + "در کار پوشه " + lbl_karbar.Text + " رویداد جدیدی وجود دارد" + Environment.NewLine + Environment.NewLine + "تعداد کار های موجود در کارپوشه " + lbl_sum_kar.Text + " عدد میباشد" + Environment.NewLine + "تعداد پیگیری های موجود در کارپوشه " + CStr(DataGridView2.RowCount) + " عدد میباشد"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(2000000)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles a single MouseClick. It reverses main_Resize's tray hiding by
    ''' making the form visible, maximizing it whatever its size before, and removing the tray icon.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        Me.Visible = True
        WindowState = FormWindowState.Maximized
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' min = 0 is the taskbar mode: main_Resize then leaves minimizing to Windows. Save keeps the
    ''' choice for later runs.
    ''' </summary>
    Private Sub کمینهدرتاسکبارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کمینهدرتاسکبارToolStripMenuItem.Click
        My.Settings.min = 0
        My.Settings.Save()
        MessageBox.Show("نرم افزار در نوار وظیفه کمینه خواهد شد")
    End Sub

    ''' <summary>
    ''' min = 1 is the tray mode that main_Resize checks for. BtnTaskBar sets the same value.
    ''' </summary>
    Private Sub کمینهدرنوتیفیکشنبارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کمینهدرنوتیفیکشنبارToolStripMenuItem.Click
        My.Settings.min = 1
        My.Settings.Save()
        MessageBox.Show("نرم افزار در نوار اطلاع رسانی (کنار ساعت ویندوز) کمینه خواهد شد")
    End Sub

    ''' <summary>
    ''' Handles SizeChanged, so it also runs when the window is minimized. In tray mode, minimizing
    ''' hides the form and shows the tray icon with a brief balloon, and a click on the icon
    ''' restores the form. In taskbar mode only the grid formatting runs.
    ''' </summary>
    Private Sub main_Resize(sender As Object, e As EventArgs) Handles Me.SizeChanged
        format_data_grid_view()
        If My.Settings.min = 1 Then
            If WindowState = FormWindowState.Minimized Then
                ' Hide also removes the taskbar button, which leaves the tray icon as the way
                ' back.
                Me.Hide()
                NotifyIcon1.Visible = True
                NotifyIcon1.Icon = Me.Icon
                NotifyIcon1.Text = "اتوماسیون اداری zennetra"
                NotifyIcon1.BalloonTipTitle = "اتوماسیون اداری zennetra"
                NotifyIcon1.BalloonTipText = "نرم افزار اینجا کمینه شد"
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(700)
            Else
                format_data_grid_view()
            End If
        End If
    End Sub


    Private Sub کارکردپرسنلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کارکردپرسنلToolStripMenuItem.Click
        karkard.ShowDialog()
    End Sub

    Private Sub تالارگفتگوToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تالارگفتگوToolStripMenuItem.Click
        ' Process.Start with a web address hands it to the shell, which opens the default browser.
        System.Diagnostics.Process.Start("https://Jallemex.example/forum")
    End Sub

    Private Sub لیستگروههاوسمتهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles لیستگروههاوسمتهاToolStripMenuItem.Click
        group_post.ShowDialog()
    End Sub

    Private Sub لیستنامههایفاقدبرچسبToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles لیستنامههایفاقدبرچسبToolStripMenuItem.Click
        ' ShowDialog blocks until the dialog closes, so the Focus call after it runs on a closed
        ' form. The same pairing appears in the other dialog handlers below.
        barchasb_nakhorde.ShowDialog()
        barchasb_nakhorde.Focus()
    End Sub

    Private Sub دفترچهیادداشتویادآورهایروزانهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دفترچهیادداشتویادآورهایروزانهToolStripMenuItem.Click
        yaddasht.ShowDialog()
        yaddasht.Focus()
    End Sub

    Private Sub دربارهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دربارهToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    Private Sub دفترتلفنToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دفترتلفنToolStripMenuItem.Click
        phone_book.ShowDialog()
        phone_book.Focus()
    End Sub

    ''' <summary>
    ''' Label10 acts as the close control of the filter panel.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Panel_filter.Hide()
    End Sub

    ''' <summary>
    ''' CheckBox1 and CheckBox2 form a pair that allows at most one checked box, and Button1 places
    ''' their code into the noe_name LIKE. Suppose CheckBox2 is checked and the user checks
    ''' CheckBox1. Unchecking CheckBox2 raises its handler, which clears Label12, and only then does
    ''' this handler set "VA". Setting the code first would let the other handler wipe it.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            Label12.Text = "VA"
        Else
            Label12.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This mirrors CheckBox1: it sets "SA", and the same order keeps the code from being cleared.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
            Label12.Text = "SA"
        Else
            Label12.Text = ""
        End If
    End Sub

    Private Sub پیامهایارسالشدهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles پیامهایارسالشدهToolStripMenuItem.Click
        payam_ersal_shode.ShowDialog()
        payam_ersal_shode.Focus()
    End Sub

    Private Sub آییننگارشToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles آییننگارشToolStripMenuItem.Click
        ' The guide PDF is expected beside the executable and is opened with whatever program the
        ' shell associates with it.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\negaresh.pdf")
    End Sub
    Private Sub لیستورودوخروجپرسنلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles لیستورودوخروجپرسنلToolStripMenuItem.Click
        login_list.ShowDialog()
        login_list.Focus()
    End Sub

    Private Sub چاپکارپوشهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپکارپوشهToolStripMenuItem.Click
        ' rep_header is set to a title containing lbl_karbar's text before the print form opens.
        ' BtnPrintKar does the same.
        My.Settings.rep_header = "لیست نامه های کارپوشه ی " + lbl_karbar.Text
        chap_karpooshe.ShowDialog()
        chap_karpooshe.Focus()
    End Sub

    Private Sub ارسالیادداشتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ارسالیادداشتToolStripMenuItem.Click
        yaddasht_send.ShowDialog()
        yaddasht_send.Focus()
    End Sub

    Private Sub گفتگویآنلاینToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles گفتگویآنلاینToolStripMenuItem.Click
        chat.ShowDialog()
        chat.Focus()
    End Sub

    ''' <summary>
    ''' Looks for unread rows (vaziyat = '0') in tbl_chat whose gi is the signed-in user. If chat is
    ''' closed, it opens chat modally for the sender. If chat is already open, lbl_chat_vaziyat is
    ''' shown and switches between yellow and red on each call, which makes it blink at timer_chat's
    ''' interval. With no unread rows, the label is hidden.
    ''' </summary>
    Sub check_chat() 'check for new chat messages
        Try

            Dim ds As DataSet = New DataSet
            Dim com As SqlCommand = New SqlCommand
            Dim da As SqlDataAdapter = New SqlDataAdapter
            connect()
            ds.Clear()
            com.Parameters.Clear()
            com.CommandText = "SELECT * From tbl_chat where (gi=@gi) and (vaziyat='0')"
            com.Parameters.Clear()
            com.Parameters.Add("@gi", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString()
            com.Connection = con
            da.SelectCommand = com
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_chat")
            con.Close()

            ' Tables(0) is tbl_chat, the only table filled here.
            If ds.Tables(0).Rows.Count > 0 Then 'check count records

                If chat.Visible = False Then 'check is open chat
                    ' Column index 1 of SELECT * is used as the sender id, so this depends on the
                    ' column order of tbl_chat. Only the first unread row is used.
                    chat.lbl_user_id.Text = ds.Tables(0).Rows(0)(1)
                    chat.load_image()
                    ' This call blocks inside timer_chat's tick until the chat closes. Timer ticks
                    ' still arrive during the modal loop, and with chat visible they take the
                    ' blinking branch.
                    chat.ShowDialog()
                    chat.txt_me.Focus()
                Else 'is open chat
                    lbl_chat_vaziyat.Visible = True
                    'change color new message
                    If lbl_chat_vaziyat.BackColor = Color.Yellow Then
                        lbl_chat_vaziyat.BackColor = Color.Red
                    Else
                        lbl_chat_vaziyat.BackColor = Color.Yellow
                    End If
                End If

            Else
                lbl_chat_vaziyat.Visible = False
            End If
        Catch ex As Exception
            ' This runs from timer_chat, so a lasting error shows a message box on every tick.
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub timer_chat_Tick(sender As Object, e As EventArgs) Handles timer_chat.Tick
        check_chat()
    End Sub

    Private Sub تعیینجانشینToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعیینجانشینToolStripMenuItem.Click
        janeshin.ShowDialog()
        janeshin.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the work folder's status filter (put into load_data's and chap_karpooshe's query)
    ''' from the six boxes; '' and SA rows are always shown.
    ''' </summary>
    Private Sub chk_vaziyat_CheckedChanged(sender As Object, e As EventArgs) Handles chk_dide_nashode.CheckedChanged, chk_baz_shode.CheckedChanged, chk_virayesh.CheckedChanged, chk_baygani.CheckedChanged, chk_ersal.CheckedChanged, chk_peygiri.CheckedChanged
        ' Each checked box adds an OR term built only from fixed literals. For example, with only
        ' chk_baz_shode and chk_ersal checked the result is "vaziyat = N'' or vaziyat = N'SA' or
        ' vaziyat = N'BS' or vaziyat = N'ER'".
        Dim con_str As String = "vaziyat = N'' or vaziyat = N'SA'"
        If chk_dide_nashode.Checked Then con_str &= " or vaziyat = N'DN'"
        If chk_baz_shode.Checked Then con_str &= " or vaziyat = N'BS'"
        If chk_virayesh.Checked Then con_str &= " or vaziyat = N'VI'"
        If chk_baygani.Checked Then con_str &= " or vaziyat = N'BA'"
        If chk_ersal.Checked Then con_str &= " or vaziyat = N'ER'"
        If chk_peygiri.Checked Then con_str &= " or vaziyat = N'PE'"
        ' lbl_con_str_TextChanged fires only when the text actually differs from before.
        lbl_con_str.Text = con_str
    End Sub

    ''' <summary>
    ''' Reloads the grid on a filter change. Until main_Load's first load_data binds the grid, the
    ''' box changes made in main_Load only build the filter.
    ''' </summary>
    Private Sub lbl_con_str_TextChanged(sender As Object, e As EventArgs) Handles lbl_con_str.TextChanged
        If DataGridView1.DataSource IsNot Nothing Then load_data()
    End Sub

    ''' <summary>
    ''' Only unchecking is handled here: it swaps the box for btn_refresh, and clicking that button
    ''' turns auto-refresh back on.
    ''' </summary>
    Private Sub chk_refresh_CheckedChanged(sender As Object, e As EventArgs) Handles chk_refresh.CheckedChanged
        If chk_refresh.Checked = False Then
            btn_refresh.Visible = True
            chk_refresh.Visible = False
        End If
    End Sub

    Private Sub ارجاعاتارسالشدهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ارجاعاتارسالشدهToolStripMenuItem.Click
        rep_list_erjaat.ShowDialog()
        rep_list_erjaat.Focus()
    End Sub

    ''' <summary>
    ''' PerformClick runs Button2_Click, so this menu item and btn_refresh behave identically.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        btn_refresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Show is modeless, so main stays usable and Focus brings the message form to the front.
    ''' </summary>
    Private Sub BtnSendMsg_Click(sender As Object, e As EventArgs) Handles BtnSendMsg.Click, ارسالپیامToolStripMenuItem.Click, PictureBox5.Click
        ersal_payam.Show()
        ersal_payam.Focus()
    End Sub

    Private Sub BtnPrintKar_Click(sender As Object, e As EventArgs) Handles BtnPrintKar.Click
        My.Settings.rep_header = "لیست نامه های کارپوشه ی " + lbl_karbar.Text
        chap_karpooshe.ShowDialog()
        chap_karpooshe.Focus()
    End Sub

    Private Sub BtnSrchPapr_Click(sender As Object, e As EventArgs) Handles BtnSrchPapr.Click, جستجویسریعنامهToolStripMenuItem.Click
        search.ShowDialog()
        search.Focus()
    End Sub

    Private Sub BtnNoMarked_Click(sender As Object, e As EventArgs) Handles BtnNoMarked.Click
        barchasb_nakhorde.ShowDialog()
        barchasb_nakhorde.Focus()
    End Sub

    Private Sub BtnMarked_Click(sender As Object, e As EventArgs) Handles BtnMarked.Click, جستجویبرچسبخوردههاToolStripMenuItem.Click
        barchasb.ShowDialog()
        barchasb.Focus()
    End Sub

    Private Sub BtnSentE_Click(sender As Object, e As EventArgs) Handles BtnSentE.Click
        rep_list_erjaat.ShowDialog()
        rep_list_erjaat.Focus()
    End Sub

    ''' <summary>
    ''' Any exception from showing peygiri_ersali is ignored.
    ''' </summary>
    Private Sub BtnSentP_Click(sender As Object, e As EventArgs) Handles BtnSentP.Click, پیگیریهایارسالشدهToolStripMenuItem.Click
        Try
            peygiri_ersali.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnDoneP_Click(sender As Object, e As EventArgs) Handles BtnDoneP.Click, گزارشکارهایتاخیریToolStripMenuItem.Click
        peygiri_eghdam_shode.ShowDialog()
    End Sub

    Private Sub BtnSentMsg_Click(sender As Object, e As EventArgs) Handles BtnSentMsg.Click
        payam_ersal_shode.ShowDialog()
        payam_ersal_shode.Focus()
    End Sub

    Private Sub BtnKarkerd_Click(sender As Object, e As EventArgs) Handles BtnKarkerd.Click
        karkard.ShowDialog()
    End Sub

    Private Sub BtnGrups_Click(sender As Object, e As EventArgs) Handles BtnGrups.Click
        group_post.ShowDialog()
    End Sub

    Private Sub BtnInOut_Click(sender As Object, e As EventArgs) Handles BtnInOut.Click
        login_list.ShowDialog()
        login_list.Focus()
    End Sub

    Private Sub BtnRmindr_Click(sender As Object, e As EventArgs) Handles BtnRmindr.Click
        yaddasht.ShowDialog()
        yaddasht.Focus()
    End Sub

    Private Sub BtnSndRmind_Click(sender As Object, e As EventArgs) Handles BtnSndRmind.Click
        yaddasht_send.ShowDialog()
        yaddasht_send.Focus()
    End Sub

    Private Sub BtnOnlineCht_Click(sender As Object, e As EventArgs) Handles BtnOnlineCht.Click
        chat.ShowDialog()
        chat.Focus()
    End Sub

    Private Sub BtnPhoneBook_Click(sender As Object, e As EventArgs) Handles BtnPhoneBook.Click
        phone_book.ShowDialog()
        phone_book.Focus()
    End Sub

    Private Sub BtnMarks_Click(sender As Object, e As EventArgs) Handles BtnMarks.Click, مدیریتبرچسبهاToolStripMenuItem.Click
        set_links.ShowDialog()
        set_links.Focus()
    End Sub

    Private Sub BtnBeginInfo_Click(sender As Object, e As EventArgs) Handles BtnBeginInfo.Click, تعییناطلاعاتپایهToolStripMenuItem.Click
        base_data.ShowDialog()
        base_data.Focus()
    End Sub

    ''' <summary>
    ''' Despite its name, this sets tray mode (min = 1), while BtnNavigation sets taskbar mode.
    ''' </summary>
    Private Sub BtnTaskBar_Click(sender As Object, e As EventArgs) Handles BtnTaskBar.Click
        My.Settings.min = 1
        My.Settings.Save()
        MessageBox.Show("نرم افزار در نوار اطلاع رسانی (کنار ساعت ویندوز) کمینه خواهد شد")
    End Sub

    Private Sub BtnNavigation_Click(sender As Object, e As EventArgs) Handles BtnNavigation.Click
        My.Settings.min = 0
        My.Settings.Save()
        MessageBox.Show("نرم افزار در نوار وظیفه کمینه خواهد شد")
    End Sub

    Private Sub BtnChekBoxHide_Click(sender As Object, e As EventArgs) Handles BtnChekBoxHide.Click
        Panel_filter.Visible = Not Panel_filter.Visible
    End Sub

    ''' <summary>
    ''' Despite its name, this handles CellDoubleClick on the notes grid.
    ''' </summary>
    Private Sub DataGridView3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        yaddasht.ShowDialog()
        yaddasht.Focus()
    End Sub

    Private Sub BtnUsers1_Click(sender As Object, e As EventArgs) Handles BtnUsers1.Click, مدیریتکاربرانToolStripMenuItem.Click
        user_manage.ShowDialog()
        user_manage.Focus()
    End Sub

    Private Sub BtnChangePass1_Click(sender As Object, e As EventArgs) Handles BtnChangePass1.Click, تغییررمزورودToolStripMenuItem.Click
        change_password.ShowDialog()
    End Sub

    Private Sub BtnJaneshin1_Click(sender As Object, e As EventArgs) Handles BtnJaneshin.Click
        janeshin.ShowDialog()
        janeshin.Focus()
    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles BtnBackup1.Click

    End Sub

    Private Sub تهیهپشتیبانToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تهیهپشتیبانToolStripMenuItem.Click, تهیهنسخهپشتیبانToolStripMenuItem.Click
        backup_restore.ShowDialog()
    End Sub

    ''' <summary>
    ''' Restores office_auto from a chosen .BCK file. If the file dialog is cancelled, nothing
    ''' happens.
    ''' </summary>
    Private Sub بازیابیاطلاعاتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BtnRestore.Click, بازسازیاطلاعاتToolStripMenuItem.Click
        Dim open As New OpenFileDialog
        Dim add As String
        open.Title = "انتخاب فایل پشتیبان"
        open.DefaultExt = "bck"
        open.Filter = "BackUp files (*.BCK)|*.BCK"
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            add = open.FileName
            Dim cmd As SqlCommand
            cmd = New SqlCommand
            ' The connection goes to master on the server typed on the login form, using Windows
            ' authentication. A database cannot be restored while the session is using it.
            cmd.Connection = New SqlConnection("DATA Source=" + login.txt_server_address.Text + ";Database=Master;Integrated Security=True;")
            ' SINGLE_USER with ROLLBACK IMMEDIATE disconnects other sessions and rolls back their
            ' open work. REPLACE then overwrites the database even if it does not match the
            ' backup, and MULTI_USER reopens it. The path is read by the SQL Server service, so
            ' the file must be reachable from the server machine.
            cmd.CommandText = "ALTER DATABASE office_auto SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE office_auto  FROM DISK= @path with REPLACE;ALTER DATABASE office_auto SET MULTI_USER"

            Try
                cmd.Parameters.Add("@path", SqlDbType.NVarChar).Value = add.ToString()
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                MessageBox.Show("بازسازی اطلاعات موفقیت آمیز بود،به صورت خودکار از برنامه خارج می گردید")
            Catch ex As Exception
                con.Close()
                MessageBox.Show(ex.Message)
            Finally
                cmd.Connection.Close()
            End Try
            ' login is disposed after every attempt once a file was chosen, whether the restore
            ' succeeded or not.
            [login].Dispose()
        End If
    End Sub

    Private Sub بهروزرسانینرمافزارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بهروزرسانینرمافزارToolStripMenuItem.Click, آپدیتToolStripMenuItem.Click
        Dim p As New Process
        ' Starting a process whose file name is a web address opens it in the default browser
        ' through the shell.
        p.StartInfo.FileName = "https://officeauto.Jallemex.example/"
        p.Start()
    End Sub

    Private Sub آییننگارشمکاتباتاداریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles آییننگارشمکاتباتاداریToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\negaresh.pdf")
    End Sub

    Private Sub سایرمحصولاتToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles سایرمحصولاتToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("https://Jallemex.example/")
    End Sub

    Private Sub دربارهنرمافزارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دربارهنرمافزارToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike PictureBox4, this opens ersale_name modelessly and stops both timers so no reload
    ''' runs while it is open. This handler does not restart them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles BtnCreatePaper.Click, ایجادنامهصادرهToolStripMenuItem.Click
        Me.TopMost = False
        ersale_name.Show()
        Timer_load_data.Stop()
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Minimizing main passes through main_Resize, so in tray mode the form is hidden while
    ''' name_varede is open. Both timers are stopped here as well.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles BtnSavePaper.Click, ثبتنامهواردهToolStripMenuItem.Click, PictureBox3.Click
        name_varede.Show()
        Me.WindowState = FormWindowState.Minimized
        Timer_load_data.Stop()
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Sign-out: main_FormClosed clears the password and shows login again (only when the user
    ''' confirms the close).
    ''' </summary>
    Private Sub BtnLogOff1_Click(sender As Object, e As EventArgs) Handles BtnLogOff1.Click, خروجکاربرToolStripMenuItem.Click, خروجکاربرToolStripMenuItem1.Click
        Me.Close()
    End Sub
End Class
