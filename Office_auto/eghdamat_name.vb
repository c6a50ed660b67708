Imports System.Data.SqlClient
Public Class eghdamat_name

    Private Sub connect() ' اتصال به پایگاه دادده
        con.ConnectionString = con_str
    End Sub
    Dim con As New SqlConnection
    ''' <summary>
    ''' Load only sets the icon and leaves all query and report setup to load_data.
    ''' </summary>
    Private Sub eghdamat_name_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon '   آیکون مربوط به برنامه اصلی را در برنامه ها قرار می دهد
        load_data()
    End Sub
    Private Sub load_data()


        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim user_id_ As String = login.txt_user.Text
            connect() 'آماده کردن شی اتصال به بانک

            ds.Clear()
            cmd.Parameters.Clear()


            ' Joins each tbl_eghdamat row to its tbl_name_moshakhasat record and to the tbl_users
            ' row of its karbar_id, keeping rows for one moshakhasat_id, ordered by edate from
            ' earliest.
            cmd.CommandText = "SELECT dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, dbo.tbl_eghdamat.edate, dbo.tbl_eghdamat.matn_eghdam, dbo.tbl_eghdamat.moshakhasat_id, dbo.tbl_eghdamat.file_name,  dbo.tbl_eghdamat.ID" &
            " FROM  dbo.tbl_eghdamat INNER JOIN dbo.tbl_name_moshakhasat ON dbo.tbl_eghdamat.moshakhasat_id = dbo.tbl_name_moshakhasat.ID INNER JOIN dbo.tbl_users ON dbo.tbl_eghdamat.karbar_id = dbo.tbl_users.ID where moshakhasat_id=@moshakhasat_id order by edate"

            cmd.Parameters.Clear()
            ' The ID is the text of open_work's lbl_moshakhasat_id label, so that form must
            ' already hold the chosen record when this one loads.
            cmd.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = open_work.lbl_moshakhasat_id.Text.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con

            con.Open()
            ' The joined result is stored under the table name "tbl_name_moshakhasat", which the
            ' binding source's DataMember below must repeat exactly.
            da.Fill(ds, "tbl_name_moshakhasat")
            con.Close()
            eghdamatBindingSource.DataSource = ds
            eghdamatBindingSource.DataMember = "tbl_name_moshakhasat"

        Catch ex As Exception
            ' Closing here covers errors thrown after con.Open; the report is still configured
            ' afterwards.
            con.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
        MySettingsBindingSource.DataSource = My.Settings
        Me.WindowState = FormWindowState.Maximized
        Me.ReportViewer1.LocalReport.DisplayName = Me.Text
        ' RefreshReport runs after the binding source gets its data so the report renders the
        ' loaded rows.
        Me.ReportViewer1.RefreshReport()
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage

    End Sub
End Class
