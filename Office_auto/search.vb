' Searches letter referral records in SQL Server and opens the one the user picks. load_data
' builds a query from the filter text boxes, the status clauses gathered in lbl_con_str and the
' optional user clause in Label1, then fills DataGridView1, hides bookkeeping columns and colours
' rows by noe_name. Changes to the text boxes and to the chk_dide_nashode, chk_baz_shode and
' CheckBox1 checkboxes rerun load_data, so the grid follows the filters live. Double-clicking a
' row checks that the current user has a referral for that letter, rebinds main's grid, and then
' OPENWORK copies cells into labels on main or mortabet and shows open_work or payam_view. All
' queries share the single con field, which connect points at connectiondb.con_str before each
' use.
Imports System.Data.SqlClient
Public Class search
    ''' <summary>
    ''' One connection object is reused by every query in the form and is opened and closed around
    ''' each Fill, so it is never left open between calls.
    ''' </summary>
    Dim con As New SqlConnection
    ''' <summary>
    ''' Only sets the connection string and does not open anything, so it must run while con is
    ''' closed.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    ''' <summary>
    ''' Closing the search form triggers main's refresh button, but only while that button is
    ''' visible, so main reloads its own list when a search ends.
    ''' </summary>
    Private Sub search_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If main.btn_refresh.Visible = True Then
            main.btn_refresh.PerformClick()
        End If
    End Sub

    Private Sub search_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' If these boxes start unchecked, these assignments raise CheckedChanged, which appends
        ' the SA and VA clauses to lbl_con_str and runs load_data, so the first search happens
        ' here.
        chk_dide_nashode.Checked = True
        chk_baz_shode.Checked = True

        ' Checked means Label1 adds the current-user clause, so results start limited to the
        ' logged-in user's own referrals.
        CheckBox1.Checked = True
        ' The ninth character of main's permission text decides whether the user may clear the
        ' user filter; with it disabled the box stays checked. A permission text shorter than nine
        ' characters makes Mid return an empty string, and CDbl then throws.
        If CDbl(Mid(main.lbl_permission.Text, 9, 1)) = 1 Then
            CheckBox1.Enabled = True
        Else
            CheckBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the current row into the form that will show the letter. Cell indexes follow the
    ''' joined query in load_data: 1 vaziyat, 2 letter id, 3 noe_name, 4 mozoo, 5 ferestande, 7
    ''' girande, 8 girande_onvan, 11 referral ID, 12 tozih.
    ''' </summary>
    Private Sub OPENWORK() 'WENDOW_OPEN

        Dim indexes As Integer
        Try

            ' With no current row this throws, and the catch below shows the message instead of
            ' opening anything.
            indexes = DataGridView1.CurrentRow.Index

            ' When mortabet is open, the pick only fills its letter id and subject, and the search
            ' closes.
            If mortabet.Visible = True Then
                mortabet.lbl_moshakhasat_id.Text = DataGridView1.Item(2, indexes).Value
                mortabet.lbl_onvan.Text = DataGridView1.Item(4, indexes).Value
                Me.Close()
            Else
                main.lbl_moshakhasat_id.Text = DataGridView1.Item(2, indexes).Value
                main.lbl_girande.Text = DataGridView1.Item(7, indexes).Value
                main.lbl_ferestande.Text = DataGridView1.Item(5, indexes).Value
                main.lbl_onvan.Text = DataGridView1.Item(8, indexes).Value

                ' Closing the default instance first means the next use of open_work builds a
                ' fresh form. The blocks below only enable buttons, so no state from an earlier
                ' letter carries over.
                open_work.Close()
                ' The vaziyat code in cell 1 picks which buttons are enabled. DN and BS enable the
                ' same set, ER and BA enable the same set, and VI also turns btn_peygiri off.
                If DataGridView1.Rows(indexes).Cells(1).Value = "DN" Then
                    open_work.btn_link.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_baygani.Enabled = True
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                End If

                If DataGridView1.Rows(indexes).Cells(1).Value = "BS" Then
                    open_work.btn_link.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_baygani.Enabled = True
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                End If

                If DataGridView1.Rows(indexes).Cells(1).Value = "VI" Then
                    open_work.btn_edit.Enabled = True
                    open_work.btn_peygiri.Enabled = False
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True

                End If

                If DataGridView1.Rows(indexes).Cells(1).Value = "ER" Then
                    open_work.btn_save.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_link.Enabled = True
                    open_work.btn_peyvast.Enabled = True

                End If
                If DataGridView1.Rows(indexes).Cells(1).Value = "BA" Then
                    open_work.btn_save.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_link.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                End If

                ' The letter id, the referral ID and the subject are passed before Show, so
                ' open_work has them when it loads.
                open_work.lbl_moshakhasat_id.Text = DataGridView1.Item(2, indexes).Value
                open_work.lbl_id.Text = DataGridView1.Item(11, indexes).Value
                open_work.Text = DataGridView1.Item(4, indexes).Value
                open_work.lbl_name_name.Text = DataGridView1.Item(4, indexes).Value
                open_work.Show()

                ' A PA row is shown as a message rather than a work item. The open_work form just
                ' shown is closed, and payam_view receives the tozih text in cell 12 plus both
                ' ids.
                If DataGridView1.Rows(indexes).Cells(3).Value = "PA" Then
                    open_work.Close()
                    payam_view.RichTextBox1.Text = DataGridView1.Item(12, indexes).Value
                    payam_view.lbl_id.Text = DataGridView1.Item(11, indexes).Value
                    payam_view.lbl_moshakhasat_id.Text = DataGridView1.Item(2, indexes).Value
                    payam_view.Show()
                End If
                ' The user id text is compared numerically with 1, so a non-numeric id throws here
                ' and reaches the catch. For user 1 an SA row also gets btn_edit.
                If login.txt_user.Text = 1 And DataGridView1.Rows(indexes).Cells(3).Value = "SA" Then
                    open_work.btn_edit.Enabled = True

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs on double-click despite its name. It checks the current user's referral rows for the
    ''' chosen letter, then hands the row to OPENWORK or refuses.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Me.Cursor = Cursors.WaitCursor
        Dim index As Integer

        Try
            index = DataGridView1.CurrentRow.Index

            ' Takes cell 0, which is tbl_karbar_id in the joined query. In the main path OPENWORK
            ' overwrites it with the letter id from cell 2.
            main.lbl_moshakhasat_id.Text = DataGridView1.Item(0, index).Value

            Try

                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                Dim user As String = login.txt_user.Text
                Dim moshakhasat As String = DataGridView1.Item(2, index).Value
                connect()


                ds.Clear()

                cmd.Parameters.Clear()
                ' Returns only the referral rows that match both the chosen letter and the
                ' logged-in user, so an empty result means this user has no referral for the
                ' letter.
                cmd.CommandText = "SELECT * From tbl_name_erja where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id and tbl_karbar_id=@tbl_karbar_id "
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moshakhasat.ToString
                cmd.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = user.ToString

                cmd.Connection = con
                da.SelectCommand = cmd

                da.SelectCommand.Connection = con
                con.Open()
                Try
                    da.Fill(ds, "tbl_name_erja")
                Finally
                    con.Close()
                End Try

                ' BindingSource1 is used only for its Count in the permission check below.
                BindingSource1.DataSource = ds
                BindingSource1.DataMember = "tbl_name_erja"
                main.DataGridView1.ClearSelection()
                ' Main's grid gets the search grid's own DataSet, not the referral rows just
                ' loaded, so row indexes in the two grids match and the selection can be copied by
                ' index.
                main.DataGridView1.DataSource = DataGridView1.DataSource
                main.DataGridView1.DataMember = DataGridView1.DataMember
                ' Moving the current cell to column 4 keeps CurrentRow on the clicked row, and its
                ' index then selects column 5 of the same row in main's grid.
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(4)
                main.DataGridView1.Item(5, DataGridView1.CurrentRow.Index).Selected = True
                main.DataGridView1.CurrentCell = main.DataGridView1.Item(5, DataGridView1.CurrentRow.Index)

                With main.DataGridView1
                    .Columns(1).Visible = False
                    .Columns(2).Visible = False
                    .Columns(3).Visible = False
                    .Columns(4).Visible = False
                    .Columns(12).Visible = False
                    .Columns(5).HeaderText = "موضوع کار"
                    .Columns(6).HeaderText = "فرستنده"
                    .Columns(7).HeaderText = "عنوان فرستنده"
                    .Columns(8).HeaderText = "گیرنده"
                    .Columns(9).HeaderText = "عنوان گیرنده"
                    .Columns(10).HeaderText = "تاریخ"
                    .Columns(11).HeaderText = "ساعت"
                    .Columns(13).HeaderText = "توضیحات"
                    .Columns(14).HeaderText = "ارجاع دهنده"
                    .Columns(16).HeaderText = "تاریخ نامه"
                    .Columns(15).HeaderText = "شماره نامه"
                    .Columns(18).HeaderText = "تاریخ دبیرخانه"
                    .Columns(17).HeaderText = "شماره دبیرخانه"
                End With
                ' Main's grid stays hidden while a letter is opened and is shown again only on the
                ' refusal path.
                main.DataGridView1.Visible = False
                ' User 1 opens any letter. Other users need at least one referral row: for
                ' example, a count of 0 shows the refusal message and reloads main.
                If login.txt_user.Text = 1 Then

                    OPENWORK()
                    Me.WindowState = FormWindowState.Minimized
                Else
                    If BindingSource1.Count > 0 Then

                        OPENWORK()
                        Me.WindowState = FormWindowState.Minimized
                    Else
                        MessageBox.Show("شما مجوز بازنمودن نامه را ندارید", msg_str.title_msg_buzz)
                        main.load_data()

                        main.DataGridView1.Visible = True
                        ' After main reloads, TopMost keeps the search form in front so the user
                        ' can pick again.
                        Me.TopMost = True

                    End If
                End If

            Catch ex As Exception

                MessageBox.Show(ex.Message)
            End Try

            ' Main's timer stops after every double-click, including one whose inner block failed,
            ' because that block catches its own errors.
            main.Timer1.Stop()

        Catch ex As Exception

        End Try
        ' Errors from the outer block are dropped silently, but the cursor is still restored here.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs on every filter change. It rebuilds the DataSet from scratch, so each keystroke costs a
    ''' full query that may run for up to 420 seconds.
    ''' </summary>
    Private Sub load_data()

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim mozoo As String = TextBox1.Text
            Dim sh_name As String = TextBox4.Text
            Dim moshakhasat_id As String = TextBox5.Text
            Dim feresstande_name As String = TextBox2.Text
            Dim feresstande_onvan As String = TextBox3.Text
            Dim girande As String = TextBox9.Text
            Dim girande_onvan As String = TextBox8.Text
            Dim sh_dabir As String = TextBox6.Text
            Dim mmddyy As String = TextBox7.Text

            connect()

            ' A non-empty lbl_id switches to a direct lookup: the first 200 View_karpooshe rows
            ' for that letter id and the current user, with no text filters applied.
            If lbl_id.Text <> "" Then

                ds.Clear()
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT TOP 200 * From View_karpooshe where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id and tbl_karbar_id=@tbl_karbar_id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = lbl_id.Text.ToString
                cmd.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                cmd.CommandTimeout = 420
                cmd.Connection = con
                da.SelectCommand = cmd

                da.SelectCommand.Connection = con
                con.Open()
                Try
                    da.Fill(ds, "tbl_name_moshakhasat")
                Finally
                    con.Close()
                End Try

                DataGridView1.DataSource = ds
                DataGridView1.DataMember = "tbl_name_moshakhasat"

            Else

                ds.Clear()
                cmd.Parameters.Clear()
                ' lbl_con_str is placed inside parentheses so that its OR clauses stay grouped
                ' before the ANDed filters. For example, a clause C with both status boxes checked
                ' gives (C or noe_name = N'SA' or noe_name = N'VA'). Each empty box gives LIKE
                ' '%%', which matches any value that is not NULL. Label1 may add the user clause,
                ' and order by id desc puts the highest referral IDs first.
                cmd.CommandText = "SELECT dbo.tbl_name_erja.tbl_karbar_id, dbo.tbl_name_erja.vaziyat, dbo.tbl_name_erja.tbl_name_moshakhasat_id, " & _
                                   "dbo.tbl_name_moshakhasat.noe_name, dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.ferestande, " & _
                                   "dbo.tbl_name_moshakhasat.ferestande_onvan, dbo.tbl_name_moshakhasat.girande, dbo.tbl_name_moshakhasat.girande_onvan, " & _
                                   "dbo.tbl_name_erja.date_erja, dbo.tbl_name_erja.time_erja, dbo.tbl_name_erja.ID, " & _
                                   "dbo.tbl_name_erja.tozih, dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N' ' + dbo.tbl_users.semat AS erja_dahande, " & _
                                   "dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, " & _
                                   "dbo.tbl_name_moshakhasat.sh_dabir_khane, dbo.tbl_name_moshakhasat.date_dabir_khane " & _
                                                  "FROM  dbo.tbl_name_moshakhasat INNER JOIN " & _
                                                  "      dbo.tbl_name_erja ON dbo.tbl_name_moshakhasat.ID = dbo.tbl_name_erja.tbl_name_moshakhasat_id INNER JOIN " & _
                                                  "dbo.tbl_users ON dbo.tbl_name_erja.erja_dahande_id = dbo.tbl_users.ID where (" & lbl_con_str.Text & ") and mozoo LIKE '%'+ @mozoo +'%' AND ferestande LIKE '%'+ @ferestande +'%' AND ferestande_onvan LIKE '%'+ @ferestande_onvan +'%' AND girande LIKE '%'+ @girande +'%' AND girande_onvan LIKE '%'+ @girande_onvan +'%' AND sh_name LIKE '%'+ @sh_name +'%' AND sh_dabir_khane LIKE '%'+ @sh_dabir_khane +'%' AND date_dabir_khane LIKE '%'+ @date_dabir_khane +'%' AND date_name LIKE '%'+ @date_name +'%'" & Label1.Text & " order by id desc"


                cmd.Parameters.Clear()

                cmd.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = mozoo.ToString
                cmd.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = sh_name.ToString
                ' The date_name filter takes its value from TextBox5.
                cmd.Parameters.Add("@date_name", SqlDbType.NVarChar).Value = moshakhasat_id.ToString
                cmd.Parameters.Add("@sh_dabir_khane", SqlDbType.NVarChar).Value = sh_dabir.ToString
                cmd.Parameters.Add("@date_dabir_khane", SqlDbType.NVarChar).Value = mmddyy.ToString

                cmd.Parameters.Add("@ferestande", SqlDbType.NVarChar).Value = feresstande_name.ToString
                cmd.Parameters.Add("@ferestande_onvan", SqlDbType.NVarChar).Value = feresstande_onvan.ToString
                cmd.Parameters.Add("@girande", SqlDbType.NVarChar).Value = girande.ToString
                cmd.Parameters.Add("@girande_onvan", SqlDbType.NVarChar).Value = girande_onvan.ToString
                ' This parameter is always added but only used when Label1 holds the user clause.
                cmd.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                cmd.CommandTimeout = 420
                cmd.Connection = con
                da.SelectCommand = cmd

                da.SelectCommand.Connection = con
                con.Open()
                Try
                    da.Fill(ds, "tbl_name_moshakhasat")
                Finally
                    con.Close()
                End Try

                DataGridView1.DataSource = ds
                DataGridView1.DataMember = "tbl_name_moshakhasat"
            End If
            ' The hide and header indexes assume the joined query's column order. A result with
            ' fewer than 18 columns makes Columns(17) throw, and the catch shows the message.
            With DataGridView1
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
                .Columns(12).Visible = False
                .Columns(13).Visible = False
                .Columns(11).Visible = False
                .Columns(4).HeaderText = "موضوع کار"
                .Columns(5).HeaderText = "فرستنده"
                .Columns(6).HeaderText = "عنوان فرستنده"
                .Columns(7).HeaderText = "گیرنده"
                .Columns(8).HeaderText = "عنوان گیرنده"
                .Columns(9).HeaderText = "تاریخ"
                .Columns(10).HeaderText = "ساعت"
                .Columns(12).HeaderText = "توضیحات"
                .Columns(13).HeaderText = "ارجاع دهنده"
                .Columns(14).HeaderText = "شماره نامه"
                .Columns(15).HeaderText = "تاریخ نامه"
                .Columns(17).HeaderText = "تاریخ دبیرخانه"
                .Columns(16).HeaderText = "شماره دبیرخانه"
            End With

            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Rows are coloured by noe_name in cell 3: SA purple, VA chocolate, and all others
                ' keep the default colour.
                If DataGridView1.Rows(i).Cells(3).Value = "SA" Then DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Purple
                If DataGridView1.Rows(i).Cells(3).Value = "VA" Then DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Chocolate


            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Adds or removes the SA status clause and reruns the search. CheckedChanged alternates
    ''' between the two branches, so the clause is appended once per check, and Replace removes
    ''' every copy.
    ''' </summary>
    Private Sub chk_dide_nashode_CheckedChanged(sender As Object, e As EventArgs) Handles chk_dide_nashode.CheckedChanged

        If chk_dide_nashode.Checked Then


            lbl_con_str.Text = lbl_con_str.Text & " or noe_name = N'SA'"

            Call load_data()

        Else

            lbl_con_str.Text = Replace(lbl_con_str.Text, " or noe_name = N'SA'", "")

            Call load_data()


        End If
    End Sub


    ''' <summary>
    ''' Same as the SA box, for the VA status clause.
    ''' </summary>
    Private Sub chk_baz_shode_CheckedChanged(sender As Object, e As EventArgs) Handles chk_baz_shode.CheckedChanged
        If chk_baz_shode.Checked Then


            lbl_con_str.Text = lbl_con_str.Text & " or noe_name = N'VA'"

            Call load_data()

        Else

            lbl_con_str.Text = Replace(lbl_con_str.Text, " or noe_name = N'VA'", "")

            Call load_data()


        End If
    End Sub


    ''' <summary>
    ''' Each of these text box handlers reruns the full search on every change, so typing filters
    ''' the grid live.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        load_data()
    End Sub


    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        load_data()
    End Sub


    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        load_data()
    End Sub


    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        load_data()
    End Sub


    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        load_data()
    End Sub
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs)
        load_data()
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs)
        load_data()
    End Sub


    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        load_data()
    End Sub


    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        load_data()
    End Sub

    ''' <summary>
    ''' Toggles the clause that load_data appends to its WHERE, limiting results to the logged-in
    ''' user's referrals. When Label1 is empty, all users' referrals are listed.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then

            Label1.Text = " and tbl_karbar_id=@tbl_karbar_id"
            load_data()


        Else
            Label1.Text = ""
            Call load_data()
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs)
        If chk_baz_shode.Checked Then


            lbl_con_str.Text = lbl_con_str.Text & " or noe_name = N'PA'"

            Call load_data()

        Else

            lbl_con_str.Text = Replace(lbl_con_str.Text, " or noe_name = N'PA'", "")

            Call load_data()


        End If
    End Sub

    ''' <summary>
    ''' This handler and the next are the ones wired to TextBox6 and TextBox7.
    ''' </summary>
    Private Sub TextBox6_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        load_data()
    End Sub

    Private Sub TextBox7_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        load_data()
    End Sub
End Class
