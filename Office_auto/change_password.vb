Imports System.Data.SqlClient

Public Class change_password

    ''' <summary>
    ''' The old password is checked in the UPDATE itself: no row changes when it is wrong. An empty
    ''' new password is refused, because an empty password marks a disabled user.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If txt_new.Text = "" Then
            MessageBox.Show("رمز جدید را وارد نمایید", msg_str.title_msg_buzz)
            Exit Sub
        End If
        Try
            Dim con As New SqlConnection(connectiondb.con_str)
            Dim cmd As New SqlCommand("update tbl_users set pass=@pass where id=@id and pass=@old", con)
            cmd.Parameters.AddWithValue("@pass", txt_new.Text)
            cmd.Parameters.AddWithValue("@id", login.txt_user.Text)
            cmd.Parameters.AddWithValue("@old", txt_old.Text)
            con.Open()
            Dim n As Integer = cmd.ExecuteNonQuery()
            con.Close()
            If n = 0 Then
                MessageBox.Show("رمز فعلی صحیح نمی باشد", msg_str.title_msg_buzz)
            Else
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_buzz)
        End Try
    End Sub
End Class
