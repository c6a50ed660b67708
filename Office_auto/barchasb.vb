' Shows the current user's barchasb entries as a two-group tree, and lists the matching rows of
' View_barchasb when an entry is picked. The tree is filled from tbl_barchasb by load_combo on
' load and rebuilt by search_links as TextBox1 changes. Selecting a child node copies its text
' into lbl_onvan, which load_data reads together with five filter boxes to query the view into the
' grid. Every query shares the form-level connection: connect() sets its string, then the method
' opens and closes it around the fill. Double-clicking a grid row hands either the record id or
' the letter number to the search form and closes this form.
Imports System.Data.SqlClient

Public Class barchasb
    ''' <summary>
    ''' Shared by every query on the form; each method closes it after its fill so the next
    ''' connect() can assign the string again.
    ''' </summary>
    Dim con As New SqlConnection
    Sub connect()
        ' SqlConnection only accepts a new ConnectionString while closed, so this must run between
        ' queries, never while the connection is open.
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub barchasb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_combo()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from View_barchasb for the entry named in lbl_onvan and the user in
    ''' login.txt_user, using the five filter boxes as substring filters.
    ''' </summary>
    Private Sub load_data()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ds1 As New DataSet, cmd1 As New SqlCommand, da1 As New SqlDataAdapter

            Dim id_user As String
            id_user = login.txt_user.Text
            Dim id_barchasb As String
            id_barchasb = lbl_onvan.Text

            connect()
            ds1.Clear()
            cmd1.Parameters.Clear()
            ' AND binds tighter than OR, so there are two branches. The first needs every filter
            ' to match as a substring. The second accepts rows whose sh_name and date_name are
            ' NULL, checking only date, time and subject. An empty box turns into LIKE '%%', which
            ' matches any non-NULL value. For example, "abc" in TextBox4 gives mozoo LIKE '%abc%'.
            cmd1.CommandText = "SELECT barchasb_onvan, tbl_name_moshakhasat_id, date_erja, time_erja, vaziyat, erja_dahande_id, mozoo, sh_name, date_name, tbl_users_id FROM         dbo.View_barchasb WHERE     (barchasb_onvan = @barchasb_onvan) AND (tbl_users_id = @tbl_users_id) AND (date_erja LIKE '%' + @date_erja + '%')" & _
                               " AND (time_erja LIKE '%' + @time_erja + '%')" & " " & _
                               "   AND (mozoo LIKE '%' + @mozoo + '%') AND (sh_name LIKE '%' + @sh_name + '%') AND (date_name LIKE '%' + @date_name + '%') OR " & _
                               "  (barchasb_onvan = @barchasb_onvan) AND (tbl_users_id = @tbl_users_id) AND (date_erja LIKE N'%' + @date_erja + N'%') AND " & _
                               " (time_erja LIKE N'%' + @time_erja + N'%') AND (mozoo LIKE N'%' + @mozoo + N'%') AND (sh_name IS NULL) AND (date_name IS NULL)"
            cmd1.Parameters.Clear()
            ' All parameters are sent as NVarChar, so the user id and entry title are compared as
            ' text.
            cmd1.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = id_user.ToString
            cmd1.Parameters.Add("@barchasb_onvan", SqlDbType.NVarChar).Value = id_barchasb.ToString
            cmd1.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = TextBox2.Text
            cmd1.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = TextBox3.Text
            cmd1.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = TextBox4.Text
            cmd1.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = TextBox5.Text
            cmd1.Parameters.Add("@date_name", SqlDbType.NVarChar).Value = TextBox6.Text
            cmd1.Connection = con
            da1.SelectCommand = cmd1
            da1.SelectCommand.Connection = con
            con.Open()
            da1.Fill(ds1, "View_barchasb")
            con.Close()
            DataGridView1.DataSource = ds1
            DataGridView1.DataMember = "View_barchasb"

            ' Indexes follow the SELECT column order. Columns 0, 1, 4, 5 and 9 are hidden, and 2,
            ' 3, 6, 7 and 8 get headers. Reordering the SELECT means updating these indexes and
            ' those in the double-click handler.
            With DataGridView1
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(9).Visible = False
                .Columns(2).HeaderText = "تاریخ ارجاع"
                .Columns(3).HeaderText = "زمان ارجاع"
                .Columns(6).HeaderText = "موضوع"
                .Columns(7).HeaderText = "شماره نامه"
                .Columns(8).HeaderText = "تاریخ نامه"

            End With
        Catch ex As Exception
            ' The connection is closed so a failed fill does not leave it open for the next
            ' connect(); the error text is then shown.
            con.Close()
            MessageBox.Show(ex.Message)

        End Try
        ' Sits outside the Try, so the cursor is restored on both success and failure.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Tries to create View_barchasb. If that throws, for instance because the view already exists,
    ''' the Catch drops the view instead, without recreating it in the same call.
    ''' </summary>
    Private Sub make_view_barchasb()
        Try
            Dim mycom As New SqlCommand
            Dim consTR As String
            consTR = "CREATE VIEW View_barchasb AS " & _
            "SELECT  MIN(dbo.tbl_barchasb_sabt.barchasb_onvan) AS barchasb_onvan, dbo.tbl_name_erja.tbl_name_moshakhasat_id, MIN(dbo.tbl_name_erja.date_erja) AS date_erja, " & _
            "MIN(dbo.tbl_name_erja.time_erja) AS time_erja, MIN(dbo.tbl_name_erja.vaziyat) AS vaziyat, MIN(dbo.tbl_name_erja.erja_dahande_id) AS erja_dahande_id,  " & _
            "MIN(dbo.tbl_name_moshakhasat.mozoo) AS mozoo, MIN(dbo.tbl_name_moshakhasat.sh_name) AS sh_name, MIN(dbo.tbl_name_moshakhasat.date_name) AS date_name, " & _
            " MIN(dbo.tbl_barchasb_sabt.tbl_users_id) AS tbl_users_id " & _
            "FROM   dbo.tbl_barchasb_sabt INNER JOIN " & _
            "dbo.tbl_name_erja ON dbo.tbl_barchasb_sabt.tbl_name_moshakhasat_id = dbo.tbl_name_erja.tbl_name_moshakhasat_id INNER JOIN " & _
            "dbo.tbl_name_moshakhasat ON dbo.tbl_name_erja.tbl_name_moshakhasat_id = dbo.tbl_name_moshakhasat.id " & _
            "GROUP BY dbo.tbl_name_erja.tbl_name_moshakhasat_id"


            mycom.CommandType = CommandType.Text
            mycom.CommandText = consTR
            mycom.Connection = con
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            Dim myreader As SqlDataReader
            ' The statement is run through a reader whose loop does nothing. Closing it afterwards
            ' frees the connection for the next command.
            myreader = mycom.ExecuteReader
            While myreader.Read

            End While
            myreader.Close()
        Catch ex As Exception
            ' An exception thrown here is not caught and reaches the caller.
            Dim mycom As New SqlCommand
            Dim consTR As String
            consTR = "drop VIEW View_barchasb"
            mycom.CommandType = CommandType.Text
            mycom.CommandText = consTR
            mycom.Connection = con
            If (con.State = ConnectionState.Closed) Then
                con.Open()
            End If
            Dim myreader As SqlDataReader
            myreader = mycom.ExecuteReader
            While myreader.Read

            End While
            myreader.Close()
        End Try
    End Sub

    Private Sub load_combo()
        Try

            Dim ds As New DataSet, cmd As New SqlCommand, da As New SqlDataAdapter

            Dim id_user As String
            id_user = login.txt_user.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            ' Returns entries owned by user id '1' together with those of the logged-in user.
            cmd.CommandText = "SELECT * From tbl_barchasb where tbl_users_id='1' or tbl_users_id=@tbl_users_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = id_user.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_barchasb")
            con.Close()
            Dim bs As New BindingSource
            bs.DataSource = ds
            bs.DataMember = "tbl_barchasb"

            ' Integer keys are converted to the strings "0" and "1". The children below are then
            ' reached by index, so these two roots must be added in this order.
            TreeView1.Nodes.Add(0, "برچسب های مدیر")
            TreeView1.Nodes.Add(1, "برچسب های من")
            For c As Integer = 0 To bs.Count - 1
                ' Uses column positions from SELECT *. If column 1 equals 1, the row goes under
                ' the first root, otherwise under the second. Column 2 supplies the node text.
                If (ds.Tables("tbl_barchasb").Rows(c).Item(1) = 1) Then
                    TreeView1.Nodes(0).Nodes.Add(ds.Tables("tbl_barchasb").Rows(c).Item(2))
                Else
                    TreeView1.Nodes(1).Nodes.Add(ds.Tables("tbl_barchasb").Rows(c).Item(2))
                End If


            Next
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Column 8 is date_name. When it is NULL, column 1 (the record id) goes to search.lbl_id;
    ''' otherwise column 7 (the letter number) goes to search.TextBox4. Errors, such as having no
    ''' current row, are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim i As Integer
            i = DataGridView1.CurrentRow.Index
            If IsDBNull(DataGridView1.Item(8, i).Value) Then
                search.lbl_id.Text = DataGridView1.Item(1, i).Value
                search.Show()
                Me.Close()
            Else
                search.TextBox4.Text = DataGridView1.Item(7, i).Value
                search.Show()
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        load_data()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' The roots are recognised by their text, so a child whose text equals a root label would
        ' also be skipped.
        If TreeView1.SelectedNode.Text = "برچسب های مدیر" Or TreeView1.SelectedNode.Text = "برچسب های من" Then
            Exit Sub
        End If
        ' lbl_onvan carries the chosen entry title to load_data, which reads it as
        ' @barchasb_onvan.
        lbl_onvan.Text = TreeView1.SelectedNode.Text
        load_data()
    End Sub
    ''' <summary>
    ''' Clears the tree and refills it with entries whose barchasb contains TextBox1's text, sorted
    ''' by barchasb.
    ''' </summary>
    Private Sub search_links()

        Try

            TreeView1.Nodes.Clear()
            Dim ser_links As String
            ser_links = TextBox1.Text
            Dim ds As New DataSet, cmd As New SqlCommand, da As New SqlDataAdapter
            Dim id_user As String
            id_user = login.txt_user.Text
            connect()
            ds.Tables.Clear()
            ds.Clear()
            cmd.Parameters.Clear()
            ' Each OR branch pairs an owner condition with the same substring test. An empty
            ' TextBox1 therefore lists every non-NULL entry of user '1' and the current user.
            cmd.CommandText = "SELECT * From tbl_barchasb where tbl_users_id='1' and barchasb like '%'+ @barchasb +'%' or tbl_users_id=@tbl_users_id and barchasb like '%'+ @barchasb +'%' order by barchasb "
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_users_id", SqlDbType.NVarChar).Value = id_user.ToString
            cmd.Parameters.Add("@barchasb", SqlDbType.NVarChar).Value = ser_links.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_barchasb")
            con.Close()
            Dim bs2 As New BindingSource
            bs2.DataSource = ds
            bs2.DataMember = "tbl_barchasb"

            TreeView1.Nodes.Add(0, "برچسب های مدیر")
            TreeView1.Nodes.Add(1, "برچسب های من")
            For c As Integer = 0 To bs2.Count - 1
                If (ds.Tables("tbl_barchasb").Rows(c).Item(1) = 1) Then
                    TreeView1.Nodes(0).Nodes.Add(ds.Tables("tbl_barchasb").Rows(c).Item(2))
                Else
                    TreeView1.Nodes(1).Nodes.Add(ds.Tables("tbl_barchasb").Rows(c).Item(2))
                End If


            Next
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        search_links()
        ' Expands every node so matches are visible without clicking the roots.
        TreeView1.ExpandAll()
    End Sub

    Private Sub barchasb_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Dim wl As Integer
        ' Five boxes share the form width minus 80. Assigning the Double quotient to an Integer
        ' rounds it. For example, a width of 880 gives wl = 160.
        wl = (Me.Width - 80) / 5
        TextBox2.Width = wl
        TextBox3.Width = wl
        TextBox4.Width = wl
        TextBox5.Width = wl
        TextBox6.Width = wl
        ' The boxes are laid out right to left, 33 px above the grid, with 3 px gaps. With width
        ' 880, TextBox2 sits at x = 660, TextBox3 at 497, TextBox4 at 334, TextBox5 at 171 and
        ' TextBox6 at 8.
        TextBox2.Location = New Point(Me.Width - wl - 60, DataGridView1.Location.Y - 33)
        TextBox3.Location = New Point(TextBox2.Location.X - wl - 3, TextBox2.Location.Y)
        TextBox4.Location = New Point(TextBox3.Location.X - wl - 3, TextBox2.Location.Y)
        TextBox5.Location = New Point(TextBox4.Location.X - wl - 3, TextBox2.Location.Y)
        TextBox6.Location = New Point(TextBox5.Location.X - wl - 3, TextBox2.Location.Y)

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' Each filter box re-queries on every text change, so typing runs one query per keystroke
        ' against the entry named in lbl_onvan.
        load_data()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        load_data()
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        load_data()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        load_data()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        load_data()
    End Sub
End Class
