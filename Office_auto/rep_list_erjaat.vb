Imports System.Data.SqlClient
Public Class rep_list_erjaat
    ''' <summary>
    ''' Close on an already closed SqlConnection does nothing, so the Catch in load_data can close
    ''' this shared connection whichever step failed, before or after con.Open.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' The list is filled only here, when the form loads; nothing else on the form reloads it, so
    ''' referrals made while it is open show up only after it is reopened.
    ''' </summary>
    Private Sub rep_list_erjaat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub
    ''' <summary>
    ''' Lists the referrals the signed-in user made (erja_dahande_id), newest first, with the
    ''' letter, the receiver (tbl_karbar_id), the state and the dates; o_date and o_time are when
    ''' the receiver first saw it.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            ' Both joins are inner joins, so a referral whose letter or receiver row is missing is
            ' left out. The receiver's name, family and semat are joined into one column,
            ' erja_girande, with one space and then two; under SQL Server's default setting a NULL
            ' in any of the three makes the whole value NULL.
            cmd.CommandText = "SELECT dbo.tbl_name_erja.ID, dbo.tbl_name_erja.tbl_name_moshakhasat_id, dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, " +
                "dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N'  ' + dbo.tbl_users.semat AS erja_girande, dbo.tbl_name_erja.vaziyat, dbo.tbl_name_erja.date_erja, dbo.tbl_name_erja.time_erja, " +
                "dbo.tbl_name_erja.o_date, dbo.tbl_name_erja.o_time, dbo.tbl_name_erja.tozih " +
                "FROM dbo.tbl_name_erja INNER JOIN dbo.tbl_name_moshakhasat ON dbo.tbl_name_erja.tbl_name_moshakhasat_id = dbo.tbl_name_moshakhasat.ID " +
                "INNER JOIN dbo.tbl_users ON dbo.tbl_name_erja.tbl_karbar_id = dbo.tbl_users.ID " +
                "WHERE dbo.tbl_name_erja.erja_dahande_id = @erja_dahande_id ORDER BY dbo.tbl_name_erja.ID DESC"
            cmd.Parameters.AddWithValue("@erja_dahande_id", login.txt_user.Text)
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            ' The table gets a name so that DataMember below can find it; ds.Tables(0) in the loop
            ' is that same table.
            da.Fill(ds, "tbl_name_erja")
            con.Close()
            ' The state codes are shown by their names; a code not listed is shown as it is.
            For Each row As DataRow In ds.Tables(0).Rows
                ' ToString turns a NULL state into an empty string, which matches no case, so that
                ' cell stays empty; a row holding BS, for example, is rewritten in the DataSet
                ' itself before binding.
                Select Case row("vaziyat").ToString
                    Case "DN" : row("vaziyat") = "دیده نشده"
                    Case "BS" : row("vaziyat") = "باز شده"
                    Case "BA" : row("vaziyat") = "بایگانی شده"
                    Case "VI" : row("vaziyat") = "پیش نویس"
                    Case "ER" : row("vaziyat") = "ارسال شده"
                    Case "DL" : row("vaziyat") = "حذف شده"
                End Select
            Next
            ' The grid builds its columns when it is bound to the DataSet with DataMember, so the
            ' With block can index them only after this point.
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_name_erja"
            With DataGridView1
                ' Indexes follow the SELECT column order; the two ids stay hidden.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "موضوع نامه"
                .Columns(3).HeaderText = "شماره نامه"
                .Columns(4).HeaderText = "تاریخ نامه"
                .Columns(5).HeaderText = "ارجاع گیرنده"
                .Columns(6).HeaderText = "وضعیت"
                .Columns(7).HeaderText = "تاریخ ارجاع"
                .Columns(8).HeaderText = "زمان ارجاع"
                .Columns(9).HeaderText = "تاریخ مشاهده"
                .Columns(10).HeaderText = "زمان مشاهده"
                .Columns(11).HeaderText = "توضیحات"
                ' FillWeight only matters for columns whose AutoSizeMode is Fill. Against the
                ' default weight of 100, the subject gets 1.6 times and the receiver and notes 1.4
                ' times a plain column's share of the width.
                .Columns(2).FillWeight = 160
                .Columns(5).FillWeight = 140
                .Columns(11).FillWeight = 140
            End With
        Catch ex As Exception
            ' Shows only the raw exception text, not the msg_str texts, and the grid keeps
            ' whatever it held before, which is empty on the first load.
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
