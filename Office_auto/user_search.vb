' Searches users and hands the chosen ones to whichever other open form is visible. load_data
' fills DataGridView1 from one of four queries. When the 15th character of main.lbl_permission is
' 1, it searches tbl_users by the two text boxes. Otherwise it lists the tbl_user_erja rows whose
' user_set_id is login.txt_user, and the text boxes play no part in that query. A double-click
' passes one row on, and Button1 passes every checked row. Each pass writes into row 0 of a target
' grid, appends an empty row and re-sorts with slot_first_comparer, so the next pick finds an
' empty row 0 again.
Imports System.Data.SqlClient
Public Class user_search
    ''' <summary>
    ''' A single connection is shared by every query and insert on the form. Each handler must close
    ''' it, in both the success path and the Catch, before connect() runs again. Setting
    ''' ConnectionString on an open SqlConnection throws InvalidOperationException.
    ''' </summary>
    Private con As New SqlConnection

    ''' <summary>
    ''' Called before every Open, so each query sets the connection string afresh from
    ''' connectiondb.con_str.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str

    End Sub

    ''' <summary>
    ''' Sorts a target grid on column 0 with the empty slot row first, where the next pick is written:
    ''' .NET's column sort puts empty cells first, Mono's puts them last.
    ''' </summary>
    Public Shared Sub sort_slot_first(ByVal grid As DataGridView)
        ' Uses the IComparer overload of DataGridView.Sort, which compares whole rows instead of
        ' one bound column, so the empty-first rule holds on both runtimes.
        grid.Sort(New slot_first_comparer)
    End Sub

    ''' <summary>
    ''' Orders rows by the text of cell 0, placing rows whose cell 0 is empty ahead of all others.
    ''' </summary>
    Private Class slot_first_comparer
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Convert.ToString turns both Nothing and DBNull into an empty string, so a blank cell
            ' and an unset cell both count as empty.
            Dim a As String = Convert.ToString(DirectCast(x, DataGridViewRow).Cells(0).Value)
            Dim b As String = Convert.ToString(DirectCast(y, DataGridViewRow).Cells(0).Value)
            ' Booleans order False before True, so an empty cell sorts first. For a = "" and b =
            ' "12" this gives False.CompareTo(True) = -1. Two empty cells give 0. Non-empty cells
            ' fall through to a culture-aware text compare, so "12" sorts before "5".
            If a = "" OrElse b = "" Then Return (a <> "").CompareTo(b <> "")
            Return String.Compare(a, b)
        End Function
    End Class
    ''' <summary>
    ''' Runs three independent Try blocks in turn: the user query into DataGridView1, the
    ''' tbl_erja_matn list into ComboBox1, and then the grid's column layout. A failure in one block
    ''' shows its own message prefix and does not stop the next block.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim data As New SqlDataAdapter
            Dim sql As String
            Dim name As String
            Dim family As String
            name = Me.TextBox1.Text
            family = Me.TextBox2.Text
            ' Mid is 1-based and returns one character, which VB compares with the number 1. Only
            ' "1" in that position picks the tbl_users search.
            If Mid(main.lbl_permission.Text, 15, 1) = 1 Then
                If CheckBox2.Checked = True Then

                    connect()
                    ds.Clear()
                    cmd.Parameters.Clear()

                    ' Both name and family are wrapped in % on both sides, so empty text boxes
                    ' match every name. The pass <> '' test drops users with an empty pass, and
                    ' also those with NULL, since NULL <> '' is not true in SQL.
                    sql = "SELECT  id, name, family, semat, mafogh_id,grp,pass From " _
                    & "tbl_users where name like '%'+ @name +'%' and family like '%'+ @family +'%' and grp like '%'+ @grp +'%' and pass <>''"
                    cmd.CommandText = sql
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = name.ToString
                    cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = family.ToString
                    ' The selected group ID is wrapped in commas before the LIKE. With ID 3 the
                    ' pattern is '%,3,%', which matches a grp of ",3,7," but not ",13,7,". If
                    ' SelectedValue is Nothing, ToString throws and the Catch below reports it.
                    cmd.Parameters.Add("@grp", SqlDbType.NVarChar).Value = "," & ComboBox2.SelectedValue.ToString & ","
                    cmd.Connection = con
                    data.SelectCommand = cmd
                    data.SelectCommand.Connection = con
                    con.Open()
                    data.Fill(ds, "tbl_users")
                    con.Close()
                    ' DataSource plus DataMember binds the grid to the named table inside the
                    ' DataSet. The query's columns appear after the grid's column 0, which holds
                    ' the check marks that Button1 and CheckBox1 use.
                    DataGridView1.DataSource = ds
                    DataGridView1.DataMember = "tbl_users"
                Else
                    connect()
                    ds.Clear()
                    cmd.Parameters.Clear()
                    sql = "SELECT  id, name, family, semat, mafogh_id,grp,pass From " _
                    & "tbl_users where name like '%'+ @name +'%' and family like '%'+ @family +'%' and pass <>''"
                    cmd.CommandText = sql
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = name.ToString
                    cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = family.ToString
                    cmd.Connection = con
                    data.SelectCommand = cmd
                    data.SelectCommand.Connection = con
                    con.Open()
                    data.Fill(ds, "tbl_users")
                    con.Close()
                    DataGridView1.DataSource = ds
                    DataGridView1.DataMember = "tbl_users"
                End If

            Else

                If CheckBox2.Checked = True Then

                    connect()

                    ds.Clear()
                    cmd.Parameters.Clear()

                    ' Rows come out ordered by sort_order, then name. The same ',id,' group
                    ' pattern is applied, but against tbl_users.grp through the join on user_id =
                    ' ID.
                    sql = "SELECT dbo.tbl_user_erja.user_id,dbo.tbl_user_erja.name, dbo.tbl_user_erja.family, dbo.tbl_user_erja.semat, dbo.tbl_user_erja.user_set_id, dbo.tbl_user_erja.sort_order, dbo.tbl_users.grp, dbo.tbl_users.pass FROM dbo.tbl_user_erja INNER JOIN dbo.tbl_users ON dbo.tbl_user_erja.user_id = dbo.tbl_users.ID where user_set_id=@user_set_id and  grp like '%' + @grp +'%' and pass <>'' order by sort_order, name"
                    cmd.CommandText = sql
                    cmd.Parameters.Clear()
                    ' The logged-in user's text is sent as NVarChar. SQL Server converts it as
                    ' needed to compare with user_set_id.
                    cmd.Parameters.Add("@user_set_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                    cmd.Parameters.Add("@grp", SqlDbType.NVarChar).Value = "," & ComboBox2.SelectedValue.ToString & ","
                    cmd.Connection = con
                    data.SelectCommand = cmd
                    data.SelectCommand.Connection = con
                    con.Open()
                    data.Fill(ds, "tbl_user_erja")
                    con.Close()
                    DataGridView1.DataSource = ds
                    DataGridView1.DataMember = "tbl_user_erja"
                Else
                    connect()
                    ds.Clear()
                    cmd.Parameters.Clear()
                    sql = "SELECT dbo.tbl_user_erja.user_id,dbo.tbl_user_erja.name, dbo.tbl_user_erja.family, dbo.tbl_user_erja.semat, dbo.tbl_user_erja.user_set_id, dbo.tbl_user_erja.sort_order, dbo.tbl_users.grp, dbo.tbl_users.pass FROM dbo.tbl_user_erja INNER JOIN dbo.tbl_users ON dbo.tbl_user_erja.user_id = dbo.tbl_users.ID where user_set_id=@user_set_id and pass <>'' order by sort_order, name"
                    cmd.CommandText = sql
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@user_set_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                    cmd.Connection = con
                    data.SelectCommand = cmd
                    data.SelectCommand.Connection = con
                    con.Open()
                    data.Fill(ds, "tbl_user_erja")
                    con.Close()
                    DataGridView1.DataSource = ds
                    DataGridView1.DataMember = "tbl_user_erja"
                End If

            End If
        Catch ex As Exception
            ' Closing here lets the next connect() set ConnectionString even when Open or Fill
            ' failed part-way.
            con.Close()
            MessageBox.Show("17" + ex.Message)
        End Try
        ' Reloaded on every call, so each keystroke in the text boxes also rebinds ComboBox1. The
        ' name and family locals are read but not used by this query.
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim data As New SqlDataAdapter
            Dim sql As String
            Dim name As String
            Dim family As String

            name = Me.TextBox1.Text
            family = Me.TextBox2.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()

            sql = "SELECT  * From " _
            & "tbl_erja_matn order by matn "
            cmd.CommandText = sql
            cmd.Parameters.Clear()
            cmd.Connection = con
            data.SelectCommand = cmd
            data.SelectCommand.Connection = con
            con.Open()
            data.Fill(ds, "tbl_erja_matn")
            con.Close()
            ' Binds to the first table of the DataSet, which is tbl_erja_matn here. The matn
            ' column is both shown and returned as the value. ComboBox1.Text is later written into
            ' target grids next to each picked user.
            ComboBox1.DataSource = ds.Tables(0)
            ComboBox1.ValueMember = "matn"
            ComboBox1.DisplayMember = "matn"
        Catch ex As Exception
            con.Close()
            MessageBox.Show("171" + ex.Message)
        End Try
        Try
            With DataGridView1

                ' Indices assume column 0 is the selection column, with bound columns from 1
                ' onward: id or user_id, name, family, semat, and then either mafogh_id and grp or
                ' user_set_id and sort_order. Columns 5 and 6 plus pass are hidden. If the grid
                ' has fewer columns, the index throws and "172" is shown.
                .Columns(0).Width = 60
                .Columns(1).Width = 68
                .Columns(2).Width = 110
                .Columns(3).Width = 110
                .Columns(4).Width = 345
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns("pass").Visible = False
                .Columns(0).HeaderText = "انتخاب"
                .Columns(1).HeaderText = "شناسه"
                .Columns(2).HeaderText = "نام"
                .Columns(3).HeaderText = "نام خانوادگی"
                .Columns(4).HeaderText = "سمت"
            End With
        Catch ex As Exception
            con.Close()
            MessageBox.Show("172" + ex.Message)
        End Try
    End Sub
    Private Sub user_search_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' CheckBox2 and ComboBox2 are revealed only when CheckBox1 is visible. Otherwise the group
        ' filter cannot be switched on from this form.
        If Me.CheckBox1.Visible = True Then
            Me.CheckBox2.Visible = True
            Me.ComboBox2.Visible = True
        End If
        load_data()
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Every edit of either search box reruns the whole load_data, including the combo reload.
        load_data()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        load_data()
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click on a header picks no one; on a cell, that cell's row is the current one.
        If e.RowIndex < 0 Then Exit Sub
        ' Later code reads columns 1–4 of this row: 1 is the id, 2 the name, 3 the family and 4
        ' the semat.
        Dim myrowindex As Integer = DataGridView1.CurrentRow.Index
        Try

            ' Each If below tests a different form independently. If several are visible, one
            ' double-click fills all of them.
            If user_manage.Visible = True Then
                user_manage.lbl_mafogh_id.Text = DataGridView1.Item(1, myrowindex).Value
                user_manage.lbl_mafogh_name.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
            End If
            If erja_name.Visible = True Then
                ' A grid holding a single row gets a second one first. AllowUserToAddRows is then
                ' switched on while row 0 is written, and switched off again after a fresh row is
                ' appended.
                If erja_name.DataGridView1.RowCount = 1 Then
                    erja_name.DataGridView1.Rows.Add(1)
                End If
                erja_name.DataGridView1.AllowUserToAddRows = True
                erja_name.DataGridView1.Item(0, 0).Value = DataGridView1.Item(1, myrowindex).Value
                erja_name.DataGridView1.Item(1, 0).Value = DataGridView1.Item(2, myrowindex).Value
                erja_name.DataGridView1.Item(2, 0).Value = DataGridView1.Item(3, myrowindex).Value
                erja_name.DataGridView1.Item(3, 0).Value = ComboBox1.Text
                erja_name.DataGridView1.Rows.Add(1)
                erja_name.DataGridView1.AllowUserToAddRows = False

                ' Moves the just-appended empty row to index 0, so the next pick fills it instead
                ' of overwriting this one.
                user_search.sort_slot_first(erja_name.DataGridView1)
            End If

            If name_varede.Visible = True Then

                ' Both branches append the picked user to DataGridView2 in the same way. Only when
                ' lbl_girande_id is not "000" are the three girande labels also set to this user.
                If name_varede.lbl_girande_id.Text = "000" Then
                    If name_varede.DataGridView2.RowCount = 1 Then
                        name_varede.DataGridView2.Rows.Add(1)
                    End If
                    name_varede.DataGridView2.AllowUserToAddRows = True
                    name_varede.DataGridView2.Item(0, 0).Value = DataGridView1.Item(1, myrowindex).Value
                    name_varede.DataGridView2.Item(1, 0).Value = DataGridView1.Item(2, myrowindex).Value
                    name_varede.DataGridView2.Item(2, 0).Value = DataGridView1.Item(3, myrowindex).Value
                    name_varede.DataGridView2.Item(3, 0).Value = DataGridView1.Item(4, myrowindex).Value
                    name_varede.DataGridView2.Rows.Add(1)
                    name_varede.DataGridView2.AllowUserToAddRows = False
                    user_search.sort_slot_first(name_varede.DataGridView2)
                Else
                    If name_varede.DataGridView2.RowCount = 1 Then
                        name_varede.DataGridView2.Rows.Add(1)
                    End If
                    name_varede.DataGridView2.AllowUserToAddRows = True
                    name_varede.DataGridView2.Item(0, 0).Value = DataGridView1.Item(1, myrowindex).Value
                    name_varede.DataGridView2.Item(1, 0).Value = DataGridView1.Item(2, myrowindex).Value
                    name_varede.DataGridView2.Item(2, 0).Value = DataGridView1.Item(3, myrowindex).Value
                    name_varede.DataGridView2.Item(3, 0).Value = DataGridView1.Item(4, myrowindex).Value
                    name_varede.DataGridView2.Rows.Add(1)
                    name_varede.DataGridView2.AllowUserToAddRows = False
                    user_search.sort_slot_first(name_varede.DataGridView2)
                    ' Set after the sort. The labels take the id, the full name (name and family
                    ' joined by a space) and the semat of the picked row.
                    name_varede.lbl_girande_id.Text = DataGridView1.Item(1, myrowindex).Value
                    name_varede.lbl_girande_name.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
                    name_varede.lbl_girande_onvan.Text = DataGridView1.Item(4, myrowindex).Value
                End If

            End If
            If peygiri_set.Visible = True Then
                ' Fills the labels and only then enables Button2, so that button is usable only
                ' after a pick.
                peygiri_set.lbl_peygir_shavande_id.Text = DataGridView1.Item(1, myrowindex).Value
                peygiri_set.lbl_peygir_shavande_name.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
                peygiri_set.Button2.Enabled = True
            End If
            If ersal_payam.Visible = True Then
                If ersal_payam.DataGridView1.RowCount = 1 Then
                    ersal_payam.DataGridView1.Rows.Add(1)
                End If
                ersal_payam.DataGridView1.AllowUserToAddRows = True
                ersal_payam.DataGridView1.Item(0, 0).Value = DataGridView1.Item(1, myrowindex).Value
                ersal_payam.DataGridView1.Item(1, 0).Value = DataGridView1.Item(2, myrowindex).Value
                ersal_payam.DataGridView1.Item(2, 0).Value = DataGridView1.Item(3, myrowindex).Value
                ersal_payam.DataGridView1.Rows.Add(1)
                ersal_payam.DataGridView1.AllowUserToAddRows = False
                user_search.sort_slot_first(ersal_payam.DataGridView1)
            End If
            ' lbl_entekhab chooses how ersale_name takes the pick: 3 sets the sender labels, 2
            ' appends to DataGridView2, and 1 does both that append and the txt_girande/txt_onvan
            ' fields. The text is compared with a number, so it must hold a numeric string;
            ' otherwise the conversion throws into the empty Catch.
            If ersale_name.Visible = True And ersale_name.lbl_entekhab.Text = 3 Then
                ersale_name.lbl_ferestande.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
                ersale_name.lbl_ferestande_id.Text = DataGridView1.Item(1, myrowindex).Value
                ' The labels are written before LOAD_ferestande and janeshin_check are called, so
                ' both methods see the new sender.
                ersale_name.LOAD_ferestande()
                ersale_name.janeshin_check()

            End If

            ' Writes five cells, with the selected ComboBox1 text in column 4.
            If ersale_name.Visible = True And ersale_name.lbl_entekhab.Text = 2 Then
                If ersale_name.DataGridView2.RowCount = 1 Then
                    ersale_name.DataGridView2.Rows.Add(1)
                End If
                ersale_name.DataGridView2.AllowUserToAddRows = True
                ersale_name.DataGridView2.Item(0, 0).Value = DataGridView1.Item(1, myrowindex).Value
                ersale_name.DataGridView2.Item(1, 0).Value = DataGridView1.Item(2, myrowindex).Value
                ersale_name.DataGridView2.Item(2, 0).Value = DataGridView1.Item(3, myrowindex).Value
                ersale_name.DataGridView2.Item(3, 0).Value = DataGridView1.Item(4, myrowindex).Value
                ersale_name.DataGridView2.Item(4, 0).Value = ComboBox1.Text
                ersale_name.DataGridView2.Rows.Add(1)
                ersale_name.DataGridView2.AllowUserToAddRows = False

                user_search.sort_slot_first(ersale_name.DataGridView2)
                ersale_name.janeshin_check()
            End If
            ' Also fills txt_girande and txt_onvan before appending the same five cells as mode 2.
            If ersale_name.Visible = True And ersale_name.lbl_entekhab.Text = 1 Then

                If ersale_name.DataGridView2.RowCount = 1 Then
                    ersale_name.DataGridView2.Rows.Add(1)
                End If
                ersale_name.txt_girande.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
                ersale_name.txt_onvan.Text = DataGridView1.Item(4, myrowindex).Value

                ersale_name.DataGridView2.AllowUserToAddRows = True
                ersale_name.DataGridView2.Item(0, 0).Value = DataGridView1.Item(1, myrowindex).Value
                ersale_name.DataGridView2.Item(1, 0).Value = DataGridView1.Item(2, myrowindex).Value
                ersale_name.DataGridView2.Item(2, 0).Value = DataGridView1.Item(3, myrowindex).Value
                ersale_name.DataGridView2.Item(3, 0).Value = DataGridView1.Item(4, myrowindex).Value
                ersale_name.DataGridView2.Item(4, 0).Value = ComboBox1.Text
                ersale_name.DataGridView2.Rows.Add(1)
                ersale_name.DataGridView2.AllowUserToAddRows = False

                user_search.sort_slot_first(ersale_name.DataGridView2)
                ersale_name.janeshin_check()
            End If
            If user_group.Visible = True Then
                user_group.lbl_user_id.Text = DataGridView1.Item(1, myrowindex).Value
                ' lbl_user holds name, family and semat joined by single spaces.
                user_group.lbl_user.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value & " " & DataGridView1.Item(4, myrowindex).Value
                user_group.DataGridView1.Enabled = True
            End If
            If yaddasht_send.Visible = True Then
                yaddasht_send.lbl_ferestande.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
                yaddasht_send.lbl_ferestande_id.Text = DataGridView1.Item(1, myrowindex).Value
            End If

            If janeshin.Visible = True Then
                janeshin.lbl_ferestande.Text = DataGridView1.Item(2, myrowindex).Value & " " & DataGridView1.Item(3, myrowindex).Value
                janeshin.lbl_ferestande_id.Text = DataGridView1.Item(1, myrowindex).Value
            End If

        Catch ex As Exception

        End Try

        ' The form closes whether or not any assignment above threw, since the Catch swallows
        ' every error.
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer = 0
        ' Walks every grid row. Each checked row is copied to the visible target forms and, when
        ' user_erja is open, also inserted into tbl_user_erja.
        For i = 0 To DataGridView1.RowCount - 1 Step 1

            ' Matches the "True" that CheckBox1 writes and a ticked check cell.
            If DataGridView1.Item(0, i).Value = "True" Then
                ' One Try covers all target forms for this row. An exception skips the remaining
                ' forms for this row only, and the loop goes on to the next row.
                Try
                    If erja_name.Visible = True Then
                        If erja_name.DataGridView1.RowCount = 1 Then
                            erja_name.DataGridView1.Rows.Add(1)
                        End If
                        erja_name.DataGridView1.AllowUserToAddRows = True
                        erja_name.DataGridView1.Item(0, 0).Value = DataGridView1.Item(1, i).Value
                        erja_name.DataGridView1.Item(1, 0).Value = DataGridView1.Item(2, i).Value
                        erja_name.DataGridView1.Item(2, 0).Value = DataGridView1.Item(3, i).Value
                        erja_name.DataGridView1.Item(3, 0).Value = ComboBox1.Text
                        erja_name.DataGridView1.Rows.Add(1)
                        erja_name.DataGridView1.AllowUserToAddRows = False

                        user_search.sort_slot_first(erja_name.DataGridView1)
                    End If

                    If ersal_payam.Visible = True Then
                        If ersal_payam.DataGridView1.RowCount = 1 Then
                            ersal_payam.DataGridView1.Rows.Add(1)
                        End If
                        ersal_payam.DataGridView1.AllowUserToAddRows = True
                        ersal_payam.DataGridView1.Item(0, 0).Value = DataGridView1.Item(1, i).Value
                        ersal_payam.DataGridView1.Item(1, 0).Value = DataGridView1.Item(2, i).Value
                        ersal_payam.DataGridView1.Item(2, 0).Value = DataGridView1.Item(3, i).Value
                        ersal_payam.DataGridView1.Rows.Add(1)
                        ersal_payam.DataGridView1.AllowUserToAddRows = False
                        user_search.sort_slot_first(ersal_payam.DataGridView1)
                    End If
                    If name_varede.Visible = True Then
                        If name_varede.DataGridView2.RowCount = 1 Then
                            name_varede.DataGridView2.Rows.Add(1)
                        End If
                        name_varede.DataGridView2.AllowUserToAddRows = True
                        name_varede.DataGridView2.Item(0, 0).Value = DataGridView1.Item(1, i).Value
                        name_varede.DataGridView2.Item(1, 0).Value = DataGridView1.Item(2, i).Value
                        name_varede.DataGridView2.Item(2, 0).Value = DataGridView1.Item(3, i).Value
                        name_varede.DataGridView2.Item(3, 0).Value = DataGridView1.Item(4, i).Value
                        name_varede.DataGridView2.Rows.Add(1)
                        name_varede.DataGridView2.AllowUserToAddRows = False

                        user_search.sort_slot_first(name_varede.DataGridView2)
                    End If


                    If ersale_name.Visible = True And ersale_name.lbl_entekhab.Text = 2 Then
                        If ersale_name.DataGridView2.RowCount = 1 Then
                            ersale_name.DataGridView2.Rows.Add(1)
                        End If
                        ersale_name.DataGridView2.AllowUserToAddRows = True
                        ersale_name.DataGridView2.Item(0, 0).Value = DataGridView1.Item(1, i).Value
                        ersale_name.DataGridView2.Item(1, 0).Value = DataGridView1.Item(2, i).Value
                        ersale_name.DataGridView2.Item(2, 0).Value = DataGridView1.Item(3, i).Value
                        ersale_name.DataGridView2.Item(3, 0).Value = DataGridView1.Item(4, i).Value
                        ersale_name.DataGridView2.Item(4, 0).Value = ComboBox1.Text
                        ersale_name.DataGridView2.Rows.Add(1)
                        ersale_name.DataGridView2.AllowUserToAddRows = False


                        user_search.sort_slot_first(ersale_name.DataGridView2)
                    End If

                    ' Unlike the double-click, this path appends checked rows to user_group's grid
                    ' rather than setting its labels.
                    If user_group.Visible = True Then
                        If user_group.DataGridView1.RowCount = 1 Then
                            user_group.DataGridView1.Rows.Add(1)
                        End If

                        user_group.DataGridView1.AllowUserToAddRows = True
                        user_group.DataGridView1.Item(0, 0).Value = DataGridView1.Item(1, i).Value
                        user_group.DataGridView1.Item(1, 0).Value = DataGridView1.Item(2, i).Value
                        user_group.DataGridView1.Item(2, 0).Value = DataGridView1.Item(3, i).Value
                        user_group.DataGridView1.Item(3, 0).Value = DataGridView1.Item(4, i).Value
                        user_group.DataGridView1.Rows.Add(1)
                        user_group.DataGridView1.AllowUserToAddRows = False
                        user_search.sort_slot_first(user_group.DataGridView1)
                    End If
                Catch ex As Exception
                End Try

                ' Runs outside the Try above, so the insert happens even if copying to a target
                ' form failed.
                If user_erja.Visible = True Then
                    Try

                        Dim ds As New DataSet
                        Dim cmd As New SqlCommand
                        Dim data As New SqlDataAdapter
                        Dim sql As String

                        ' Stores the picked user's name, family, semat and id under the
                        ' user_set_id taken from user_erja.lbl_karbar_id.
                        sql = "INSERT into tbl_user_erja ( name, family, semat, user_id, user_set_id) values (@name,@family,@semat,@user_id,@user_set_id)"
                        cmd.CommandText = sql
                        cmd.Parameters.Clear()
                        cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = DataGridView1.Item(2, i).Value.ToString
                        cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = DataGridView1.Item(3, i).Value.ToString
                        cmd.Parameters.Add("@semat", SqlDbType.NVarChar).Value = DataGridView1.Item(4, i).Value.ToString
                        cmd.Parameters.Add("@USER_ID", SqlDbType.NVarChar).Value = DataGridView1.Item(1, i).Value.ToString
                        cmd.Parameters.Add("@user_set_id", SqlDbType.NVarChar).Value = user_erja.lbl_karbar_id.Text.ToString
                        connect()
                        cmd.Connection = con
                        con.Open()
                        cmd.ExecuteNonQuery()

                        con.Close()

                    Catch ex As Exception
                        con.Close()
                        MessageBox.Show(ex.Message)
                    End Try
                    ' Refreshes user_erja after each inserted row, so it reloads once per checked
                    ' row.
                    user_erja.load_data()
                End If
            End If
        Next
        ' Closes once after all rows, including when nothing was checked.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the string "True" or "false" into column 0 of every row. Button1 then treats a row as
    ''' chosen only when it matches "True". Errors are ignored.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim i As Integer = 0
        Try
            If CheckBox1.Checked = True Then
                For i = 0 To DataGridView1.RowCount - 1 Step 1
                    DataGridView1.Item(0, i).Value = "True"
                Next
            Else
                For i = 0 To DataGridView1.RowCount - 1 Step 1
                    DataGridView1.Item(0, i).Value = "false"
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The group filter only applies while CheckBox2 is checked, so other selection changes do not
    ''' requery.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If CheckBox2.Checked = True Then
            load_data()
        End If
    End Sub

    ''' <summary>
    ''' Checking fills ComboBox2 from tbl_group with ID as the value, and binding then triggers the
    ''' grouped search. Unchecking reruns the plain search, clears CheckBox1 (which unticks every
    ''' row through its handler) and disables the combo.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Try
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim data As New SqlDataAdapter
                Dim sql As String
                Dim name As String
                Dim family As String

                name = Me.TextBox1.Text
                family = Me.TextBox2.Text
                connect()
                ds.Clear()
                cmd.Parameters.Clear()

                ' The name and family locals here are read but not used by this query.
                sql = "SELECT  * From tbl_group order by grp"

                cmd.CommandText = sql
                cmd.Parameters.Clear()
                cmd.Connection = con
                data.SelectCommand = cmd
                data.SelectCommand.Connection = con
                con.Open()
                data.Fill(ds, "tbl_group")
                con.Close()
                ' The members are set first: binding raises SelectedIndexChanged, whose search
                ' reads SelectedValue.
                ComboBox2.DisplayMember = "grp"
                ComboBox2.ValueMember = "ID"
                ComboBox2.DataSource = ds.Tables(0)
                ComboBox2.Enabled = True
            Catch ex As Exception
                con.Close()
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' load_data runs while CheckBox2 is already unchecked, so the query without the grp
            ' condition is chosen.
            load_data()
            CheckBox1.Checked = False
            ComboBox2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fires as soon as a cell becomes dirty, before the user leaves it. Rows whose column 0 reads
    ''' "true" are coloured crimson and all others black.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged

        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "true" Then
            DataGridView1.Rows(DataGridView1.CurrentRow.Index).DefaultCellStyle.ForeColor = Color.Crimson
        Else
            DataGridView1.Rows(DataGridView1.CurrentRow.Index).DefaultCellStyle.ForeColor = Color.Black
        End If

        ' Committing at once makes a check-box click take effect without leaving the cell, so
        ' Button1 and the colouring see the new value.
        If sender.IsCurrentCellDirty Then
            sender.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
End Class
