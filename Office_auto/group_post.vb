' Prints a list of users belonging to one chosen group, or to no group. On load, the combo box is
' filled from tbl_group, showing grp and keyed by ID. The button builds a LIKE pattern for
' tbl_users.grp and saves the report header in My.Settings. It then fills the report's binding
' source and renders it. The check box switches between the no-group case and the combo box
' choice, and disables the combo while checked.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class group_post
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub group_post_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim sda As New SqlDataAdapter

            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = ("SELECT  * From tbl_group order by grp")

            cmd.Parameters.Clear()
            cmd.Connection = con
            sda.SelectCommand = cmd
            sda.SelectCommand.Connection = con

            con.Open()
            sda.Fill(ds, "tbl_group")
            con.Close()
            ' Binding the DataTable with ValueMember ID makes SelectedValue the group's ID, which
            ' Button1_Click wraps in commas.
            ComboBox2.DataSource = ds.Tables(0)
            ComboBox2.DisplayMember = "grp"
            ComboBox2.ValueMember = "ID"
            ComboBox2.Enabled = True
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
        ' This refresh happens on load, before Button1_Click has bound any user rows.
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim sda As New SqlDataAdapter
            ' The number 0 is converted to the string "0"; both branches overwrite it anyway.
            Dim grp_id As String = 0

            If CheckBox1.Checked = True Then
                ' The header text, meaning "without grouping", is saved to settings and reaches
                ' the report through MySettingsBindingSource.
                My.Settings.rep_header = "فاقد گروه بندی"
                ' A user in no group has grp '0' exactly, so the pattern has no wildcards; grouped
                ' users' lists (",10,") are not matched.
                grp_id = "0"
            Else
                ' The selected group's display text becomes the report header.
                My.Settings.rep_header = ComboBox2.Text
                ' Commas bound the id inside grp's comma list: for id 5 the pattern '%,5,%'
                ' matches ",3,5," but not ",15,". With nothing selected SelectedValue is Nothing
                ' and the Catch reports it.
                grp_id = "%," & ComboBox2.SelectedValue.ToString & ",%"
            End If

            ' Saving before the fill means the header persists even if the query then fails.
            My.Settings.Save()
            connect()

            ds.Clear()
            ' GROUP BY over every selected column removes duplicate rows, and HAVING on grp acts
            ' as the filter. The family column keeps its own name while the others get Persian
            ' aliases.
            cmd.CommandText = ("SELECT  semat AS سمت, name AS نام, family, grp AS گروه FROM  dbo.tbl_users GROUP BY semat, name, family, grp HAVING (grp like @grp)")
            cmd.Parameters.Clear()
            ' The pattern travels as a parameter value, so its commas and percent signs are
            ' matched by LIKE, not parsed as SQL.
            cmd.Parameters.Add("@grp", SqlDbType.VarChar).Value = grp_id
            cmd.Connection = con
            sda.SelectCommand = cmd
            sda.SelectCommand.Connection = con
            con.Open()
            sda.Fill(ds, "tbl_group")
            con.Close()
            Me.group_sematBindingSource.DataSource = ds
            Me.group_sematBindingSource.DataMember = "tbl_group"
            Me.MySettingsBindingSource.DataSource = My.MySettings.Default
            Me.WindowState = FormWindowState.Maximized
            Me.ReportViewer1.LocalReport.DisplayName = Me.Text
            Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            Me.ReportViewer1.RefreshReport()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ' Disabling the combo box makes clear that its selection is ignored while the no-group
            ' branch is chosen.
            ComboBox2.Enabled = False
        Else
            ComboBox2.Enabled = True
        End If
    End Sub


End Class
