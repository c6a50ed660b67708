' Shows two grids for the record whose id is in main.lbl_moshakhasat_id: its rows from View_erjaat
' in DataGridView1, and its rows from tbl_peygiri joined to tbl_users in DataGridView2. load_data
' runs on form load and again after each delete, so the grids, row colours, column layout and
' status text are rebuilt from the database each time. A double click on a DataGridView1 row can
' delete that row from tbl_name_erja, but only when column 6 contains main.lbl_karbar's text and
' hidden column 3 holds "DN". Button1 saves a header and a company name to My.Settings, then shows
' erjaat_name_print. Every query shares the one connection field, con, which is opened and closed
' around each call.
Imports System.Data.SqlClient
Public Class erjaat_name
    ''' <summary>
    ''' One connection is reused by every query, so it must be closed before the next Open; that is
    ''' why each Catch closes it too.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    Private Sub connect()
        ' Setting ConnectionString on an open connection throws, so this is only called while con
        ' is closed.
        con.ConnectionString = con_str
    End Sub
    Private Sub erjaat_name_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = main.Icon
        Me.Font = main.Font
        load_data()
    End Sub
    Private Sub load_data()
        Try
            Dim ds As DataSet
            Dim cmd As New SqlCommand
            ds = New DataSet
            ' The filter id is read as text from a label on main and sent as NVarChar, and the
            ' second query uses the same value.
            Dim pmoshakhasathaye_id As String = main.lbl_moshakhasat_id.Text
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            Dim Adapter As New SqlDataAdapter

            cmd.CommandText = "SELECT tbl_name_moshakhasat_id, date_erja, time_erja, vaziyat, o_date, o_time, erja_dahande, erja_girande, ID, tozih From View_erjaat where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id ORDER BY ID"

            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = pmoshakhasathaye_id.ToString

            cmd.Connection = con
            Adapter.SelectCommand = cmd
            Adapter.SelectCommand.Connection = con
            con.Open()
            ' The DataSet table name given to Fill must match the DataMember set below, or the
            ' grid binds to nothing.
            Adapter.Fill(ds, "View_erjaat")
            con.Close()
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "View_erjaat"


        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
            ' Returning here skips the colouring and column layout, which index columns 0 to 9 and
            ' would fail on an unbound grid; the second query is skipped too.
            Exit Sub
        End Try
        ' Colours each row by the status code in column 3 using exact matches. A code matching
        ' none of the six keeps the default style, and only "PE" also changes the background.
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(I).Cells(3).Value = "DN" Then
                DataGridView1.Rows(I).DefaultCellStyle.ForeColor = Color.Maroon
            End If
            If DataGridView1.Rows(I).Cells(3).Value = "BS" Then
                DataGridView1.Rows(I).DefaultCellStyle.ForeColor = Color.Blue
            End If
            If DataGridView1.Rows(I).Cells(3).Value = "VI" Then
                DataGridView1.Rows(I).DefaultCellStyle.ForeColor = Color.Green
            End If
            If DataGridView1.Rows(I).Cells(3).Value = "BA" Then
                DataGridView1.Rows(I).DefaultCellStyle.ForeColor = Color.Black
            End If
            If DataGridView1.Rows(I).Cells(3).Value = "ER" Then
                DataGridView1.Rows(I).DefaultCellStyle.ForeColor = Color.Gray
            End If
            If DataGridView1.Rows(I).Cells(3).Value = "PE" Then
                DataGridView1.Rows(I).DefaultCellStyle.ForeColor = Color.DarkSlateBlue
                DataGridView1.Rows(I).DefaultCellStyle.BackColor = Color.PaleTurquoise

            End If
        Next

        ' Column indexes follow the SELECT list order. Column 0 is the filter id, 3 the status and
        ' 8 the ID. These are hidden but still read by the colouring and delete code, so
        ' reordering the SELECT breaks both.
        With DataGridView1
            .Columns(0).Visible = False
            .Columns(3).Visible = False
            .Columns(0).Width = .Columns(0).MinimumWidth
            .Columns(1).Width = 60
            .Columns(2).Width = 60
            .Columns(3).Width = .Columns(3).MinimumWidth
            .Columns(4).Width = 60
            .Columns(5).Width = 60
            .Columns(6).Width = 100
            .Columns(7).Width = 100
            .Columns(8).Visible = False
            .Columns(9).Width = 165

            .Columns(1).HeaderText = "تاریخ ارجاع"
            .Columns(2).HeaderText = "زمان ارجاع"
            .Columns(9).HeaderText = "توضیحات"
            .Columns(4).HeaderText = "تاریخ مشاهده"
            .Columns(5).HeaderText = "زمان مشاهده"
            .Columns(6).HeaderText = "ارجاع دهنده"
            .Columns(7).HeaderText = "ارجاع گیرنده"
        End With


        Try


            Dim p As String = main.lbl_moshakhasat_id.Text

            connect()

            Dim cmd As New SqlCommand
            Dim DS As New DataSet

            DS.Clear()
            cmd.Parameters.Clear()
            ' tbl_users is joined twice, once for each user id column, and each join builds a
            ' display string from name, family and semat. Rows are ordered by newest deadline
            ' first.
            cmd.CommandText = "SELECT     dbo.tbl_peygiri.tbl_name_moshakhasat_id, dbo.tbl_peygiri.peygiri_date, dbo.tbl_peygiri.mohlat_date, dbo.tbl_peygiri.vaziyat, dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N'-' + dbo.tbl_users.semat AS peygir, tbl_users_1.name + N'  ' + tbl_users_1.family + N'  ' + tbl_users_1.semat AS mokhatab FROM  dbo.tbl_peygiri INNER JOIN  dbo.tbl_users ON dbo.tbl_peygiri.peygir_shode_id = dbo.tbl_users.ID INNER JOIN dbo.tbl_users AS tbl_users_1 ON dbo.tbl_peygiri.peygir_shavande_id = tbl_users_1.ID where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id ORDER BY dbo.tbl_peygiri.mohlat_date desc"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = p.ToString

            cmd.Connection = con
            Dim adapter As New SqlDataAdapter
            adapter.SelectCommand = cmd
            adapter.SelectCommand.Connection = con
            con.Open()
            adapter.Fill(DS, "tbl_peygiri")
            con.Close()

            DataGridView2.DataSource = DS
            DataGridView2.DataMember = "tbl_peygiri"



            ' FillWeight sizes columns only relative to each other when the grid autosizes in Fill
            ' mode. Here each name column gets three times the weight of a date column (120
            ' against 40).
            With DataGridView2
                .Columns(0).Visible = False
                .Columns(1).FillWeight = 40
                .Columns(2).FillWeight = 40
                .Columns(3).FillWeight = 50
                .Columns(4).FillWeight = 120
                .Columns(5).FillWeight = 120
                .Columns(1).HeaderText = "تاریخ پیگیری"
                .Columns(2).HeaderText = "مهلت انجام"
                .Columns(3).HeaderText = "وضعیت"
                .Columns(4).HeaderText = "پیگیر کار"
                .Columns(5).HeaderText = "ارجاع گیرنده"

            End With


            ' Replaces the status codes in place with display text, so column 3 no longer holds
            ' "ACT" or "REP" afterwards. Any other code, including an empty cell, gets the third
            ' text.
            For i As Integer = 0 To DataGridView2.RowCount - 1
                If DataGridView2.Item(3, i).Value = "ACT" Then
                    DataGridView2.Item(3, i).Value = "فعال"
                ElseIf DataGridView2.Item(3, i).Value = "REP" Then
                    DataGridView2.Item(3, i).Value = "پاسخ داده شده"
                Else
                    DataGridView2.Item(3, i).Value = "پایان یافته"
                End If
            Next
            ' With no rows, the second grid is collapsed and its space goes to the first grid as
            ' 165 extra pixels. The Height test stops a reload from enlarging DataGridView1 again
            ' once the second grid is already 0 high.
            If DataGridView2.RowCount = 0 AndAlso DataGridView2.Height <> 0 Then

                DataGridView2.Height = 0
                DataGridView1.Height = DataGridView1.Height + 165

            End If

        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'report
        My.Settings.rep_header = "لیست گردش کار " & open_work.lbl_name_name.Text & "/ شماره ی " & _
        open_work.lbl_shomare_dabirkhane.Text & " - " & open_work.lbl_tarikh_dabirkhane.Text
        ' Both values are written to My.Settings and saved before the print form is shown.
        My.Settings.name_sherkat = main.lbl_sherkat_name.Text
        My.Settings.Save()
        erjaat_name_print.Show()
        erjaat_name_print.Focus()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim n As Integer = e.RowIndex
        ' RowIndex is -1 when a header is double-clicked, and there is no row to delete then.
        If n < 0 Then Exit Sub
        ' Like with "*" on both sides is a substring test of the user label's text against column
        ' 6. And, unlike AndAlso, evaluates the status test even when the first test fails.
        If DataGridView1.Item(6, n).Value Like ("*" & main.lbl_karbar.Text & "*") And _
            DataGridView1.Rows(n).Cells(3).Value = "DN" Then
            Dim msg_ As Integer
            msg_ = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
            ' MsgBox returns 1 for OK, so Cancel leaves the row in place.
            If msg_ = 1 Then

                Try
                    Dim pid As String
                    ' Column 8 is the hidden ID from View_erjaat, used here as the key into
                    ' tbl_name_erja.
                    pid = DataGridView1.Item(8, n).Value

                    Dim ds As DataSet
                    Dim cmd As New SqlCommand
                    ds = New DataSet


                    Dim Adapter As New SqlDataAdapter
                    cmd.CommandText = "delete from tbl_name_erja where id=@id"
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = pid.ToString
                    connect()
                    cmd.Connection = con
                    con.Open()
                    cmd.ExecuteNonQuery()
                    con.Close()


                    MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                    ' Reloading rebuilds both grids from the database and reruns the colouring,
                    ' layout and status text.
                    load_data()

                Catch ex As Exception
                    con.Close()
                    MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
                End Try
            End If
            Exit Sub
        Else
            ' Shown whenever the user test or the "DN" status test fails.
            MessageBox.Show("مجاز به حذف این ارجاع نیستید")
        End If
        Exit Sub
    End Sub


End Class
