''' <summary>
''' Registers letters of type "VA" in tbl_name_moshakhasat, attaches files to them in
''' tbl_name_zamime and refers them to users in tbl_name_erja. The save button first looks for a
''' letter with the same number and date. sabt_name then numbers the letter through make_sh_name,
''' inserts it, binds the new row's id into lbl_moshakhasat_id and refers the letter back to the
''' current user with status "SA". That label is the key for the later steps: load_data lists
''' attachments by it, the add-file and delete buttons change attachments under it, and
''' btn_erja_Click replaces the letter's referrals with "DN" rows for the recipients in
''' DataGridView2. All database work goes through the one shared connection CON, which connect
''' resets before each use.
''' </summary>
Public Class name_varede

    ''' <summary>
    ''' Mouse position inside Label8 at the last move event; Label8_MouseMove uses it as the grab
    ''' point while the title label is dragged.
    ''' </summary>
    Private mPrevPos As Point = Nothing
    ''' <summary>
    ''' One connection used by all database methods; each opens it around its query and closes it
    ''' after, and connect closes it again before each use, so a connection left open by a failed
    ''' query is closed by the next one.
    ''' </summary>
    Dim CON As New SqlClient.SqlConnection
    ''' <summary>
    ''' Five-digit letter number computed by make_sh_name and read by sabt_name, as sh_dabir_khane,
    ''' right after.
    ''' </summary>
    Private sh_nam As String
    Private Sub connect()
        ' The connection is closed first because SqlConnection refuses a new ConnectionString
        ' while it is open; closing a connection that is already closed does nothing.
        CON.Close()
        CON.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' ساخت شماره نامه!
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub make_sh_name()
        ' An error is shown and empties sh_nam, so sabt_name stores no letter with an earlier
        ' letter's number.
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            ' The first four characters of main's date label are taken as the year whose "VA"
            ' letters are counted below.
            Dim year As String = Microsoft.VisualBasic.Mid(main.lbl_date.Text, 1, 4)
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            ' The LIKE pattern matches any date_dabir_khane that contains the year text anywhere,
            ' and noe_name limits the count to "VA" letters.
            cmd.CommandText = "SELECT * From tbl_name_moshakhasat where date_dabir_khane like '%'+ @date_dabir_khane +'%' and noe_name='VA'"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@date_dabir_khane", SqlDbType.NVarChar).Value = year.ToString
            cmd.Connection = CON
            da.SelectCommand = cmd
            da.SelectCommand.Connection = CON
            CON.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            CON.Close()
            BindingSource1.DataSource = ds
            BindingSource1.DataMember = "tbl_name_moshakhasat"
            ' The number is the count of matching rows plus one, padded by adding 100000. With 41
            ' letters found, max is 100042 and the text becomes "00042"; with none found it is
            ' "00001". Counts up to 99,998 give five digits; a count of 99,999 gives 200000 and so
            ' "00000".
            Dim max As Integer = 100000 + BindingSource1.Count + 1
            ' Mid takes five characters from position 2, dropping the leading 1 whose only role is
            ' to keep the zeros in front.
            Dim str As String = Microsoft.VisualBasic.Mid(max, 2, 5)
            sh_nam = str
        Catch ex As Exception
            sh_nam = Nothing
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try

    End Sub
    ''' <summary>
    ''' هدف ازبارگذاری اطلاعات دراین تابع فقط بارگذاری ضمایم که همان متن نامه هستش، میباشد
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub load_data()
        ' Lists the attachments of the letter whose id is in lbl_moshakhasat_id, selecting id,
        ' owner id, type and name but not the file bytes. Any error leaves the grid as it was and
        ' shows no message.
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim id_name As String = lbl_moshakhasat_id.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id_name.ToString
            cmd.Connection = CON
            da.SelectCommand = cmd
            da.SelectCommand.Connection = CON
            CON.Open()
            da.Fill(ds, "tbl_name_zamime")
            CON.Close()

            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_name_zamime"
            With DataGridView1
                ' The two id columns are hidden but kept, because the cell-click handler reads
                ' column 0 to know which attachment the delete button removes.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "نوع فایل"
                .Columns(3).HeaderText = "نام فایل"
            End With
        Catch ex As Exception

        End Try
    End Sub
 
    Private Sub name_varede_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing restores main to maximized and restarts its two timers; the referral and exit
        ' buttons both end by calling Close, so they pass through here.
        main.WindowState = FormWindowState.Maximized
        main.Timer_load_data.Start()
        main.Timer1.Start()
    End Sub

    Private Sub name_varede_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' txt_date starts with main's date and is what the duplicate check and the letter's
        ' date_name use, unless the Persian calendar changes it.
        Me.Icon = main.Icon
        txt_date.Text = main.lbl_date.Text
        load_auto_complete()
    End Sub

    ''' <summary>
    ''' مشخص کردن فایل برای باز کردن وبرای حذف فایل ها 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Takes the id from column 0 of the current row, not from the clicked cell, and enables
        ' the delete button; a failure, such as when there is no current row, is ignored.
        Try
            Dim selected As Integer
            selected = DataGridView1.CurrentRow.Index
            lbl_peyvast_id.Text = DataGridView1.Item(0, selected).Value
            Button2.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' آوردن شماره یکتا!
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub load_moshakhasat_id()
        ' Re-reads the letter whose id is in lbl_moshakhasat_id and rebinds both labels to that
        ' row; the label's text is the query key and is then rewritten through the new binding.
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim id As String = lbl_moshakhasat_id.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT top 1 id,user_id,sh_dabir_khane From tbl_name_moshakhasat where id=@id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = id.ToString
            cmd.Connection = CON
            da.SelectCommand = cmd
            da.SelectCommand.Connection = CON
            CON.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            CON.Close()
            BindingSource2.DataSource = ds
            BindingSource2.DataMember = "tbl_name_moshakhasat"
            ' Existing bindings are cleared first because adding a second binding to the same Text
            ' property throws; this lets this method and sabt_name bind the labels more than once.
            lbl_sh_sabt.DataBindings.Clear()
            lbl_moshakhasat_id.DataBindings.Clear()
            lbl_sh_sabt.DataBindings.Add("text", BindingSource2, "sh_dabir_khane")
            lbl_moshakhasat_id.DataBindings.Add("text", BindingSource2, "id")
        Catch ex As Exception
            MessageBox.Show("مرکز ارتباط مجاز یافت نشد", msg_str.title_msg_buzz)
            MessageBox.Show(ex.Message)
            CON.Close()
        End Try
    End Sub
    ''' <summary>
    ''' ثبت نامه 
    ''' و
    ''' ثبت ارجاع گیرنده نامه
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub sabt_name()
        make_sh_name()
        ' Registration is refused when the subject is empty.
        If txt_mozoo.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
            Exit Sub
        End If
        ' Declared outside the Try so the lookup in the next block can read the id produced by the
        ' insert.
        Dim new_id As Object = Nothing
        Try
            Dim moddir_id As String = login.txt_user.Text
            Dim date_name As String = txt_date.Text
            Dim mozoo As String = txt_mozoo.Text
            Dim ferestande As String = txt_ferestande.Text
            Dim ferestande_onvan As String = txt_ferestande_onvan.Text
            Dim girande_id As String = lbl_girande_id.Text
            Dim girande_name As String = lbl_girande_name.Text
            Dim girande_onvan As String = lbl_girande_onvan.Text
            Dim sh_name As String = txt_sh_name.Text
            Dim sh_dabir_khane As String = sh_nam
            Dim date_dabir_khane As String = main.lbl_date.Text
            Dim noe_name As String = "VA"
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter

            ' The INSERT and SELECT SCOPE_IDENTITY run as one batch, so ExecuteScalar returns the
            ' identity generated by this insert and not one from another session.
            cmd.CommandText = "INSERT into tbl_name_moshakhasat (user_id,mozoo,ferestande,ferestande_id,ferestande_onvan,girande,girande_onvan,sh_name,date_name,sh_dabir_khane,date_dabir_khane,noe_name) values (@user_id,@mozoo,@ferestande,@ferestande_id,@ferestande_onvan,@girande,@girande_onvan,@sh_name,@date_name,@sh_dabir_khane,@date_dabir_khane,@noe_name); SELECT SCOPE_IDENTITY()"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = moddir_id.ToString
            cmd.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = mozoo.ToString
            cmd.Parameters.Add("@ferestande", SqlDbType.NVarChar).Value = ferestande.ToString
            cmd.Parameters.Add("@ferestande_id", SqlDbType.NVarChar).Value = girande_id.ToString
            cmd.Parameters.Add("@ferestande_onvan", SqlDbType.NVarChar).Value = ferestande_onvan.ToString
            cmd.Parameters.Add("@girande", SqlDbType.NVarChar).Value = girande_name.ToString
            cmd.Parameters.Add("@girande_onvan", SqlDbType.NVarChar).Value = girande_onvan.ToString
            cmd.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = sh_name.ToString
            cmd.Parameters.Add("@date_name", SqlDbType.NVarChar).Value = date_name.ToString
            cmd.Parameters.Add("@sh_dabir_khane", SqlDbType.NVarChar).Value = sh_dabir_khane.ToString
            cmd.Parameters.Add("@date_dabir_khane", SqlDbType.NVarChar).Value = date_dabir_khane.ToString
            cmd.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = noe_name.ToString
            connect()
            cmd.Connection = CON
            CON.Open()
            new_id = cmd.ExecuteScalar()
            CON.Close()
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            MessageBox.Show(ex.Message)
            CON.Close()
            ' After a failed insert the method stops here, so no buttons change and no referral is
            ' written.
            Exit Sub
        End Try
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim moddir_id As String = login.txt_user.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            ' The row is looked up by the id returned from the insert above. Its id becomes
            ' lbl_moshakhasat_id, which attachments and referrals use from here on.
            cmd.CommandText = "SELECT top 1 id,user_id,sh_dabir_khane From tbl_name_moshakhasat where id=@id and user_id=@user_id order by id DESC"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = moddir_id.ToString
            ' Convert.ToString turns the Decimal returned by SCOPE_IDENTITY into plain text, such
            ' as "57", for the NVarChar parameter.
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = Convert.ToString(new_id)
            cmd.Connection = CON
            da.SelectCommand = cmd
            da.SelectCommand.Connection = CON
            CON.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            CON.Close()
            BindingSource2.DataSource = ds
            BindingSource2.DataMember = "tbl_name_moshakhasat"
            lbl_sh_sabt.DataBindings.Clear()
            lbl_moshakhasat_id.DataBindings.Clear()
            lbl_sh_sabt.DataBindings.Add("text", BindingSource2, "sh_dabir_khane")
            lbl_moshakhasat_id.DataBindings.Add("text", BindingSource2, "id")
        Catch ex As Exception
            MessageBox.Show("مرکز ارتباط مجاز یافت نشد", msg_str.title_msg_buzz)
            MessageBox.Show(ex.Message)
        End Try
        ' Once the letter exists, saving is disabled and scanning and referral are enabled, so
        ' this form does not insert the same letter again through the save button.
        btn_sabt.Enabled = False
        btn_tasvir.Enabled = True
        btn_erja.Enabled = True
        MessageBox.Show("نامه با موفقیت ثبت شد،متن نامه را ضمیمه کرده و سپس به کارپوشه ی گیرنده ارجاع بزنید", msg_str.title_msg_info)
        btn_add_file.PerformClick()
        btn_tasvir.Text = "اسکن تصویر"
        btn_add_file.Enabled = True
        main.load_data()
        Try
            ' The id is read from the label that the binding above has just filled, so this step
            ' depends on that lookup; the current user is both the receiver and the giver of this
            ' referral.
            Dim id As String = lbl_moshakhasat_id.Text
            Dim moddir_id As String = login.txt_user.Text
            Dim date_erja As String = main.lbl_date.Text
            Dim time_erja As String = main.lbl_time.Text
            ' Status "SA" marks this first referral to the user's own folder; btn_erja_Click later
            ' deletes all referrals of the letter, this one included, before writing the "DN"
            ' rows.
            Dim vaziyat As String = "SA"
            Dim erja_dahande_id As String = login.txt_user.Text
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "INSERT into tbl_name_erja (tbl_name_moshakhasat_id,tbl_karbar_id,date_erja,time_erja,vaziyat,erja_dahande_id) values (@tbl_name_moshakhasat_id,@tbl_karbar_id,@date_erja,@time_erja,@vaziyat,@erja_dahande_id)"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id.ToString
            cmd.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = moddir_id.ToString
            cmd.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString
            cmd.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString
            cmd.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
            cmd.Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = erja_dahande_id.ToString
            connect()
            cmd.Connection = CON
            CON.Open()
            cmd.ExecuteNonQuery()
            CON.Close()
            MessageBox.Show("نامه بصورت موقت به کارپوشه شما ارجاع شد،میتوانید قبل از ارجاع به گیرنده آنرا تکمیل نمایید", msg_str.title_msg_info)
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            CON.Close()
        End Try
    End Sub

    'ثبت نامه بر اساس شماره ثبت و تاریخ
    Private Sub btn_sabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sabt.Click
        ' Searches for a letter with the same number and letter date before saving; finding none
        ' saves at once, finding one asks for confirmation first.
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim bind As BindingSource
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT sh_name,date_name from tbl_name_moshakhasat where sh_name=@sh_name and date_name=@date_name"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = txt_sh_name.Text.ToString
            cmd.Parameters.Add("@date_name", SqlDbType.NVarChar).Value = txt_date.Text.ToString
            cmd.Connection = CON
            da.SelectCommand = cmd
            da.SelectCommand.Connection = CON
            CON.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            CON.Close()
            bind = New BindingSource
            bind.DataSource = ds
            bind.DataMember = "tbl_name_moshakhasat"
            If bind.Count = 0 Then
                sabt_name()
            Else
                Dim ans As Integer = MsgBox(" نامه ای با این شماره و تاریخ در سیستم موجود است، آیا از ثبت مجدد نامه مطمئن هستید؟", MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
                ' MsgBox returns 1, MsgBoxResult.Ok, when OK is pressed; Cancel returns 2 and
                ' nothing is saved.
                If ans = 1 Then
                    sabt_name()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '---------------- گیرنده نامه
    'جست و جوی گیرنده نامه
    Private Sub btn_girande_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_girande.Click
        ' The recipient id is reset to "000" before the search form opens with its Button1 and
        ' CheckBox1 shown.
        lbl_girande_id.Text = "000"
        user_search.Button1.Visible = True
        user_search.CheckBox1.Visible = True
        user_search.Show()
    End Sub

    'اسکن متن نامه
    Private Sub btn_tasvir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tasvir.Click
        ' Only starts Timer1; the work happens in Timer1_Tick, so the arrow cursor returns at once
        ' instead of after scanning.
        Me.Cursor = Cursors.WaitCursor
        Timer1.Start()
        Me.Cursor = Cursors.Arrow
    End Sub

    'ارجاع به گیرندگان
    Private Sub btn_erja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_erja.Click
        ' Fewer than two rows is refused, because the row removed below would otherwise leave no
        ' one to refer the letter to.
        If DataGridView2.RowCount < 2 Then
            MessageBox.Show("گیرنده نامه را مشخص نمایید", "نقص اطلاعات")
            Exit Sub
        End If
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim id As String = lbl_moshakhasat_id.Text
            ' All referrals of this letter are removed first, including the "SA" one written by
            ' sabt_name, so only the rows inserted below remain; a failure here is ignored and the
            ' inserts still run.
            cmd.CommandText = "delete from tbl_name_erja where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id.ToString

            connect()
            cmd.Connection = CON
            CON.Open()
            cmd.ExecuteNonQuery()
            CON.Close()
        Catch ex As Exception

        End Try
        ' بارگذاری فقط اولین سطر و حذف کردن آن، تا نوبت به سطر بعدی برسد
        Try
            ' With three rows, row 0 is removed, RowCount becomes 2, and i runs from 1 to 2,
            ' reading rows 0 and 1 of what is left.
            DataGridView2.Rows.Remove(DataGridView2.Rows(0))
            For i As Integer = 1 To DataGridView2.RowCount Step 1

                Dim moassesekhas_id As String = lbl_moshakhasat_id.Text
                Dim girande_id As String = DataGridView2.Item(0, i - 1).Value
                Dim date_erja As String = main.lbl_date.Text
                Dim time_erja As String = main.lbl_time.Text
                ' Each remaining row gets status "DN", main's current date and time, the current
                ' user as giver and "-" as the note.
                Dim vaziyat As String = "DN"
                Dim erja_dahande_id As String = login.txt_user.Text
                Dim ds As New DataSet
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                cmd.CommandText = "INSERT into tbl_name_erja ( tbl_name_moshakhasat_id, tbl_karbar_id, date_erja, time_erja, vaziyat, erja_dahande_id, tozih) values (@tbl_name_moshakhasat_id,@tbl_karbar_id,@date_erja,@time_erja,@vaziyat,@erja_dahande_id,@tozih)"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moassesekhas_id.ToString
                cmd.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = girande_id.ToString
                cmd.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString
                cmd.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString
                cmd.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
                cmd.Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = erja_dahande_id.ToString
                cmd.Parameters.Add("@tozih", SqlDbType.NVarChar).Value = "-"
                connect()
                cmd.Connection = CON
                CON.Open()
                cmd.ExecuteNonQuery()
                CON.Close()
            Next
            MessageBox.Show("نامه با موفقیت به گیرندگان ارجاع شد", msg_str.title_msg_info)
            ' The form closes only after all inserts succeed; an error in any insert jumps to the
            ' Catch, leaving the rows already written in place and the form open. Close runs
            ' name_varede_FormClosing, and the lines after it still execute.
            Me.Close()
            main.Enabled = True
            main.TopMost = True
            main.load_data()
            btn_exit.Enabled = True
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            CON.Close()
        End Try
    End Sub

    'بستن پنجره 
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Try
            ' Re-enables and refreshes main before closing; closing then runs FormClosing, which
            ' maximizes main and restarts its timers. Errors are ignored.
            main.Enabled = True
            main.load_data()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    '---------------- حذف پیوست
    'حذف پیوست
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim response As Integer
        response = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)

        ' OK returns 1; the attachment deleted is the one whose id the last grid click stored in
        ' lbl_peyvast_id, and the grid is reloaded afterwards.
        If response = 1 Then
            Try
                Dim id As String = lbl_peyvast_id.Text
                Dim ds As New DataSet
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                cmd.CommandText = "delete from tbl_name_zamime where id=@id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
                connect()
                cmd.Connection = CON
                CON.Open()
                cmd.ExecuteNonQuery()
                CON.Close()
                MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                load_data()
            Catch ex As Exception
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    'افزودن فایل به عنوان متن نامه زیر نظر مدیر ضمایم
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_file.Click
        Try
            ' The bar is reset and then stepped at each stage, so its position shows how far the
            ' upload got; the last step comes after the grid reload.
            ProgressBar1.Value = 0
            ProgressBar1.PerformStep()
            With OpenFileDialog1
                .Title = "انتخاب فایل"
                .FileName = ""
            End With
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim big As New IO.FileInfo(OpenFileDialog1.FileName)
                ' Dividing with / gives a Double, which is rounded up to the next whole megabyte
                ' before it is stored in a Long. For example, 2,600,000 bytes becomes 3, 2,500,000
                ' becomes 3 and 1,500,000 becomes 2. A file over the limit therefore never passes.
                Dim big_size As Long = Math.Ceiling(big.Length / 1000000)
                ' The limit is read from main's label text; the comparison converts that text to a
                ' number, and text that cannot be converted throws, which ends in the Catch below.
                If big_size > main.lbl_file_size.Text Then
                    MessageBox.Show("حجم فایل انتخاب شده بیش از محدودیت تعیین شده توسط مدیر است، حد اکثر حجم مجاز فایل: " & main.lbl_file_size.Text & "MB" & Environment.NewLine & "حجم فایل شما: " & big_size & "MB")
                Else
                    ProgressBar1.PerformStep()
                    Dim tbl_moshakhasat_id As String = lbl_moshakhasat_id.Text
                    Dim noe_file As String = "فایل ضمیمه"
                    Dim name_file As String = IO.Path.GetFileName(OpenFileDialog1.FileName)
                    Dim dbImage As String = OpenFileDialog1.FileName
                    ' The whole file is read into memory by one ReadBytes call; Convert.ToInt32
                    ' throws for a length beyond Int32, and closing the reader also closes the
                    ' stream.
                    Dim file As New IO.FileStream(dbImage, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim rd As New IO.BinaryReader(file)
                    Dim File_sanad As Byte() = rd.ReadBytes(Convert.ToInt32(file.Length))
                    rd.Close()
                    ProgressBar1.PerformStep()
                    Dim ds As New DataSet
                    Dim cmd As New SqlClient.SqlCommand
                    Dim da As New SqlClient.SqlDataAdapter
                    cmd.CommandText = "insert into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@tbl_name_moshakhasat_id,@noe_sanad,@name_sanad,@File_sanad)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = tbl_moshakhasat_id.ToString
                    cmd.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_file.ToString
                    ' Right keeps the last 49 characters of the file name, so a long name loses
                    ' its start but keeps its extension; a 60-character name, for example, drops
                    ' its first 11.
                    cmd.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = Microsoft.VisualBasic.Right(name_file.ToString, 49)
                    cmd.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = File_sanad
                    ProgressBar1.PerformStep()
                    connect()
                    ProgressBar1.PerformStep()
                    cmd.Connection = CON
                    CON.Open()
                    ProgressBar1.PerformStep()
                    cmd.ExecuteNonQuery()
                    ProgressBar1.PerformStep()
                    CON.Close()
                    ProgressBar1.PerformStep()
                End If
            Else
                MessageBox.Show("فایل انتخاب نشد")
            End If
            ' The grid is reloaded in each branch, including an oversized file and a cancelled
            ' dialog.
            load_data()
            ProgressBar1.PerformStep()
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & "ممکن است نام فایل طولانی باشد")
        End Try
    End Sub

    'جست و جوی گیرندگان
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        search_girandegan.Show()
    End Sub

    '---------------- تقویم متن نامه
    Private Sub PersianDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As FreeControls.PersianMonthCalendarEventArgs) Handles PersianDateTimePicker1.ValueChanged
        ' Month and day are padded to two digits, so month 3 and day 7 give "03" and "07", joined
        ' after the year as year/month/day into txt_date.
        Dim month As String = PersianDateTimePicker1.Value.Month.ToString("00")
        Dim day As String = PersianDateTimePicker1.Value.Day.ToString("00")
        Dim Persian_date As String = CStr(PersianDateTimePicker1.Value.Year) & "/" & month & "/" & day
        txt_date.Text = Persian_date
    End Sub

    'اسکن تصویر نامه-------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Integer = 0
        ' Each tick makes up to 71 passes that delete img.jpg and SCAN.jpg from the temp folder
        ' beside the application; a deletion that fails, for example on a file still in use, is
        ' swallowed and retried on the next pass.
        For i = 0 To 70
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\img.jpg") = True Or System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg") = True Then
                Try
                    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\img.jpg") = True Then
                        System.IO.File.Delete(My.Application.Info.DirectoryPath & "\temp\img.jpg")
                    End If
                    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg") = True Then
                        System.IO.File.Delete(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg")
                    End If
                Catch ex As Exception

                End Try
            End If
        Next
        ' When both files are gone, the timer stops and add_picture opens on top; while either
        ' remains, the tick ends and the next tick tries again.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\img.jpg") = True Or System.IO.File.Exists(My.Application.Info.DirectoryPath & "\temp\SCAN.jpg") = True Then
        Else
            Timer1.Stop()
            add_picture.Show()
            add_picture.TopMost = True
            Exit Sub
        End If
        Return
    End Sub

    ''' <summary>
    ''' Fills txt_mozoo's suggestions with the subjects of all letters the current user has saved,
    ''' so typing a subject offers earlier ones; it is called from the form's Load.
    ''' </summary>
    Public Sub load_auto_complete()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT mozoo From tbl_name_moshakhasat where user_id=@user_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            cmd.Connection = CON
            da.SelectCommand = cmd
            da.SelectCommand.Connection = CON
            CON.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            CON.Close()

            ' Subjects are added in the order the query returns them, repeats included, and the
            ' new collection replaces any earlier source.
            Dim AutoCompleteCollection As New AutoCompleteStringCollection
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1 Step 1
                AutoCompleteCollection.Add(ds.Tables(0).Rows(i).Item(0).ToString())
            Next
            txt_mozoo.AutoCompleteSource = AutoCompleteSource.CustomSource
            txt_mozoo.AutoCompleteCustomSource = AutoCompleteCollection
            txt_mozoo.AutoCompleteMode = AutoCompleteMode.Suggest
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same as btn_girande_Click except that the id is set to the integer 0, which becomes the
        ' text "0".
        lbl_girande_id.Text = 0
        user_search.Button1.Visible = True
        user_search.CheckBox1.Visible = True
        user_search.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Label8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.DoubleClick
        ' Double-clicking the title label maximizes the form; dragging it or Button5 returns it to
        ' normal size.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ' Move the form.
    Private Sub Label8_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label8.MouseMove
        ' delta is the mouse's move since the last event, with both positions measured inside
        ' Label8.
        Dim delta As Size = New Size(e.X - Me.mPrevPos.X, e.Y - Me.mPrevPos.Y)
        If (e.Button = MouseButtons.Left) Then
            ' The window is set to Normal first so a maximized window can be dragged. With the
            ' grab point at (10,5) and the mouse now at (14,8), delta is (4,3) and the form moves
            ' 4 right and 3 down.
            Me.WindowState = FormWindowState.Normal
            Me.Location = (Me.Location + delta)
            ' e.Location minus delta gives back the old grab point, (10,5) in the example, because
            ' the label moved with the form and the grabbed point is again under the cursor.
            Me.mPrevPos = (e.Location - delta)
        Else
            ' Without the left button only the position is recorded, so a drag starts from the
            ' last point seen before the button went down.
            Me.mPrevPos = e.Location
        End If

    End Sub

   
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Toggles between maximized and normal size.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
End Class
