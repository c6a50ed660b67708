Imports System.Data.SqlClient

Public Class login

    ''' <summary>
    ''' txt_user holds the user's tbl_users.ID (the "شناسه کاربری" that user_manage lists); the
    ''' other forms read it as the signed-in user. An empty stored password marks a disabled user.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim con As New SqlConnection(connectiondb.con_str)
            Dim cmd As New SqlCommand("SELECT pass From tbl_users where id=@id", con)
            cmd.Parameters.AddWithValue("@id", txt_user.Text)
            con.Open()
            Dim pass As Object = cmd.ExecuteScalar()
            cmd.CommandText = "SELECT vaz From tbl_base_data"
            Dim vaz As String = Convert.ToString(cmd.ExecuteScalar())
            con.Close()

            If pass IsNot Nothing AndAlso Convert.ToString(pass) = "" Then
                MessageBox.Show("این کاربر غیرفعال شده است، با مدیر سیستم تماس بگیرید", msg_str.title_msg_buzz)
            ElseIf pass Is Nothing OrElse pass <> txt_pass.Text Then
                MessageBox.Show("شناسه کاربری یا رمز عبور اشتباه است", msg_str.title_msg_buzz)
            ElseIf vaz <> "ok" Then
                act.Show()
            Else
                main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_buzz)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The forms call the update through login; main.update_soft does it.
    ''' </summary>
    Public Sub update_soft()
        main.update_soft()
    End Sub
End Class
