Imports System.Data.SqlClient
Public Class peygiri_set
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub peygiri_set_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
    End Sub

    ''' <summary>
    ''' user_search fills lbl_peygir_shavande_id and lbl_peygir_shavande_name with the person
    ''' double-clicked there and enables Button2.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        user_search.Show()
    End Sub

    ''' <summary>
    ''' Saves the follow-up of the letter in main.lbl_moshakhasat_id, set by the signed-in user
    ''' for the chosen person, as an open ('ACT') tbl_peygiri row. The deadline is stored as
    ''' zero-padded yyyy/mm/dd text, like main.lbl_date, so the text comparisons on mohlat_date
    ''' order correctly.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim mohlat As String = CStr(PersianDateTimePicker1.Value.Year) & "/" & PersianDateTimePicker1.Value.Month.ToString("00") & "/" & PersianDateTimePicker1.Value.Day.ToString("00")
            Dim cmd As New SqlCommand
            cmd.CommandText = "INSERT into tbl_peygiri (tbl_name_moshakhasat_id,peygir_shode_id,peygir_shavande_id,peygiri_date,mohlat_date,tozihate_peygiri,vaziyat) values (@tbl_name_moshakhasat_id,@peygir_shode_id,@peygir_shavande_id,@peygiri_date,@mohlat_date,@tozihate_peygiri,'ACT')"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@tbl_name_moshakhasat_id", main.lbl_moshakhasat_id.Text)
            cmd.Parameters.AddWithValue("@peygir_shode_id", login.txt_user.Text)
            cmd.Parameters.AddWithValue("@peygir_shavande_id", lbl_peygir_shavande_id.Text)
            cmd.Parameters.AddWithValue("@peygiri_date", main.lbl_date.Text)
            cmd.Parameters.AddWithValue("@mohlat_date", mohlat)
            cmd.Parameters.AddWithValue("@tozihate_peygiri", RichTextBox1.Text)
            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            Me.Close()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub
End Class
