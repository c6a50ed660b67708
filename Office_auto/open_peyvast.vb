' Shows, one at a time, the image attachments stored for the record whose id is in main's
' lbl_moshakhasat_id label, and lets the user zoom and save them. Load and each navigation button
' query tbl_name_zamime again for that id. They decode the File_sanad bytes of the chosen row into
' PictureBox1, then call set_scrool to apply the current zoom. The fields row and row_min hold the
' position shared by the next and previous handlers. Closing the form shows open_work again unless
' peygiri_pasokh is visible.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO


Public Class open_peyvast
    ''' <summary>
    ''' These hold the designed size of the picture box, captured once at load. Zoom is always
    ''' computed from these values, so repeated zooming does not compound.
    ''' </summary>
    Dim pic_Width, pic_Height As String
    Private CON As New SqlConnection
    ''' <summary>
    ''' This only sets the connection string. Every query method calls it before opening CON.
    ''' </summary>
    Private Sub connect()
        CON.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub open_peyvast_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If peygiri_pasokh.Visible Then
            Exit Sub
        Else
            open_work.Show()
        End If


    End Sub

    Private Sub open_peyvast_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Icon = main.Icon
        pic_Width = PictureBox1.Width
        pic_Height = PictureBox1.Height
        ' Zoom factor is TrackBar1.Value / 10, so 25 starts at 2.5x; a 100 by 80 box becomes 250
        ' by 200.
        TrackBar1.Value = 25
        load_data()
        ' load_data exits early when there are no rows and skips its own set_scrool, so this call
        ' still applies the zoom in that case.
        set_scrool()
    End Sub

    Public Sub load_data()
        Try
            connect()
            Dim dbDataSet As New DataSet
            Dim dbcommand As New SqlCommand
            Dim dbdataadapter As New SqlDataAdapter
            Dim str_peyvast_id As String
            dbDataSet.Clear()
            Dim str_moshakh_id As String = main.lbl_moshakhasat_id.Text
            dbcommand.Parameters.Clear()
            dbcommand.CommandText = "SELECT * From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            ' The label text is converted to Int only when the command runs. Non-numeric text
            ' makes Fill fail, and that failure is reported by the Catch.
            dbcommand.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.Int).Value() = str_moshakh_id.ToString
            dbcommand.Connection = CON
            dbdataadapter.SelectCommand = dbcommand
            dbdataadapter.SelectCommand.Connection = CON
            CON.Open()
            dbdataadapter.Fill(dbDataSet, "tbl_name_zamime")
            CON.Close()
            BindingSource1.DataSource = dbDataSet
            BindingSource1.DataMember = "tbl_name_zamime"
            ' The first attachment is shown right after loading, so the label starts at 1 of
            ' Count.
            lbl_sum_peyvast.Text = "پیوست 1 از " & BindingSource1.Count
            If BindingSource1.Count = 0 Then
                lbl_sum_peyvast.Text = "پیوست 0 از 0"
                Exit Sub
            End If

            str_peyvast_id = 0
            ' If the letter has no attachments, the label reads "0 of 0" and no picture is loaded.
            Dim str_peyvast As Byte() = dbDataSet.Tables(0).Rows(0).Item("File_sanad")
            Dim stream As New MemoryStream(str_peyvast)
            PictureBox1.Image = Image.FromStream(stream)
            set_scrool()
        Catch ex As Exception
            CON.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resizes the picture box to the stored size times TrackBar1.Value / 10. Setting the panel's
    ''' scroll position again after the resize places it within the new scroll range.
    ''' </summary>
    Private Sub set_scrool()
        '-------------------------------------------------------------------------------
        Panel1.AutoScrollPosition = New Point(Me.Width / 3, 0)
        '-------------------------------------------------------------------------------
        PictureBox1.Width = CDbl(pic_Width) * (TrackBar1.Value / 10)
        PictureBox1.Height = CDbl(pic_Height) * (TrackBar1.Value / 10)
        '--------------------------------------------------------------------------------

        Panel1.AutoScrollPosition = New Point(Me.Width / 3, 0)
        '-------------------------------------------------------------------------------
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As System.EventArgs) Handles TrackBar1.Scroll
        set_scrool()
    End Sub
    ''' <summary>
    ''' row is the index used by the next button and row_min the index used by the previous button.
    ''' Button1_Click copies row into row_min, and Button2_Click sets row one below row_min.
    ''' </summary>
    Dim row As Integer = 0
    Dim row_min As Integer = 0
    ''' <summary>
    ''' Reloads every attachment row on each click, then advances. Example: with 3 rows, max_Row is
    ''' 2, so row 0 becomes 1 and the label reads 2 of 3. At row 2 a message is shown instead.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            connect()
            Dim dbDataSet As New DataSet
            Dim dbcommand As New SqlCommand
            Dim dbdataadapter As New SqlDataAdapter
            dbDataSet.Clear()
            Dim str_moshakh_id As String = main.lbl_moshakhasat_id.Text
            dbcommand.Parameters.Clear()
            dbcommand.CommandText = "SELECT * From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            dbcommand.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.Int).Value() = str_moshakh_id.ToString
            dbcommand.Connection = CON
            dbdataadapter.SelectCommand = dbcommand
            dbdataadapter.SelectCommand.Connection = CON
            CON.Open()
            dbdataadapter.Fill(dbDataSet, "tbl_name_zamime")
            CON.Close()
            BindingSource1.DataSource = dbDataSet
            BindingSource1.DataMember = "tbl_name_zamime"
            Dim max_Row As Integer = BindingSource1.Count - 1
            If row < max_Row Then
                row += 1
                row_min = row
                lbl_sum_peyvast.Text = "پیوست " & row + 1 & " از " & BindingSource1.Count
            Else
                MessageBox.Show("آخرین تصویر نامه")
            End If
            ' When the last image was already shown, row is unchanged, so the same image is loaded
            ' again. Any failure here, including a missing row, is reported by the Catch.
            Dim str_peyvast As Byte() = dbDataSet.Tables(0).Rows(row).Item("File_sanad")
            Dim stream As New MemoryStream(str_peyvast)
            PictureBox1.Image = Image.FromStream(stream)
            set_scrool()

        Catch ex As Exception
            CON.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves back using row_min. Example: row_min 2 becomes 1, the label reads 2 of Count, and row
    ''' 1 is shown. At row_min 0 a message appears and row 0 is shown again.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try

            connect()
            Dim dbDataSet As New DataSet
            Dim dbcommand As New SqlCommand
            Dim dbdataadapter As New SqlDataAdapter
            dbDataSet.Clear()
            Dim str_moshakh_id As String = main.lbl_moshakhasat_id.Text
            dbcommand.Parameters.Clear()
            dbcommand.CommandText = "SELECT * From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            dbcommand.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.Int).Value() = str_moshakh_id.ToString
            dbcommand.Connection = CON
            dbdataadapter.SelectCommand = dbcommand
            dbdataadapter.SelectCommand.Connection = CON
            CON.Open()
            dbdataadapter.Fill(dbDataSet, "tbl_name_zamime")
            CON.Close()
            BindingSource1.DataSource = dbDataSet
            BindingSource1.DataMember = "tbl_name_zamime"
            Dim max_Row As Integer = BindingSource1.Count - 1
            ' row follows row_min back one step, and stays at 0 on the first image.
            row = Math.Max(row_min - 1, 0)
            If row_min = 0 Then
                MessageBox.Show("اولین تصویر نامه")
            Else
                row_min = row_min - 1
                lbl_sum_peyvast.Text = "پیوست " & row_min + 1 & " از " & BindingSource1.Count
            End If
            Dim str_peyvast As Byte() = dbDataSet.Tables(0).Rows(row_min).Item("File_sanad")
            Dim stream As New MemoryStream(str_peyvast)
            PictureBox1.Image = Image.FromStream(stream)
            set_scrool()
        Catch ex As Exception
            CON.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' The suggested file name joins the record id with the current position label text.
        SaveFileDialog1.FileName = main.lbl_moshakhasat_id.Text & "-" & lbl_sum_peyvast.Text
        SaveFileDialog1.Filter = "فرمت تصویری نامه های وارده(*.jpg)|*.jpg"
        Dim result As DialogResult = SaveFileDialog1.ShowDialog()
        ' If the dialog is cancelled, no name is chosen or no image is loaded, nothing is saved.
        If result <> DialogResult.OK OrElse SaveFileDialog1.FileName = "" OrElse PictureBox1.Image Is Nothing Then

        Else
            PictureBox1.Image.Save(SaveFileDialog1.FileName)
        End If

    End Sub
End Class
