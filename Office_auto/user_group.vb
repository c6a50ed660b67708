Imports System.Data.SqlClient
Public Class user_group
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub user_group_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_groups()
    End Sub
    ''' <summary>
    ''' Fills ComboBox1 with tbl_group, showing grp and keeping ID as the value.
    ''' </summary>
    Private Sub load_groups()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            connect()
            cmd.CommandText = "SELECT * From tbl_group order by grp"
            cmd.Connection = con
            da.SelectCommand = cmd
            con.Open()
            da.Fill(ds, "tbl_group")
            con.Close()
            ComboBox1.DataSource = ds.Tables(0)
            ComboBox1.DisplayMember = "grp"
            ComboBox1.ValueMember = "ID"
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        groups.ShowDialog()
        load_groups()
    End Sub

    ''' <summary>
    ''' user_search double-click fills lbl_user_id and lbl_user and enables DataGridView1; ticking
    ''' several people and its Button1 adds them to DataGridView1 (id, name, family, semat).
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        user_search.CheckBox1.Visible = True
        user_search.Button1.Visible = True
        user_search.Show()
    End Sub

    ''' <summary>
    ''' The ids of the chosen people: lbl_user_id when a person was picked, and every grid row
    ''' that holds an id (row 0 is the empty slot user_search leaves on top).
    ''' </summary>
    Private Function user_ids() As List(Of String)
        Dim ids As New List(Of String)
        If lbl_user_id.Text <> "000" Then ids.Add(lbl_user_id.Text)
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Item(0, i).Value IsNot Nothing AndAlso DataGridView1.Item(0, i).Value.ToString <> "" Then
                ids.Add(DataGridView1.Item(0, i).Value.ToString)
            End If
        Next
        Return ids
    End Function

    ''' <summary>
    ''' tbl_users.grp holds a user's groups as a comma list with commas at both ends, e.g.
    ''' ",3,5,", which ersale_name, user_search and group_post read; a user in no group has '0'.
    ''' Adding puts ",id," of the chosen group in each chosen user's list once; removing takes it
    ''' out, and an emptied list goes back to '0'.
    ''' </summary>
    Private Sub set_group(ByVal add As Boolean)
        Try
            Dim grp_id As String = ComboBox1.SelectedValue.ToString
            For Each id As String In user_ids()
                Dim cmd As New SqlCommand
                connect()
                cmd.Connection = con
                cmd.CommandText = "SELECT grp From tbl_users where ID=@id"
                cmd.Parameters.AddWithValue("@id", id)
                con.Open()
                Dim grp As String = cmd.ExecuteScalar().ToString
                con.Close()
                If add Then
                    If Not grp.StartsWith(",") Then grp = ","
                    If Not grp.Contains("," & grp_id & ",") Then grp = grp & grp_id & ","
                Else
                    grp = Replace(grp, "," & grp_id & ",", ",")
                    If grp = "," Then grp = "0"
                End If
                cmd.CommandText = "update tbl_users set grp=@grp where ID=@id"
                cmd.Parameters.AddWithValue("@grp", grp)
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
            Next
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        set_group(True)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        set_group(False)
    End Sub
End Class
