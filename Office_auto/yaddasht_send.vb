' Lets the user write a reminder note for a chosen recipient and stores it as a row in tbl_rminder
' with a date. The picker handler keeps the hidden txt_date filled, and Button1 reads it when
' inserting. Button1 also reads lbl_ferestande_id as the recipient and the rich text box as the
' note body. The insert goes through one shared connection that connect resets before each open.
Imports System.Data.SqlClient
Public Class yaddasht_send

    Dim con As New SqlConnection

#Region " Subs "

    ''' <summary>
    ''' Closing first lets the connection string be reassigned, since it cannot change while open.
    ''' </summary>
    Private Sub connect()
        con.Close()
        con.ConnectionString = con_str
    End Sub

#End Region

    ''' <summary>
    ''' Opens the user search form with its first grid column hidden.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        user_search.Show()
        user_search.DataGridView1.Columns(0).Visible = False
    End Sub

    Private Sub PersianDateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As FreeControls.PersianMonthCalendarEventArgs) Handles PersianDateTimePicker1.ValueChanged
        ' Zero-padding keeps every part two digits, so month 3 becomes "03".
        Dim mah As String = PersianDateTimePicker1.Value.Month.ToString("00")
        Dim rooz As String = PersianDateTimePicker1.Value.Day.ToString("00")
        Dim tarikh As String = PersianDateTimePicker1.Value.Year & "/" & mah & "/" & rooz
        txt_date.Text = tarikh
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' "----" means no recipient has been chosen yet, so nothing is inserted.
        If lbl_ferestande_id.Text <> "----" Then
            Try
                Dim ds As New DataSet
                Dim com1 As New SqlCommand
                Dim da As New SqlDataAdapter
                com1.CommandText = "INSERT into tbl_rminder ( user_id, date_sabt, matn)" & _
                    " values (@user_id,@date_sabt,@matn)"
                com1.Parameters.Clear()
                com1.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = lbl_ferestande_id.Text
                ' txt_date is hidden and written only by the picker's ValueChanged handler, which the
                ' picker raises at start with today's date.
                com1.Parameters.Add("@date_sabt", SqlDbType.NVarChar).Value = txt_date.Text
                ' The stored text ends with a new line and the current user's name from the main
                ' form.
                com1.Parameters.Add("@matn", SqlDbType.NVarChar).Value = RichTextBox1.Text + Environment.NewLine + "فرستنده: " + main.lbl_karbar.Text
                connect()
                com1.Connection = con : con.Open()
                com1.ExecuteNonQuery() : con.Close()
                MessageBox.Show("یادداشت شما ارسال شد و در تاریخ مقرر" + _
                                " به شخص مورد نظر نمایش داده خواهد شد", title_msg_info)
            Catch ex As Exception
                ' Failures are shown with the exception message and are not rethrown.
                MessageBox.Show(error_msg + Environment.NewLine + ex.Message, title_msg_info)
            Finally
                ' Releases the shared connection even when the insert throws.
                con.Close()
            End Try
        Else
            con.Close()
            MessageBox.Show("گیرنده یادداشت را انتخاب نمایید")
        End If
    End Sub

    Private Sub yaddasht_send_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Reuses the main form's icon.
        Me.Icon = main.Icon
    End Sub
End Class
