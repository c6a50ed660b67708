Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' The window of one letter in the user's work folder. Callers enable the buttons by the referral
''' state, set lbl_id (tbl_name_erja.ID), the title and lbl_name_name, then Show; load_work fills
''' the rest from tbl_name_erja and tbl_name_moshakhasat when the form loads, or again when lbl_id
''' changes while it is open.
''' </summary>
Public Class open_work

    ''' <summary>
    ''' Shared by load_work, write_name and the buttons that update the database; connect sets its
    ''' string before use.
    ''' </summary>
    Dim con As New SqlConnection
    ''' <summary>
    ''' noe_name of the letter: VA for a registered incoming letter, whose pages are images.
    ''' </summary>
    Dim noe_name As String = ""

    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    ''' <summary>
    ''' Runs two queries in order. The referral row gives the letter id and its state, and the
    ''' letter row then gives the number, date, sender and type; the second query depends on the
    ''' first. A missing row throws at Rows(0), the message is shown, and the labels keep the
    ''' previous letter.
    ''' </summary>
    Sub load_work()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            connect()
            cmd.CommandText = "SELECT tbl_name_moshakhasat_id, vaziyat From tbl_name_erja where id=@id"
            cmd.Parameters.AddWithValue("@id", lbl_id.Text)
            cmd.Connection = con
            da.SelectCommand = cmd
            con.Open()
            da.Fill(ds, "tbl_name_erja")
            con.Close()
            lbl_moshakhasat_id.Text = ds.Tables(0).Rows(0)(0).ToString
            lbl_vaziyat.Text = ds.Tables(0).Rows(0)(1).ToString

            Dim ds2 As New DataSet
            Dim cmd2 As New SqlCommand
            Dim da2 As New SqlDataAdapter
            cmd2.CommandText = "SELECT sh_dabir_khane, date_dabir_khane, ferestande, ferestande_onvan, noe_name From tbl_name_moshakhasat where id=@id"
            ' con was prepared by connect above and is closed again, so it is reused without
            ' another connect call.
            cmd2.Parameters.AddWithValue("@id", lbl_moshakhasat_id.Text)
            cmd2.Connection = con
            da2.SelectCommand = cmd2
            con.Open()
            da2.Fill(ds2, "tbl_name_moshakhasat")
            con.Close()
            lbl_shomare_dabirkhane.Text = ds2.Tables(0).Rows(0)(0).ToString
            lbl_tarikh_dabirkhane.Text = ds2.Tables(0).Rows(0)(1).ToString
            lbl_ferestande.Text = ds2.Tables(0).Rows(0)(2).ToString
            lbl_ferestande_onvan.Text = ds2.Tables(0).Rows(0)(3).ToString
            noe_name = ds2.Tables(0).Rows(0)(4).ToString

            ' link, erja_name, erjaat_name, open_peyvast and peygiri_set read the letter from main.
            main.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text

            ' The first opening of an unseen referral by its receiver marks it seen, with the time.
            If lbl_vaziyat.Text = "DN" Then
                ' Matching tbl_karbar_id too leaves the referral DN when someone else opens it;
                ' the date and time are the texts of main's clock labels.
                Dim cmd3 As New SqlCommand
                cmd3.CommandText = "update tbl_name_erja set vaziyat='BS', o_date=@o_date, o_time=@o_time where id=@id and tbl_karbar_id=@tbl_karbar_id"
                cmd3.Parameters.AddWithValue("@o_date", main.lbl_date.Text)
                cmd3.Parameters.AddWithValue("@o_time", main.lbl_time.Text)
                cmd3.Parameters.AddWithValue("@id", lbl_id.Text)
                cmd3.Parameters.AddWithValue("@tbl_karbar_id", login.txt_user.Text)
                cmd3.Connection = con
                con.Open()
                ' The label turns BS only when a row changed, so it keeps showing the stored state
                ' otherwise.
                If cmd3.ExecuteNonQuery() > 0 Then lbl_vaziyat.Text = "BS"
                con.Close()
            End If
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the letter to file_path: its main text, or for an incoming letter its first page.
    ''' </summary>
    Sub write_name(ByVal file_path As String)
        ' For VA, the first page is the attachment with the lowest id; otherwise it is the
        ' attachment typed as the main text. No match makes ExecuteScalar return Nothing and
        ' WriteAllBytes throw. There is no Catch here, so callers close con in theirs.
        Dim cmd As New SqlCommand
        If noe_name = "VA" Then
            cmd.CommandText = "SELECT TOP 1 File_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id order by id"
        Else
            cmd.CommandText = "SELECT TOP 1 File_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id and noe_sanad=@noe_sanad"
            cmd.Parameters.AddWithValue("@noe_sanad", "متن اصلی نامه")
        End If
        cmd.Parameters.AddWithValue("@tbl_name_moshakhasat_id", lbl_moshakhasat_id.Text)
        connect()
        cmd.Connection = con
        con.Open()
        Dim b As Byte() = cmd.ExecuteScalar()
        con.Close()
        File.WriteAllBytes(file_path, b)
    End Sub

    Private Sub open_work_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_work()
    End Sub

    ''' <summary>
    ''' Callers set lbl_id before Show, while the form is hidden, so Load does the first fill and
    ''' later changes reload it in place.
    ''' </summary>
    Private Sub lbl_id_TextChanged(sender As Object, e As EventArgs) Handles lbl_id.TextChanged
        If Me.Visible Then load_work()
    End Sub

    ''' <summary>
    ''' Every close, including those from btn_baygani and btn_edit, hands main back: grid shown,
    ''' clock restarted, window enabled, and data reloaded so a changed state appears.
    ''' </summary>
    Private Sub open_work_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        main.DataGridView1.Visible = True
        main.Timer1.Start()
        main.Enabled = True
        main.load_data()
    End Sub

    ''' <summary>
    ''' TopMost is dropped so the window or program opened next is not hidden behind this one. VA
    ''' pages are shown by open_peyvast; other letters are written to temp and opened with the
    ''' program associated with .docx.
    ''' </summary>
    Private Sub btn_view_Click(sender As Object, e As EventArgs) Handles btn_view.Click
        Me.TopMost = False
        If noe_name = "VA" Then
            open_peyvast.Show()
        Else
            Try
                Dim file_path As String = My.Application.Info.DirectoryPath & "\temp\" & lbl_moshakhasat_id.Text & "22.docx"
                write_name(file_path)
                Process.Start(file_path)
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    Private Sub btn_peyvast_Click(sender As Object, e As EventArgs) Handles btn_peyvast.Click
        Me.TopMost = False
        open_table_payvast.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        open_table_payvast.Show()
    End Sub

    Private Sub btn_erja_Click(sender As Object, e As EventArgs) Handles btn_erja.Click
        Me.TopMost = False
        ' erja_name receives the letter id from tbl_name_moshakhasat, not the referral id.
        erja_name.lbl_id.Text = lbl_moshakhasat_id.Text
        erja_name.lbl_name_moshakhasat.Text = lbl_name_name.Text
        erja_name.Show()
    End Sub

    Private Sub btn_link_Click(sender As Object, e As EventArgs) Handles btn_link.Click
        Me.TopMost = False
        ' link receives the referral id itself.
        link.lbl_id.Text = lbl_id.Text
        link.Show()
    End Sub

    Private Sub btn_baygani_Click(sender As Object, e As EventArgs) Handles btn_baygani.Click
        Try
            Dim cmd As New SqlCommand
            ' Only the signed-in user's own referral: a letter found by search may be open through another's.
            cmd.CommandText = "update tbl_name_erja set vaziyat=@vaziyat where id=@id and tbl_karbar_id=@tbl_karbar_id"
            cmd.Parameters.AddWithValue("@vaziyat", "BA")
            cmd.Parameters.AddWithValue("@id", lbl_id.Text)
            cmd.Parameters.AddWithValue("@tbl_karbar_id", login.txt_user.Text)
            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            ' FormClosing reloads the work folder.
            Me.Close()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    ''' <summary>
    ''' The default name is the letter id, with .jpg for an incoming letter whose first page is an
    ''' image and .docx otherwise.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Me.TopMost = False
        If noe_name = "VA" Then
            SaveFileDialog1.FileName = lbl_moshakhasat_id.Text & ".jpg"
        Else
            SaveFileDialog1.FileName = lbl_moshakhasat_id.Text & ".docx"
        End If
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                write_name(SaveFileDialog1.FileName)
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            Catch ex As Exception
                ' Covers a failure inside write_name while con was still open.
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The labels are read into locals first because Close disposes this modeless form, and later
    ''' use of its controls would reach a new default instance. The receiver and receiver title are
    ''' read from tbl_name_moshakhasat before ersale_name is filled.
    ''' </summary>
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Try
            Dim id As String = lbl_moshakhasat_id.Text
            Dim mozoo As String = lbl_name_name.Text
            Dim ferestande As String = lbl_ferestande.Text
            ' ersale_name works on temp\<id>.docx of the draft.
            write_name(My.Application.Info.DirectoryPath & "\temp\" & id & ".docx")
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.CommandText = "SELECT girande, girande_onvan From tbl_name_moshakhasat where id=@id"
            cmd.Parameters.AddWithValue("@id", id)
            connect()
            cmd.Connection = con
            da.SelectCommand = cmd
            con.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            con.Close()
            ' Closed first: its FormClosing enables main, and ersale_name disables it again.
            Me.Close()
            ersale_name.lbl_id.Text = id
            ersale_name.txt_mozoo.Text = mozoo
            ersale_name.txt_girande.Text = ds.Tables(0).Rows(0)(0).ToString
            ersale_name.txt_onvan.Text = ds.Tables(0).Rows(0)(1).ToString
            ersale_name.Show()
            ' The draft's own sender (Load put the user there), then the buttons of a saved draft.
            ersale_name.lbl_ferestande.Text = ferestande
            ersale_name.LOAD_ferestande()
            ersale_name.draft_saved()
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub btn_peygiri_Click(sender As Object, e As EventArgs) Handles btn_peygiri.Click
        Me.TopMost = False
        ' The letter id is copied to main again because peygiri_set reads the letter from main.
        main.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        peygiri_set.lbl_name_moshakhasat.Text = lbl_name_name.Text
        peygiri_set.Show()
    End Sub

    Private Sub btn_eghdamat_Click(sender As Object, e As EventArgs) Handles btn_eghdamat.Click
        Me.TopMost = False
        eghdamat.Show()
    End Sub

    Private Sub btn_erjaat_Click(sender As Object, e As EventArgs) Handles btn_erjaat.Click
        Me.TopMost = False
        erjaat_name.Show()
    End Sub

    Private Sub btn_mortabet_Click(sender As Object, e As EventArgs) Handles btn_mortabet.Click
        Me.TopMost = False
        ' mortabet receives this letter's id as its main letter.
        mortabet.lbl_name_asli_id.Text = lbl_moshakhasat_id.Text
        mortabet.Show()
    End Sub

    Private Sub btn_email_Click(sender As Object, e As EventArgs) Handles btn_email.Click
        Me.TopMost = False
        email.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        email.Show()
    End Sub

    Private Sub btn_fax_Click(sender As Object, e As EventArgs) Handles btn_fax.Click
        Me.TopMost = False
        FAX.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        FAX.Show()
    End Sub
End Class
