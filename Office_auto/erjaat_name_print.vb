' Shows a print-layout report of the View_erjaat rows tied to the record whose id is in
' main.lbl_moshakhasat_id. On load, the form fills a DataSet with those rows in ID order. It then
' binds that DataSet and the saved settings to the report viewer and renders it maximized at
' full-page zoom.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System

Public Class erjaat_name_print
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub erjaat_name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()

    End Sub
    Private Sub load_data()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim sda As New SqlDataAdapter
            ' The filter key is read from the main form's label when this form loads, so that
            ' label must already hold the wanted id; it is sent as NVarChar text.
            Dim tbl_name_moshakhasat_id As String = main.lbl_moshakhasat_id.Text


            connect()

            ds.Clear()
            cmd.Parameters.Clear()

            cmd.CommandText = ("SELECT * From View_erjaat where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id ORDER BY ID")

            cmd.Parameters.Clear()

            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = tbl_name_moshakhasat_id.ToString()

            cmd.Connection = con
            sda.SelectCommand = cmd
            sda.SelectCommand.Connection = con

            con.Open()
            sda.Fill(ds, "View_erjaat")
            con.Close()

            ' DataMember must equal the table name passed to Fill, or the binding source finds no
            ' rows.
            Me.View_erjaatBindingSource.DataSource = ds
            Me.View_erjaatBindingSource.DataMember = "View_erjaat"

        Catch ex As Exception
            ' Errors are shown to the user; the report below still renders, empty if the fill failed.
            con.Close()
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' These steps sit outside the Try, so they run whether or not the query succeeded.
        Me.MySettingsBindingSource.DataSource = My.MySettings.Default
        Me.WindowState = FormWindowState.Maximized
        Me.ReportViewer1.LocalReport.DisplayName = Me.Text
        ' Refreshing after both binding sources are set lets the render use the filled data.
        Me.ReportViewer1.RefreshReport()
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage

    End Sub
End Class
