Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO

Partial Public Class main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the connection string of the shared form-level con; the load_data blocks close con
    ''' after each Fill and in their Catch, so it is never changed while open.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    ''' <summary>
    ''' Builds today's Persian-calendar date as year/month/day, with month and day zero-padded to
    ''' two digits. For example, month 7 and day 3 give .../07/03. With a four-digit year, every
    ''' result has the same length, so these strings sort as text in date order.
    ''' </summary>
    Public Function persian_date() As String
        ' Now is read once, so the year, month and day all come from the same instant even if
        ' midnight passes during the calls.
        Dim dt As DateTime = DateTime.Now
        Dim p As PersianCalendar = New PersianCalendar()

        ' The Integer 1 becomes the string "1", but GetMonth only returns 1 to 12, so a following
        ' line always replaces it.
        Dim month_p As String = 1
        If p.GetMonth(dt) = 1 Then month_p = "01"
        If p.GetMonth(dt) = 2 Then month_p = "02"
        If p.GetMonth(dt) = 3 Then month_p = "03"
        If p.GetMonth(dt) = 4 Then month_p = "04"
        If p.GetMonth(dt) = 5 Then month_p = "05"
        If p.GetMonth(dt) = 6 Then month_p = "06"
        If p.GetMonth(dt) = 7 Then month_p = "07"
        If p.GetMonth(dt) = 8 Then month_p = "08"
        If p.GetMonth(dt) = 9 Then month_p = "09"
        If p.GetMonth(dt) = 10 Then month_p = "10"
        If p.GetMonth(dt) = 11 Then month_p = "11"
        If p.GetMonth(dt) = 12 Then month_p = "12"

        ' A Persian month has at most 31 days, so the default "1" is always replaced here too.
        Dim time_p As String = 1
        If p.GetDayOfMonth(dt) = 1 Then time_p = "01"
        If p.GetDayOfMonth(dt) = 2 Then time_p = "02"
        If p.GetDayOfMonth(dt) = 3 Then time_p = "03"
        If p.GetDayOfMonth(dt) = 4 Then time_p = "04"
        If p.GetDayOfMonth(dt) = 5 Then time_p = "05"
        If p.GetDayOfMonth(dt) = 6 Then time_p = "06"
        If p.GetDayOfMonth(dt) = 7 Then time_p = "07"
        If p.GetDayOfMonth(dt) = 8 Then time_p = "08"
        If p.GetDayOfMonth(dt) = 9 Then time_p = "09"
        If p.GetDayOfMonth(dt) = 10 Then time_p = "10"
        If p.GetDayOfMonth(dt) = 11 Then time_p = "11"
        If p.GetDayOfMonth(dt) = 12 Then time_p = "12"
        If p.GetDayOfMonth(dt) = 13 Then time_p = "13"
        If p.GetDayOfMonth(dt) = 14 Then time_p = "14"
        If p.GetDayOfMonth(dt) = 15 Then time_p = "15"
        If p.GetDayOfMonth(dt) = 16 Then time_p = "16"
        If p.GetDayOfMonth(dt) = 17 Then time_p = "17"
        If p.GetDayOfMonth(dt) = 18 Then time_p = "18"
        If p.GetDayOfMonth(dt) = 19 Then time_p = "19"
        If p.GetDayOfMonth(dt) = 20 Then time_p = "20"
        If p.GetDayOfMonth(dt) = 21 Then time_p = "21"
        If p.GetDayOfMonth(dt) = 22 Then time_p = "22"
        If p.GetDayOfMonth(dt) = 23 Then time_p = "23"
        If p.GetDayOfMonth(dt) = 24 Then time_p = "24"
        If p.GetDayOfMonth(dt) = 25 Then time_p = "25"
        If p.GetDayOfMonth(dt) = 26 Then time_p = "26"
        If p.GetDayOfMonth(dt) = 27 Then time_p = "27"
        If p.GetDayOfMonth(dt) = 28 Then time_p = "28"
        If p.GetDayOfMonth(dt) = 29 Then time_p = "29"
        If p.GetDayOfMonth(dt) = 30 Then time_p = "30"
        If p.GetDayOfMonth(dt) = 31 Then time_p = "31"

        Return p.GetYear(dt) & "/" & month_p.ToString & "/" & time_p.ToString
    End Function

    ''' <summary>
    ''' Keeps the date, time and weekday labels current: called by main_Load and on every Timer1 tick.
    ''' </summary>
    Private Sub timer1_event() Handles Timer1.Tick
        lbl_date.Text = persian_date()
        ' HH with InvariantCulture gives a 24-hour clock with ASCII digits whatever the user's
        ' culture, e.g. 14:05:09; open_work stores this text as the opening time.
        lbl_time.Text = Now.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
        Select Case Now.DayOfWeek
            Case DayOfWeek.Sunday
                lbl_day.Text = "یکشنبه"
            Case DayOfWeek.Monday
                lbl_day.Text = "دوشنبه"
            Case DayOfWeek.Tuesday
                lbl_day.Text = "سه شنبه"
            Case DayOfWeek.Wednesday
                lbl_day.Text = "چهارشنبه"
            Case DayOfWeek.Thursday
                lbl_day.Text = "پنج شنبه"
            Case DayOfWeek.Friday
                lbl_day.Text = "جمعه"
            Case DayOfWeek.Saturday
                lbl_day.Text = "شنبه"
        End Select
    End Sub


    ''' <summary>
    ''' Reads lbl_permission.Text as 0/1 flags, one per position counted from 1, and enables each
    ''' control only when its character is 1. Mid past the end of the text returns an empty string,
    ''' and comparing that with 1 fails to convert and throws. The empty Catch then ends the method,
    ''' and the remaining controls keep their previous Enabled state.
    ''' </summary>
    Private Sub load_permission()
        Try

            ' The one-character string is compared as a number, so "0" or any other digit disables
            ' the control, and a non-digit throws like a missing position.
            If Mid(lbl_permission.Text, 1, 1) = 1 Then
                BtnUsers1.Enabled = True
            Else BtnUsers1.Enabled = False
            End If

            If Mid(lbl_permission.Text, 2, 1) = 1 Then
                BtnChangePass1.Enabled = True
            Else BtnChangePass1.Enabled = False
            End If

            If Mid(lbl_permission.Text, 3, 1) = 1 Then
                BtnBackup1.Enabled = True
            Else BtnBackup1.Enabled = False
            End If

            If Mid(lbl_permission.Text, 4, 1) = 1 Then
                BtnRestore.Enabled = True
            Else BtnRestore.Enabled = False
            End If

            If Mid(lbl_permission.Text, 5, 1) = 1 Then
                BtnCreatePaper.Enabled = True
            Else BtnCreatePaper.Enabled = False
            End If

            If Mid(lbl_permission.Text, 6, 1) = 1 Then
                BtnDoneP.Enabled = True
            Else BtnDoneP.Enabled = False
            End If


            If Mid(lbl_permission.Text, 7, 1) = 1 Then
                BtnSendMsg.Enabled = True
            Else BtnSendMsg.Enabled = False
            End If


            If Mid(lbl_permission.Text, 8, 1) = 1 Then
                BtnMarks.Enabled = True
            Else BtnMarks.Enabled = False
            End If

            If Mid(lbl_permission.Text, 9, 1) = 1 Then
                PictureBox2.Enabled = True
            Else PictureBox2.Enabled = False
            End If

            If Mid(lbl_permission.Text, 10, 1) = 1 Then
                BtnBeginInfo.Enabled = True
            Else BtnBeginInfo.Enabled = False
            End If

            If Mid(lbl_permission.Text, 11, 1) = 1 Then
                BtnSentP.Enabled = True
            Else BtnSentP.Enabled = False
            End If

            If Mid(lbl_permission.Text, 12, 1) = 1 Then
                BtnSavePaper.Enabled = True
            Else BtnSavePaper.Enabled = False
            End If


            ' Positions 13 to 15 are not read; position 16 alone drives BtnKarkerd, BtnGrups and
            ' BtnInOut.
            If Mid(lbl_permission.Text, 16, 1) = 1 Then
                BtnKarkerd.Enabled = True
            Else BtnKarkerd.Enabled = False
            End If

            If Mid(lbl_permission.Text, 16, 1) = 1 Then
                BtnGrups.Enabled = True
            Else BtnGrups.Enabled = False
            End If
            If Mid(lbl_permission.Text, 16, 1) = 1 Then
                BtnInOut.Enabled = True
            Else BtnInOut.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes main for the signed-in user in a fixed order: user row and permissions,
    ''' work-folder grid, active follow-ups, company data, grid formatting, then the version check.
    ''' Only a failure in the first block closes main; each later block shows its own numbered
    ''' message and the method goes on. open_work calls it again when it closes.
    ''' </summary>
    Public Sub load_data()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.Enabled = True

        Try

            Dim ds As New DataSet()
            Dim cmd As New SqlCommand()
            Dim da As New SqlDataAdapter()

            ' login.txt_user.Text holds the signed-in user's id, which keys the user row, the work
            ' folder and the follow-ups.
            Dim user As String = login.txt_user.Text

            connect()

            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * From tbl_users where id=@id"

            cmd.Parameters.Clear()
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = user.ToString

            cmd.Connection = con

            da.SelectCommand = cmd
            da.SelectCommand.Connection = con

            con.Open()
            da.Fill(ds, "tbl_users")
            con.Close()

            BindingSource1.DataSource = ds
            BindingSource1.DataMember = "tbl_users"

            ' Bindings are cleared before being added because load_data runs many times per
            ' window, and a second Text binding on the same control throws.
            lbl_permission.DataBindings.Clear()
            lbl_mafogh.DataBindings.Clear()
            lbl_karbar.DataBindings.Clear()
            lbl_semat.DataBindings.Clear()
            lbl_grp.DataBindings.Clear()

            lbl_name.DataBindings.Clear()
            lbl_family.DataBindings.Clear()


            lbl_permission.DataBindings.Add("text", BindingSource1, "permission")
            lbl_mafogh.DataBindings.Add("text", BindingSource1, "mafogh_id")
            lbl_semat.DataBindings.Add("text", BindingSource1, "semat")
            lbl_grp.DataBindings.Add("text", BindingSource1, "grp")

            lbl_name.DataBindings.Add("text", BindingSource1, "name")
            lbl_family.DataBindings.Add("text", BindingSource1, "family")

            ' lbl_karbar is not bound; it is joined from the bound name and family labels and is
            ' later used in the window title.
            lbl_karbar.Text = lbl_name.Text & " " & lbl_family.Text

            Dim index As String = 0
            ' Rows(0) throws when no user row matches, which sends control to the Catch that
            ' closes main; a NULL picture leaves the current image.
            If Not IsDBNull(ds.Tables(0).Rows(0)("picture")) Then
                Dim bytes As Byte() = CType(ds.Tables(0).Rows(0)("picture"), Byte())
                ' The stream stays open because an Image made by FromStream needs its stream for
                ' as long as the image is used.
                Dim ms As New MemoryStream(bytes)
                PictureBox1.BackgroundImage = System.Drawing.Image.FromStream(ms)
            End If

            ' Padding lets a 13-character permission string reach position 16, which then reads 0;
            ' e.g. "1111111111110" becomes 16 characters long.
            lbl_permission.Text = lbl_permission.Text & "000"

            load_permission()
        Catch ex As Exception
            ' A failed user load is fatal: the clock stops, "2" names the block in the message,
            ' login.update_soft runs, main closes, and Return skips the rest.
            con.Close()
            Timer1.Stop()
            MessageBox.Show("2" & ex.Message)
            login.update_soft()
            Me.Close()
            Return
        End Try

        Try

            Dim ds2 As New DataSet()
            Dim cmd2 As New SqlCommand()
            Dim da2 As New SqlDataAdapter()

            Dim user2 As String = login.txt_user.Text

            connect()

            ds2.Clear()
            cmd2.Parameters.Clear()
            ' Besides the user id, the filter is lbl_con_str.Text inserted as SQL text inside
            ' parentheses, so it must be a valid condition on View_karpooshe's columns. TOP 400
            ' with order by id desc keeps the 400 highest ids.
            cmd2.CommandText = "SELECT TOP 400 * From View_karpooshe where tbl_karbar_id=@tbl_karbar_id AND (" & lbl_con_str.Text & ") order by id desc"

            cmd2.Parameters.Clear()
            cmd2.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = user2.ToString

            cmd2.Connection = con

            da2.SelectCommand = cmd2
            da2.SelectCommand.Connection = con

            con.Open()
            da2.Fill(ds2, "View_karpooshe")
            con.Close()

            DataGridView1.DataSource = ds2
            DataGridView1.DataMember = "View_karpooshe"
            lbl_sum_kar.Text = DataGridView1.RowCount


        Catch ex As Exception
            con.Close()
            MessageBox.Show("3" & ex.Message)
        End Try


        Try

            Dim ds3 As New DataSet()
            Dim cmd3 As New SqlCommand()
            Dim da3 As New SqlDataAdapter()

            Dim user2 As String = login.txt_user.Text

            connect()

            ds3.Clear()
            cmd3.Parameters.Clear()
            ' Only follow-ups addressed to this user that are still ACT, earliest mohlat_date
            ' first.
            cmd3.CommandText = "SELECT * From View_karpooshe_peygiri where peygir_shavande_id=@peygir_shavande_id AND vaziyat='ACT' order by mohlat_date"

            cmd3.Parameters.Clear()
            cmd3.Parameters.Add("@peygir_shavande_id", SqlDbType.NVarChar).Value = user2.ToString

            cmd3.Connection = con

            da3.SelectCommand = cmd3
            da3.SelectCommand.Connection = con

            con.Open()
            da3.Fill(ds3, "View_karpooshe_peygiri")
            con.Close()

            DataGridView2.DataSource = ds3
            DataGridView2.DataMember = "View_karpooshe_peygiri"

        Catch ex As Exception
            con.Close()
            MessageBox.Show("4" & ex.Message)
        End Try



        Try
            Dim ds6 As New DataSet()
            Dim cmd6 As New SqlCommand()
            Dim da6 As New SqlDataAdapter()

            connect()

            ds6.Clear()
            cmd6.Parameters.Clear()
            ' Only the first row is used: column 1 is the company name and column 2 is file_size,
            ' by the SELECT order.
            cmd6.CommandText = "SELECT id,name_sherkat,file_size From tbl_base_data"

            cmd6.Parameters.Clear()

            cmd6.Connection = con

            da6.SelectCommand = cmd6
            da6.SelectCommand.Connection = con

            con.Open()
            da6.Fill(ds6, "tbl_base_data")
            con.Close()

            BindingSource3.DataSource = ds6
            BindingSource3.DataMember = "tbl_base_data"

            lbl_sherkat_name.Text = ds6.Tables("tbl_base_data").Rows(0)(1)
            lbl_file_size.Text = ds6.Tables("tbl_base_data").Rows(0)(2)
        Catch ex As Exception
            ' A missing row or a failed query clicks login.Button2 and shows the message prefixed
            ' "5".
            con.Close()
            login.Button2.PerformClick()
            MessageBox.Show("5" & ex.Message)
        End Try

        format_data_grid_view()

        Try

            Dim ds3 As New DataSet()
            Dim cmd3 As New SqlCommand()
            Dim da3 As New SqlDataAdapter()

            connect()

            ds3.Clear()
            cmd3.Parameters.Clear()
            ' Val reads the leading number of each version text, so "1.5" against an installed
            ' "1.4" starts update_soft, while equal or lower values do nothing. Any failure here,
            ' including an empty table, is ignored.
            cmd3.CommandText = "SELECT ver From tbl_update"

            cmd3.Parameters.Clear()

            cmd3.Connection = con

            da3.SelectCommand = cmd3
            da3.SelectCommand.Connection = con

            con.Open()
            da3.Fill(ds3, "tbl_update")
            con.Close()
            up.Text = ds3.Tables(0).Rows(0)(0)
            If Val(up.Text) > Val(lbl_up.Text) Then
                MessageBox.Show("به روز رسانی جدیدی برای شما وجود دارد، هم اکنون بصورت خودکار آنرا دریافت خواهید کرد")
                update_soft()
            End If

        Catch ex As Exception
            con.Close()
        End Try
        Try
            ' The Try covers a grid with fewer than six columns, as after a failed work-folder
            ' query.
            DataGridView1.Columns(5).Frozen = True
        Catch ex As Exception
        End Try
        Me.Text = "کارپوشه ی " & lbl_karbar.Text & " - " & lbl_semat.Text
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Streams the BLOB in column index 3 of the first tbl_update row into a byte array, so the
    ''' file must stay the fourth column returned by SELECT *.
    ''' </summary>
    Private Shared Function RetrieveFile(ByVal filename As String) As Byte()
        Dim connection As New SqlClient.SqlConnection(connectiondb.con_str)
        Dim command As New SqlClient.SqlCommand("SELECT * From tbl_update", connection)

        connection.Open()
        Try

        ' Stream the BLOB into a Buffer
        Dim reader As SqlClient.SqlDataReader = command.ExecuteReader(CommandBehavior.SequentialAccess)
        Try

        ' With no row, Read returns False and GetBytes throws, which reaches update_soft's Catch.
        reader.Read()

        Dim bytes As Byte()

        Dim stream As New MemoryStream()
        ' SequentialAccess streams the column in these 256-byte chunks instead of loading the
        ' whole row, and it requires columns to be read in order.
        Const bufferSize As Integer = 256
        Dim currentIndex As Long = 0
        Dim byteCount As Long

        ' The loop stops at the first chunk shorter than the buffer: 600 bytes arrive as 256, 256
        ' and 88. An exact multiple such as 512 needs one more call, which returns 0 and writes
        ' nothing.
        While True
            Dim Buffer(bufferSize - 1) As Byte
            byteCount = reader.GetBytes(3, currentIndex, Buffer, 0, bufferSize)
            stream.Write(Buffer, 0, CType(byteCount, Integer))

            currentIndex += byteCount

            If byteCount <> bufferSize Then
                Exit While
            End If
        End While
        ' The outer Finally closes the connection again; closing an already closed SqlConnection
        ' does nothing.
        connection.Close()

        bytes = stream.ToArray()

        stream.Dispose()

        Return bytes
        Finally
            reader.Close()
        End Try
        Finally
            connection.Close()
        End Try
    End Function

    Public Sub update_soft()

        Try

            ' The clock is stopped first so ticks do not update the labels while the file is
            ' fetched and written.
            Timer1.Stop()

            Dim Bytes As Byte() = RetrieveFile("update.exe")
            ' FileMode.Create replaces any update.exe already beside the program.
            Dim Fs As New FileStream(My.Application.Info.DirectoryPath & "\update.exe", FileMode.Create, FileAccess.Write)
            Fs.Write(Bytes, 0, Bytes.Length)
            Fs.Flush()
            Fs.Close()

            MessageBox.Show("فایل آپدیت دریافت شد ", msg_str.title_msg_info)

            ' The argument 3 reaches the updater as the command-line string "3".
            Process.Start(My.Application.Info.DirectoryPath & "\update.exe", 3)

            login.Close()
            ' On .NET closing the start form ends the program; under Mono main stays open after it (seen when
            ' main's Load finds the update), so the program is ended here for the updater.
            End

        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message, msg_str.title_msg_buzz)
        End Try
    End Sub
End Class
