' A form that saves referrals: each grid row becomes one row in tbl_name_erja, with the shared
' record id, date and time taken from the main form's labels and the sender taken from the login
' form's user box. Button1 shows the user_search form with its selection controls made visible.
' The save handler writes every row in one transaction, then closes the form.
Imports System.Data.SqlClient
Partial Public Class erja_name

    ''' <summary>
    ''' One connection shared by every save attempt; connect() must set its string before each Open.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection

    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub erja_name_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = main.Icon
    End Sub

    ''' <summary>
    ''' Makes the hidden selection controls on user_search visible before showing it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        user_search.CheckBox1.Visible = True
        user_search.Button1.Visible = True
        user_search.Label2.Visible = True
        user_search.ComboBox1.Visible = True
        user_search.Show()
    End Sub

    Private Sub btn_erja_Click(sender As Object, e As EventArgs) Handles btn_erja.Click
        Try

            ' The first grid row, the empty pick slot, is removed before saving and never inserted;
            ' on a retry after a rolled-back failure it is already gone. On an empty grid this
            ' throws and the catch shows the error.
            If Convert.ToString(DataGridView1.Item(0, 0).Value) = "" Then
                DataGridView1.Rows.Remove(DataGridView1.Rows(0))
            End If

            connect()
            con.Open()
            Dim tr As SqlTransaction = con.BeginTransaction()

            ' The loop runs from 1 to RowCount, and h converts it to a zero-based row index, so 3
            ' rows give h = 0, 1, 2.
            For i As Integer = 1 To DataGridView1.RowCount

                Dim h As Integer = i - 1

                Dim moshakhasat_id As String = main.lbl_moshakhasat_id.Text
                Dim karbar_id As String = DataGridView1.Item(0, h).Value()
                Dim date_erja As String = main.lbl_date.Text
                Dim time_erja As String = main.lbl_time.Text
                ' The status defaults to "DN" and becomes "VI" only when the open_work form's
                ' status label reads "VI".
                Dim vaziyat As String = "DN"

                If open_work.lbl_vaziyat.Text = "VI" Then vaziyat = "VI"

                ' Column 3 holds the description. A blank cell yields Nothing, and .ToString on it
                ' throws, so control reaches the catch, whose message asks the user to enter a
                ' description or a dash.
                Dim tozih As String = DataGridView1.Item(3, h).Value()


                Dim Erja_dahande_id As String = login.txt_user.Text

                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                With cmd

                    .CommandText = "INSERT into tbl_name_erja (tbl_name_moshakhasat_id,tbl_karbar_id,date_erja,time_erja,vaziyat,tozih,erja_dahande_id) values (@tbl_name_moshakhasat_id,@tbl_karbar_id,@date_erja,@time_erja,@vaziyat,@tozih,@erja_dahande_id)"
                    .Parameters.Clear()

                    .Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moshakhasat_id.ToString

                    .Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = karbar_id.ToString

                    .Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString

                    .Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString

                    .Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString

                    .Parameters.Add("@tozih", SqlDbType.NVarChar).Value = tozih.ToString

                    .Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = Erja_dahande_id.ToString

                    ' All rows share one transaction, so a failure leaves none of them
                    ' saved.
                    .Connection = con
                    .Transaction = tr
                    .ExecuteNonQuery()
                End With
            Next
            ' Commits only after every row has been inserted. The form closes only on this success
            ' path.
            tr.Commit()
            con.Close()

            MessageBox.Show("همه ارجاعات با موفقیت ارسال شد", msg_str.title_msg_info)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + "توضیحات ارجاع را وارد نمایید و مجددا تلاش نمایید" + Environment.NewLine + "در صورتیکه توضیحاتی وجود ندارد خط تیره گذاشته شود", msg_str.title_msg_info)
        Finally
            ' Runs on both the success and the failure path. Closing the connection discards an
            ' uncommitted transaction.
            con.Close()
        End Try
    End Sub
End Class
