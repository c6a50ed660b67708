Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports Xunit
Imports Office_auto.My

''' <summary>J14 outgoing letter, J15 templates, J16 incoming letter, J18 quick search.</summary>
Public Class LetterTests

    Private Shared Sub Handler(target As Object, name As String, ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>Text of the .docx's body, header and footer parts, and the names of its media.</summary>
    Private Shared Function Docx(bytes As Byte()) As String
        Using z As New ZipArchive(New MemoryStream(bytes))
            Return String.Join("|", z.Entries.Select(Function(e) If(e.FullName.EndsWith(".xml") AndAlso e.FullName.StartsWith("word/"), New StreamReader(e.Open()).ReadToEnd(), e.FullName)))
        End Using
    End Function

    Private Shared Function Jpeg() As Byte()
        Using b As New Drawing.Bitmap(40, 20), m As New MemoryStream()
            b.Save(m, Drawing.Imaging.ImageFormat.Jpeg)
            Return m.ToArray()
        End Using
    End Function

    ''' <summary>A grid row of user_search for this user, double-clicked.</summary>
    Private Shared Sub PickUser(id As String)
        Dim s = Forms.user_search
        Dim row = s.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = id)
        s.DataGridView1.CurrentCell = row.Cells(1)
        Handler(s, "DataGridView1_CellDoubleClick", s.DataGridView1, New DataGridViewCellEventArgs(1, row.Index))
    End Sub

    ''' <summary>main's "new letter", the A4 template filled, the draft saved; returns the letter id.</summary>
    Private Shared Function Draft(subject As String) As String
        Ui.Run(Sub()
                   Forms.main.BtnCreatePaper.PerformClick()
                   Dim f = Forms.ersale_name
                   f.txt_mozoo.Text = subject
                   f.txt_girande.Text = "شرکت نمونه"
                   f.txt_onvan.Text = "مدیر عامل"
                   f.btn_load_olgoo.PerformClick()
                   Forms.olgoo.btn_A4.PerformClick()
                   f.btn_pishnevis.PerformClick()
               End Sub)
        Return Ui.Get(Function() Forms.ersale_name.lbl_id.Text)
    End Function

    <Fact>
    Public Sub Outgoing_letter_from_A4_is_drafted_signed_numbered_and_referred()
        Dim other = Db.NewUser("رضا", "r")
        Session.SignIn("1", "1")
        Db.Exec("delete from tbl_emza where user_id='1'")
        Db.Exec("insert into tbl_emza (user_id,PIC) values ('1',@p0)", Jpeg())
        Ui.TakeMessages()
        Dim id = Draft("خرید کاغذ")
        Assert.Contains("پیشنویس", Ui.TakeMessages())
        Assert.Equal("VI", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0", id)))
        Dim answer = Ui.Answer
        Ui.Answer = DialogResult.Cancel
        Try
            Ui.Run(Sub()
                       Dim f = Forms.ersale_name
                       f.txt_mozoo.Text = "خرید کاغذ A4"
                       f.btn_edit.PerformClick()
                       f.btn_darj_emza.PerformClick()
                       f.CheckBox2.Checked = True
                       f.btn_girande.PerformClick()
                       PickUser(other)
                       f.CheckBox3.Checked = True
                       f.btn_sabt_nahaey.PerformClick()
                   End Sub)
        Finally
            Ui.Answer = answer
        End Try
        Dim shown = Ui.TakeMessages()
        Assert.Contains("امضا با موفقیت", shown)
        Assert.DoesNotContain("6045", shown)
        Dim row = Db.Table("select * from tbl_name_moshakhasat where id=@p0", id).Rows(0)
        Assert.Equal("خرید کاغذ A4", CStr(row("mozoo")))
        Dim number = CStr(row("sh_name"))
        Assert.Contains("00001", number)
        Dim doc = Docx(DirectCast(Db.Scalar("select File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", id), Byte()))
        For Each s In {"خرید کاغذ", "شرکت نمونه", "مدیر عامل", number, Mid(CStr(row("date_name")), 1, 4), "رضا", "word/media/"}
            Assert.Contains(s, doc)
        Next
        Assert.DoesNotContain("{", doc.Replace("{http", ""))
        Assert.Equal("DN", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id=@p1", id, other)))
        Assert.Equal("ER", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id='1'", id)))
    End Sub

    <Fact>
    Public Sub Incoming_letter_is_registered_with_date_file_and_scan_and_referred()
        Dim other = Db.NewUser("نرگس", "n")
        Session.SignIn("1", "1")
        Dim dir = Path.Combine(Path.GetTempPath(), "tletters")
        Directory.CreateDirectory(dir)
        Dim attached = Path.Combine(dir, "matn.pdf"), page = Path.Combine(dir, "page.jpg")
        File.WriteAllText(attached, "متن نامه")
        File.WriteAllBytes(page, Jpeg())
        Ui.TakeMessages()
        Ui.Run(Sub()
                   Forms.main.BtnSavePaper.PerformClick()
                   Dim f = Forms.name_varede
                   f.txt_mozoo.Text = "درخواست همکاری"
                   f.txt_ferestande.Text = "شرکت الف"
                   f.txt_sh_name.Text = "1234"
                   f.PersianDateTimePicker1.Value = New FreeControls.PersianDate(1402, 3, 5)
                   f.btn_girande.PerformClick()
                   PickUser(other)
                   f.btn_sabt.PerformClick()
               End Sub)
        Ui.ChooseFile(attached)
        Ui.Run(Sub()
                   Forms.name_varede.btn_add_file.PerformClick()
                   Forms.name_varede.btn_tasvir.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() Forms.add_picture.Visible))
        ' The scanner's file picker (WIA stand-in) is cancelled with the page already at temp\SCAN.jpg,
        ' where add_picture reads the scan after a failed acquisition.
        Ui.Expect("", Sub(f)
                          File.Copy(page, Path.Combine(Application.Info.DirectoryPath, "temp", "SCAN.jpg"), True)
                          f.Close()
                      End Sub)
        Ui.Run(Sub()
                   Forms.add_picture.Button1.PerformClick()
                   Forms.add_picture.Button4.PerformClick()
                   Forms.name_varede.btn_erja.PerformClick()
               End Sub)
        Dim shown = Ui.TakeMessages()
        Dim id = CStr(Db.Scalar("select max(id) from tbl_name_moshakhasat where noe_name='VA'"))
        Dim row = Db.Table("select * from tbl_name_moshakhasat where id=@p0", id).Rows(0)
        Assert.Equal("درخواست همکاری", CStr(row("mozoo")))
        Assert.Equal("1402/03/05", CStr(row("date_name")))
        Assert.Equal("1234", CStr(row("sh_name")))
        Dim files = Db.Table("select name_sanad,File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0 order by id", id)
        Assert.True(files.Rows.Count = 2, shown)
        Assert.Equal(File.ReadAllBytes(attached), DirectCast(files.Rows(0)("File_sanad"), Byte()))
        Assert.Equal("PIC.JPG", CStr(files.Rows(1)("name_sanad")))
        Assert.Equal(other, CStr(Db.Scalar("select tbl_karbar_id from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and vaziyat='DN'", id)))
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_name_erja where tbl_name_moshakhasat_id=@p0", id)))
    End Sub
End Class
