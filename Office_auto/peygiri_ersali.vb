' Lists follow-up rows from View_peygiri for the logged-in user in three grids: rows with vaziyat
' 'REP', 'ACT' rows due on or before the date shown on main, and 'ACT' rows due after it. Clicking
' a row records which grid it came from in lbl_datagrid_no, copies the row's id and moshakhasat id
' into labels on main, fills RichTextBox1 and enables the action buttons. Button3 and Button4
' update that row's vaziyat in tbl_peygiri and then reload both main and this form. Button1 and
' Button2 open attachment forms for the selected moshakhasat id, and Button5 exports the text box
' to an RTF file. Every query reuses the one con field, which connect prepares and each block
' closes again.
Imports System.Data.SqlClient
Public Class peygiri_ersali
    ''' <summary>
    ''' One connection object is shared by every database step in this form, so it must be closed
    ''' again after each use, including in every Catch block.
    ''' </summary>
    Dim con As New SqlConnection
    ''' <summary>
    ''' Only sets the connection string. This must happen while con is closed, because SqlConnection
    ''' refuses a new connection string on an open connection; that is why each failure path closes
    ''' con before the next connect call.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' Runs three independent queries, each in its own Try, so a failure in one shows its message
    ''' and the others still run. It then lays out each grid. It is called from Load and again after
    ''' every status change.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim ds As DataSet = New DataSet
            Dim sqlcmd As SqlCommand = New SqlCommand
            Dim sqldataadapter As SqlDataAdapter = New SqlDataAdapter
            ' The login form's user name text is the value of peygir_shode_id in all three
            ' queries.
            Dim username As String = login.txt_user.Text
            Call connect()
            ds.Clear()
            sqlcmd.Parameters.Clear()


            ' 'REP' rows for the user, with no date limit, sorted by deadline.
            sqlcmd.CommandText = ("SELECT * From View_peygiri where peygir_shode_id=@peygir_shode_id AND vaziyat='REP' order by mohlat_date")
            sqlcmd.Parameters.Clear()

            sqlcmd.Parameters.Add("@peygir_shode_id", SqlDbType.NVarChar).Value = username.ToString
            sqlcmd.Connection = con
            sqldataadapter.SelectCommand = sqlcmd
            sqldataadapter.SelectCommand.Connection = con
            con.Open()

            ' Fill creates a table named View_peygiri inside ds. The grid binds to it through
            ' DataSource = ds together with a DataMember that names that table.
            sqldataadapter.Fill(ds, "View_peygiri")
            con.Close()
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "View_peygiri"

        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)

        End Try


        Try
            Dim ds As DataSet = New DataSet
            Dim sqlcmd As SqlCommand = New SqlCommand
            Dim sqldataadapter As SqlDataAdapter = New SqlDataAdapter
            Dim username As String = login.txt_user.Text
            ' The date on main is passed as NVarChar and compared in SQL. The <= here and the > in
            ' the next block split the user's 'ACT' rows between grids 2 and 3. A row whose
            ' mohlat_date is NULL matches neither comparison and shows in neither grid.
            Dim lbl_date As String = main.lbl_date.Text
            Call connect()
            ds.Clear()
            sqlcmd.Parameters.Clear()


            sqlcmd.CommandText = ("SELECT * From View_peygiri where vaziyat='ACT' and peygir_shode_id=@peygir_shode_id AND mohlat_date<=@mohlat_date order by mohlat_date")
            sqlcmd.Parameters.Clear()

            sqlcmd.Parameters.Add("@peygir_shode_id", SqlDbType.NVarChar).Value = username.ToString
            sqlcmd.Parameters.Add("@mohlat_date", SqlDbType.NVarChar).Value = lbl_date.ToString
            sqlcmd.Connection = con
            sqldataadapter.SelectCommand = sqlcmd
            sqldataadapter.SelectCommand.Connection = con
            con.Open()

            sqldataadapter.Fill(ds, "View_peygiri")
            con.Close()
            DataGridView2.DataSource = ds
            DataGridView2.DataMember = "View_peygiri"

        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)

        End Try

        Try
            Dim ds As DataSet = New DataSet
            Dim sqlcmd As SqlCommand = New SqlCommand
            Dim sqldataadapter As SqlDataAdapter = New SqlDataAdapter
            Dim username As String = login.txt_user.Text
            Dim lbl_date As String = main.lbl_date.Text
            Call connect()
            ds.Clear()
            sqlcmd.Parameters.Clear()


            sqlcmd.CommandText = ("SELECT * From View_peygiri where vaziyat='ACT' and peygir_shode_id=@peygir_shode_id AND mohlat_date>@mohlat_date order by mohlat_date")
            sqlcmd.Parameters.Clear()

            sqlcmd.Parameters.Add("@peygir_shode_id", SqlDbType.NVarChar).Value = username.ToString
            sqlcmd.Parameters.Add("@mohlat_date", SqlDbType.NVarChar).Value = lbl_date.ToString
            sqlcmd.Connection = con
            sqldataadapter.SelectCommand = sqlcmd
            sqldataadapter.SelectCommand.Connection = con
            con.Open()

            sqldataadapter.Fill(ds, "View_peygiri")
            con.Close()
            DataGridView3.DataSource = ds
            DataGridView3.DataMember = "View_peygiri"

        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)

        End Try


        ' The layout touches columns 0 through 13, so it runs only when the grid has at least 14
        ' columns. It is skipped, for example, when the grid was never bound because its query
        ' failed. Columns 0–3, 9 and 13 are hidden. The click handlers still read hidden columns 0
        ' (the row id) and 1 (the moshakhasat id).
        If DataGridView1.Columns.Count > 13 Then
        With DataGridView1
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).Visible = False
            .Columns(4).Width = 85
            .Columns(5).Width = 85
            .Columns(6).Width = 130
            .Columns(7).Width = 150
            .Columns(8).Width = 90
            .Columns(9).Visible = False
            .Columns(10).Width = 100
            .Columns(11).Width = 90
            .Columns(12).Width = 90
            .Columns(13).Visible = False

            .Columns(4).HeaderText = "تاریخ پیگیرشدن"
            .Columns(5).HeaderText = "مهلت پاسخ"
            .Columns(6).HeaderText = "توضیحات"
            .Columns(7).HeaderText = "پاسخ"
            .Columns(8).HeaderText = "تاریخ پاسخ"
            .Columns(10).HeaderText = "پیگیر شونده"
            .Columns(11).HeaderText = "موضوع نامه"
            .Columns(12).HeaderText = "شماره نامه"
        End With
        End If

        ' Same layout as grid 1, so all three grids show the same columns with the same widths and
        ' headers.
        If DataGridView2.Columns.Count > 13 Then
        With DataGridView2
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).Visible = False
            .Columns(4).Width = 85
            .Columns(5).Width = 85
            .Columns(6).Width = 130
            .Columns(7).Width = 150
            .Columns(8).Width = 90
            .Columns(9).Visible = False
            .Columns(10).Width = 100
            .Columns(11).Width = 90
            .Columns(12).Width = 90
            .Columns(13).Visible = False

            .Columns(4).HeaderText = "تاریخ پیگیرشدن"
            .Columns(5).HeaderText = "مهلت پاسخ"
            .Columns(6).HeaderText = "توضیحات"
            .Columns(7).HeaderText = "پاسخ"
            .Columns(8).HeaderText = "تاریخ پاسخ"
            .Columns(10).HeaderText = "پیگیر شونده"
            .Columns(11).HeaderText = "موضوع نامه"
            .Columns(12).HeaderText = "شماره نامه"
        End With
        End If
        If DataGridView3.Columns.Count > 13 Then
        With DataGridView3
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).Visible = False
            .Columns(4).Width = 85
            .Columns(5).Width = 85
            .Columns(6).Width = 130
            .Columns(7).Width = 150
            .Columns(8).Width = 90
            .Columns(9).Visible = False
            .Columns(10).Width = 100
            .Columns(11).Width = 90
            .Columns(12).Width = 90
            .Columns(13).Visible = False

            .Columns(4).HeaderText = "تاریخ پیگیرشدن"
            .Columns(5).HeaderText = "مهلت پاسخ"
            .Columns(6).HeaderText = "توضیحات"
            .Columns(7).HeaderText = "پاسخ"
            .Columns(8).HeaderText = "تاریخ پاسخ"
            .Columns(10).HeaderText = "پیگیر شونده"
            .Columns(11).HeaderText = "موضوع نامه"
            .Columns(12).HeaderText = "شماره نامه"
        End With
        End If

    End Sub
    ''' <summary>
    ''' After loading, the form closes itself when all three grids are empty. For example, counts of
    ''' 0, 0 and 0 sum to 0 and close it, while any single row keeps it open. Errors while counting
    ''' are ignored.
    ''' </summary>
    Private Sub peygiri_ersali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        main.Refresh()
        load_data()
        Try
            Dim cnt1 As Integer = DataGridView1.RowCount
            Dim cnt2 As Integer = DataGridView2.RowCount
            Dim cnt3 As Integer = DataGridView3.RowCount

            If cnt1 + cnt2 + cnt3 = 0 Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Marks grid 1 as the source for Button1 and shows column 7 in the text box. It publishes the
    ''' row id and moshakhasat id on main, where Buttons 2–4 read them. Only this grid enables
    ''' Button4. If CurrentRow is Nothing, or a cell holds DBNull and cannot convert to text, the
    ''' exception is swallowed and the buttons keep their previous state.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Try
            lbl_datagrid_no.Text = 1
            Dim i As Integer = DataGridView1.CurrentRow.Index
            RichTextBox1.Text = DataGridView1.Item(7, i).Value
            main.lbl_peygiri_id.Text = DataGridView1.Item(0, i).Value
            main.lbl_moshakhasat_id.Text = DataGridView1.Item(1, i).Value
            open_peyvast_peygiri.lbl_moshakhasat_id.Text = DataGridView1.Item(1, i).Value

            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Grid 2 shows column 6 under a heading line and a dashed separator instead of column 7. It
    ''' leaves Button4 disabled, so re-sending a request is offered only for grid 1 rows.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Try
            lbl_datagrid_no.Text = 2
            Dim i As Integer = DataGridView2.CurrentRow.Index
            RichTextBox1.Text = (" <<متن درخواست>> " + Environment.NewLine) + ("------------------------------------------------------------------------------") + Environment.NewLine & DataGridView2.Item(6, i).Value
            main.lbl_peygiri_id.Text = DataGridView2.Item(0, i).Value
            main.lbl_moshakhasat_id.Text = DataGridView2.Item(1, i).Value
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Relies on a prior row click having set main.lbl_moshakhasat_id; the value is copied into the
    ''' target form before it is shown.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        open_peyvast_peygiri.lbl_moshakhasat_id.Text = main.lbl_moshakhasat_id.Text
        open_peyvast_peygiri.Show()
    End Sub

    ''' <summary>
    ''' Sets the selected row's vaziyat to 'DAC', using the id a row click left on main. Main is
    ''' reloaded first and then this form, and all buttons are disabled because the reload drops the
    ''' selection.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim peygiri_id As String = main.lbl_peygiri_id.Text
            Dim vaziyat As String = "DAC"
            Dim ds As DataSet = New DataSet
            Dim sqlcmd As SqlCommand = New SqlCommand
            Dim sqldataadapter As SqlDataAdapter = New SqlDataAdapter
            sqlcmd.CommandText = ("update tbl_peygiri set vaziyat=@vaziyat where id=@id")
            sqlcmd.Parameters.Clear()
            sqlcmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = peygiri_id.ToString
            sqlcmd.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
            Call connect()
            sqlcmd.Connection = con
            con.Open()
            sqlcmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            main.load_data()
            load_data()
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False

        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' TopMost is turned off so the InputBox can appear above this form. InputBox returns "" both
    ''' for Cancel and for empty input. The user gets one retry; if the second answer is also empty,
    ''' nothing is saved and TopMost stays False. On success the row returns to 'ACT' with the new
    ''' request text, and both forms reload.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.TopMost = False
        Dim Textinput As String = InputBox("درخواست را وارد نمایید", "متن درخواست پیگیری", "")
        If Textinput = "" Then
            MessageBox.Show("متن درخواست پیگیری را وارد نمایید")
            Textinput = InputBox("درخواست را وارد نمایید", "متن درخواست پیگیری", "")
        End If
        If Textinput <> "" Then
            Me.TopMost = True
            Try
                Dim peygiri_id As String = main.lbl_peygiri_id.Text
                Dim vaziyat As String = "ACT"
                Dim ds As DataSet = New DataSet
                Dim sqlcmd As SqlCommand = New SqlCommand
                Dim sqldataadapter As SqlDataAdapter = New SqlDataAdapter
                sqlcmd.CommandText = ("update tbl_peygiri set vaziyat=@vaziyat,tozihate_peygiri=@tozihate_peygiri where id=@id")
                sqlcmd.Parameters.Clear()
                sqlcmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = peygiri_id.ToString
                sqlcmd.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
                sqlcmd.Parameters.Add("@tozihate_peygiri", SqlDbType.NVarChar).Value = Textinput.ToString
                Call connect()
                sqlcmd.Connection = con
                con.Open()
                sqlcmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                main.load_data()
                load_data()
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
                Button4.Enabled = False

            Catch ex As Exception
                con.Close()
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' lbl_datagrid_no, set by the last row click, chooses which grid's current row supplies the
    ''' moshakhasat id for open_table_payvast. Its text is converted to a number for each
    ''' comparison, so at most one branch runs. Any conversion or null-row error is shown in the
    ''' message box.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim i As Integer
        Me.TopMost = False

        Try
            If lbl_datagrid_no.Text = 1 Then
                i = DataGridView1.CurrentRow.Index
                open_table_payvast.lbl_moshakhasat_id.Text = DataGridView1.Item(1, i).Value
                open_table_payvast.Show()
            End If


            If lbl_datagrid_no.Text = 3 Then
                i = DataGridView3.CurrentRow.Index
                open_table_payvast.lbl_moshakhasat_id.Text = DataGridView3.Item(1, i).Value
                open_table_payvast.Show()

            End If

            If lbl_datagrid_no.Text = 2 Then
                i = DataGridView2.CurrentRow.Index
                open_table_payvast.lbl_moshakhasat_id.Text = DataGridView2.Item(1, i).Value
                open_table_payvast.Show()
            End If

        Catch err As Exception
            MessageBox.Show(err.Message, "خطای زیر رخ داده است")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the first row of tbl_name_zamime matching main's moshakhasat id and returns column 4
    ''' as a byte array. SequentialAccess streams the value, which is copied 256 bytes at a time
    ''' into a MemoryStream. If no row matches, Read returns False and GetBytes throws; the Finally
    ''' still closes the connection.
    ''' </summary>
    Private Shared Function RetrieveFile(ByVal filename As String) As Byte()
        Dim con As New SqlConnection(connectiondb.con_str)
        Dim sql As String = "SELECT * From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
        Dim cmd As New SqlCommand(sql, con)
        cmd.Parameters.AddWithValue("@tbl_name_moshakhasat_id", (main.lbl_moshakhasat_id.Text))


        con.Open()
        Dim stream As New IO.MemoryStream()
        Try
        Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SequentialAccess)
        reader.Read()

        Dim startIndex As Long = 0
        Dim chunkSize As Long = 256

        Do While True
            ' VB array bounds are upper indexes, so chunkSize - 1 allocates exactly chunkSize
            ' (256) bytes.
            Dim buffer(chunkSize - 1) As Byte
            Dim retrievedBytes As Long = reader.GetBytes(4, startIndex, buffer, 0, chunkSize)
            stream.Write(buffer, 0, retrievedBytes)
            startIndex += retrievedBytes
            ' A chunk shorter than 256 ends the loop. For a 600-byte value the reads return 256,
            ' 256 and 88, so it stops at offset 600. For exactly 512 bytes, a third read returns
            ' 0, writes nothing and stops.
            If retrievedBytes <> chunkSize Then
                Exit Do
            End If
        Loop
        Finally
            con.Close()
        End Try

        RetrieveFile = stream.ToArray()
        stream.Dispose()
    End Function

    ''' <summary>
    ''' Same as the grid 2 handler but tags the selection as grid 3, so Button1 reads DataGridView3.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        Try
            lbl_datagrid_no.Text = 3
            Dim i As Integer = DataGridView3.CurrentRow.Index
            RichTextBox1.Text = (" <<متن درخواست>> " + Environment.NewLine) + ("------------------------------------------------------------------------------") + Environment.NewLine & DataGridView3.Item(6, i).Value
            main.lbl_peygiri_id.Text = DataGridView3.Item(0, i).Value
            main.lbl_moshakhasat_id.Text = DataGridView3.Item(1, i).Value
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the text box as RTF into the temp folder under the application directory and opens it
    ''' with the shell's default program. The name is the minute and second joined without padding;
    ''' minute 12, second 5 gives "125.RTF". If the folder is missing, SaveFile throws, the message
    ''' is shown and the form stays open.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim filename As String
            filename = My.Application.Info.DirectoryPath & "\temp\" & Now.Minute() & Now.Second() & ".RTF"
            RichTextBox1.SaveFile(filename)
            System.Diagnostics.Process.Start(filename)
            Me.Close()
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
