' Lists the letters referred to the logged-in user that this user has not yet given a label,
' colors each grid row by its type code, and passes the chosen row to other forms. load_data runs
' the query and rebinds and relabels the grid. format_dgv then restyles the rows, so every caller
' (form load, timer tick, refresh button) runs the two in that order, and sorting runs format_dgv
' again. OPENWORK reads the current row and fills either the mortabet form or the main form plus
' open_work or payam_view.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class barchasb_nakhorde
    ''' <summary>
    ''' One connection object is shared by every load; its connection string is set again before
    ''' each query.
    ''' </summary>
    Dim con As New SqlConnection
    ''' <summary>
    ''' Created once, on the first SA row, and then reused for every SA row on later passes.
    ''' </summary>
    Dim sa_font As Font
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub load_data()

        Dim dt As New DataSet
        Dim comm As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim kar_id As String
        ' The user id comes from the login form's text box and is sent as an NVarChar parameter,
        ' not joined into the SQL text.
        kar_id = login.txt_user.Text
        Connect()

        dt.Clear()
        comm.Parameters.Clear()

        ' The LEFT OUTER JOIN on both user and letter, together with barchasb_onvan IS NULL, keeps
        ' only referrals for which this user has no row in tbl_barchasb_sabt for that letter.
        comm.CommandText = _
        "SELECT  dbo.tbl_name_moshakhasat.ID, dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, dbo.tbl_name_moshakhasat.sh_dabir_khane, dbo.tbl_name_moshakhasat.date_dabir_khane, dbo.tbl_name_moshakhasat.ferestande, dbo.tbl_name_moshakhasat.ferestande_id, dbo.tbl_name_moshakhasat.ferestande_onvan, dbo.tbl_name_moshakhasat.girande, dbo.tbl_name_moshakhasat.girande_onvan, " & _
 "dbo.tbl_name_moshakhasat.noe_name, dbo.tbl_barchasb_sabt.barchasb_onvan, dbo.tbl_name_erja.tbl_karbar_id, dbo.tbl_name_erja.ID AS erja_id FROM dbo.tbl_name_erja INNER JOIN dbo.tbl_name_moshakhasat ON dbo.tbl_name_erja.tbl_name_moshakhasat_id = dbo.tbl_name_moshakhasat.ID LEFT OUTER JOIN dbo.tbl_barchasb_sabt ON dbo.tbl_name_erja.tbl_karbar_id = dbo.tbl_barchasb_sabt.tbl_users_id AND dbo.tbl_name_moshakhasat.ID = dbo.tbl_barchasb_sabt.tbl_name_moshakhasat_id WHERE     (dbo.tbl_barchasb_sabt.barchasb_onvan IS NULL) AND (dbo.tbl_name_erja.tbl_karbar_id = @user_id)"

        comm.Parameters.Clear()
        comm.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = kar_id.ToString
        comm.Connection = con

        da.SelectCommand = comm
        da.SelectCommand.Connection = con
        ' Finally closes the connection even when Fill throws; the exception still reaches the
        ' caller.
        Try
            con.Open()
            da.Fill(dt, "tbl_name_moshakhasat")
        Finally
            con.Close()
        End Try

        DataGridView1.DataSource = dt
        ' This must match the table name given to Fill, or the grid binds to nothing.
        DataGridView1.DataMember = "tbl_name_moshakhasat"

        ' Indexes follow the SELECT order: 0 ID, 1 mozoo, 4 sh_dabir_khane, 6 ferestande, 9
        ' girande, 10 girande_onvan, 11 noe_name, 14 erja_id. Reordering the SELECT shifts every
        ' index used in this form.
        With DataGridView1
            .Columns(0).Visible = False
            .Columns(7).Visible = False
            .Columns(8).Visible = False

            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False
            .Columns(13).Visible = False
            .Columns(14).Visible = False

            .Columns(1).FillWeight = 150
            .Columns(1).HeaderText = "موضوع"
            .Columns(2).HeaderText = "شماره نامه"
            .Columns(3).HeaderText = "تاریخ نامه"
            .Columns(4).HeaderText = "شماره دبیرخانه"
            .Columns(5).HeaderText = "تاریخ دبیرخانه"
            .Columns(6).HeaderText = "فرستنده"
            .Columns(9).HeaderText = "گیرنده"
        End With

    End Sub
    ''' <summary>
    ''' Row styles do not survive rebinding or sorting, so this runs after each of them. Any
    ''' exception ends the loop silently and leaves the later rows unstyled.
    ''' </summary>
    Private Sub format_dgv()
        Try
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(11).Value = "SA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = main.Panel2.BackColor
                    If sa_font Is Nothing Then sa_font = New Font(DataGridView1.DefaultCellStyle.Font.Name, DataGridView1.DefaultCellStyle.Font. _
Size, FontStyle.Italic)
                    DataGridView1.Rows(i).DefaultCellStyle.Font = sa_font
                End If
                If DataGridView1.Rows(i).Cells(11).Value = "VA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.LemonChiffon
                End If
                If DataGridView1.Rows(i).Cells(11).Value = "PA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.OliveDrab
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.White
                    ' Any existing prefix is removed before it is added again, so repeated passes
                    ' keep a single prefix: "پیام:x" stays "پیام:x". This writes into the bound
                    ' DataSet, not only the display.
                    Me.DataGridView1.Item(1, i).Value = "پیام:" + Replace(Me.DataGridView1.Item(1, i).Value, "پیام:", "")

                End If
            Next i
        Catch ex As Exception

        End Try
    End Sub

    Private Sub barchasb_nakhorde_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        load_data()
        Me.Icon = main.Icon
        Me.Font = main.Font
        format_dgv()
        ' Each tick reloads the data and restyles the grid, as the refresh button does.
        Timer1.Start()
    End Sub
    Public Sub DataGridView1_CelldoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim k As Integer
        k = DataGridView1.CurrentRow.Index
        OPENWORK()
    End Sub

    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        format_dgv()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        load_data()
        format_dgv()
    End Sub

    Private Sub btn_refresh_Click(sender As Object, e As EventArgs) Handles btn_refresh.Click
        load_data()
        format_dgv()
    End Sub
    ''' <summary>
    ''' When mortabet is visible, only the ID and sh_dabir_khane go there. Otherwise the main form's
    ''' labels are filled and open_work is set up for the row.
    ''' </summary>
    Private Sub OPENWORK()
        Try
            Dim k As Integer
            k = DataGridView1.CurrentRow.Index


            If mortabet.Visible = True Then
                mortabet.lbl_moshakhasat_id.Text = DataGridView1.Item(0, k).Value
                mortabet.lbl_onvan.Text = DataGridView1.Item(4, k).Value
            Else

                main.lbl_moshakhasat_id.Text = DataGridView1.Item(0, k).Value
                main.lbl_girande.Text = DataGridView1.Item(9, k).Value
                main.lbl_ferestande.Text = DataGridView1.Item(6, k).Value
                main.lbl_onvan.Text = DataGridView1.Item(1, k).Value

                ' The previous open_work is closed before its buttons are set and it is shown
                ' again.
                open_work.Close()
                If DataGridView1.Rows(k).Cells(11).Value = "DN" Then
                    open_work.btn_link.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_baygani.Enabled = True
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                End If

                If DataGridView1.Rows(k).Cells(11).Value = "BS" Then
                    open_work.btn_link.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_baygani.Enabled = True
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                End If

                If DataGridView1.Rows(k).Cells(11).Value = "VI" Then
                    open_work.btn_edit.Enabled = True
                    open_work.btn_peygiri.Enabled = False
                    open_work.btn_save.Enabled = True
                    open_work.btn_peyvast.Enabled = True
                End If

                If DataGridView1.Rows(k).Cells(11).Value = "ER" Then
                    open_work.btn_save.Enabled = True
                    open_work.btn_view.Enabled = True
                    open_work.btn_erja.Enabled = True
                    open_work.btn_link.Enabled = True
                    open_work.btn_peyvast.Enabled = True

                End If

                ' These five buttons are enabled for every type, so the type branches above change
                ' only btn_edit and btn_peygiri (VI) and btn_baygani (DN, BS).
                open_work.btn_save.Enabled = True
                open_work.btn_view.Enabled = True
                open_work.btn_erja.Enabled = True
                open_work.btn_link.Enabled = True
                open_work.btn_peyvast.Enabled = True

                ' erja_id (column 14) identifies the referral, while column 0 is the letter's ID.
                open_work.lbl_id.Text = DataGridView1.Item(14, k).Value
                open_work.Text = DataGridView1.Item(4, k).Value
                open_work.lbl_name_name.Text = DataGridView1.Item(1, k).Value
                open_work.Show()

                ' For PA rows, open_work is shown and at once closed. payam_view then gets column
                ' 10 as its text and the letter ID.
                If DataGridView1.Rows(k).Cells(11).Value = "PA" Then
                    open_work.Close()
                    payam_view.RichTextBox1.Text = DataGridView1.Item(10, k).Value
                    payam_view.lbl_id.Text = DataGridView1.Item(0, k).Value
                    payam_view.Show()

                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
