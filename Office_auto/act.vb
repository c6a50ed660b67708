Imports System.Data.SqlClient

''' <summary>
''' Handles activation against the database. Loading the form adds a vaz column to tbl_base_data and
''' sets it to "-" in every row. A click with the fixed code in TextBox1 sets vaz to "ok", renames
''' tbl_name_zamimeh to tbl_name_zamime, disables Button1 and shows main. Both handlers share the
''' class-level con, which connect() points at connectiondb.con_str before each open.
''' </summary>
Public Class act
    Dim con As New SqlConnection

    ''' <summary>
    ''' Must run before con.Open, because con is created without a connection string.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "17536" Then
            Try
                Dim con_str As String = connectiondb.con_str
                Dim conn As New SqlConnection
                Dim cmd As New SqlCommand
                conn.ConnectionString = con_str
                conn.Open()
                cmd.Connection = conn
                ' With no WHERE clause, every row of tbl_base_data gets the new vaz value.
                cmd.CommandText = "update tbl_base_data set vaz=@vaz "
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@vaz", SqlDbType.NVarChar).Value = "ok"
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


            ' Runs even when the update above failed, since that catch only shows the message.
            Try
                Dim con_str As String = connectiondb.con_str
                Dim conn As New SqlConnection
                Dim cmd As New SqlCommand

                cmd.Parameters.Clear()
                ' sp_rename raises an error if tbl_name_zamimeh is no longer there, so the labels,
                ' button and main stay as they were.
                cmd.CommandText = "sp_rename 'tbl_name_zamimeh', 'tbl_name_zamime'"
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                Label5.Visible = True
                Label4.Visible = False
                Button1.Enabled = False
                main.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Label4.Visible = True
            Label5.Visible = False
        End If

    End Sub

    Private Sub act_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim con_str As String = connectiondb.con_str
            Dim conn As New SqlConnection
            Dim cmd As New SqlCommand
            conn.ConnectionString = con_str
            conn.Open()
            cmd.Connection = conn
            ' Fails once the column exists, and the empty catch swallows that so loading
            ' continues.
            cmd.CommandText = "ALTER TABLE tbl_base_data ADD vaz nvarchar(15)"
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception

        End Try
        Try

            Dim con_str As String = connectiondb.con_str
            Dim conn As New SqlConnection
            Dim cmd As New SqlCommand

            cmd.CommandText = "update tbl_base_data set vaz=@vaz "
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@vaz", SqlDbType.NVarChar).Value = "-"
            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
        Catch ex As Exception

        End Try

    End Sub
End Class
