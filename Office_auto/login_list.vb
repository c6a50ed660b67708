Imports System.Data.SqlClient
Public Class login_list
    ''' <summary>
    ''' Only load_data uses this connection. connect sets its string again before each search.
    ''' </summary>
    Dim con As New SqlConnection

    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub load_data()
        Try
            ' Clearing every column first drops the unbound column from the previous search, so
            ' the one added below lands again at index 6 instead of becoming a second copy.
            Me.DataGridView1.Columns.Clear()
            Dim MyDataSet As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter

            Dim i As Integer
            connect()
            MyDataSet.Clear()
            cmd.Parameters.Clear()
            ' A sign-in row holds "date - time" in vorood and the address in khorooj; a sign-out row
            ' holds "0" in vorood and "date - time" in khorooj. The date leads the text, so a text
            ' range from "date1" to "date2 - 99" takes every time of both end days.
            cmd.CommandText = "SELECT dbo.tbl_user_log.ID, dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.tbl_user_log.vorood, dbo.tbl_user_log.khorooj FROM dbo.tbl_user_log INNER JOIN dbo.tbl_users ON dbo.tbl_user_log.user_id = dbo.tbl_users.ID WHERE (dbo.tbl_user_log.vorood BETWEEN @date1 AND @date2) OR (dbo.tbl_user_log.khorooj BETWEEN @date1 AND @date2) ORDER BY dbo.tbl_user_log.ID"
            cmd.Parameters.AddWithValue("@date1", Me.MaskedTextBox1.Text)
            ' For an end date D, a sign-in row holding "D - 14:30" still sorts below "D - 99"
            ' because '1' comes before '9'. A row stamped at any time on the end day therefore
            ' stays in range.
            cmd.Parameters.AddWithValue("@date2", Me.MaskedTextBox2.Text & " - 99")
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(MyDataSet, "tbl_user_log")
            con.Close()
            ' Binding to the DataSet through DataMember builds one grid column per query column,
            ' in select order. The index-based headers and cell reads below depend on that order.
            Me.DataGridView1.DataSource = MyDataSet
            Me.DataGridView1.DataMember = "tbl_user_log"
            With Me.DataGridView1
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "نام"
                .Columns(2).HeaderText = "نام خانوادگی"
                .Columns(3).HeaderText = "سمت"
                .Columns(4).HeaderText = "ورود"
                .Columns(5).HeaderText = "خروج"
            End With

            ' This unbound column becomes index 6, after the six query columns.
            Me.DataGridView1.Columns.Add("توضیحات", "توضیحات")

            For i = 0 To Me.DataGridView1.Rows.Count - 1
                ' A "0" in vorood marks a sign-out row. Sign-out rows take main's Panel3 colour
                ' and sign-in rows take Panel2's, so the log reuses main's panel colours.
                If Me.DataGridView1.Rows(i).Cells(4).Value = "0" Then
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = main.Panel3.BackColor
                    Me.DataGridView1(6, i).Value = "خروج از سیستم"
                Else
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = main.Panel2.BackColor
                    Me.DataGridView1(6, i).Value = "ورود به سیستم"
                End If
            Next i
        Catch ex As Exception
            ' Only the exception text is shown, and the grid keeps whatever state the failure left
            ' it in.
            MessageBox.Show(ex.Message)
            con.Close()
        End Try
    End Sub

    Private Sub login_list_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Call load_data()
    End Sub
End Class
