Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports Xunit
Imports Office_auto.My

''' <summary>Outgoing letter, templates, incoming letter, quick search.</summary>
Public Class LetterTests

    ''' <summary>
    ''' Looks up the named method among the target's public and non-public instance members and
    ''' invokes it with args, so tests can fire a form's private event handlers directly. An unknown
    ''' name leaves GetMethod returning Nothing and the call fails, and an overloaded name makes
    ''' GetMethod throw.
    ''' </summary>
    Private Shared Sub Handler(target As Object, name As String, ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>Text of the .docx's body, header and footer parts, and the names of its media.</summary>
    Private Shared Function Docx(bytes As Byte()) As String
        ' Each entry under word/ ending in .xml adds its full text, and every other entry adds
        ' only its path. Embedded pictures therefore appear as "word/media/..." names, which the
        ' tests look for to prove a signature image was inserted. The pieces are joined with "|".
        Using z As New ZipArchive(New MemoryStream(bytes))
            Return String.Join("|", z.Entries.Select(Function(e) If(e.FullName.EndsWith(".xml") AndAlso e.FullName.StartsWith("word/"), New StreamReader(e.Open()).ReadToEnd(), e.FullName)))
        End Using
    End Function

    ''' <summary>
    ''' Encodes a blank 40×20 bitmap as JPEG. The incoming-letter test reads the width of 40 back
    ''' from the stored scan to prove the picture survived the round trip.
    ''' </summary>
    Private Shared Function Jpeg() As Byte()
        Using b As New Drawing.Bitmap(40, 20), m As New MemoryStream()
            b.Save(m, Drawing.Imaging.ImageFormat.Jpeg)
            Return m.ToArray()
        End Using
    End Function

    ''' <summary>The grid row holding value in column col made current, then the form's handler called on it.</summary>
    Private Shared Sub PickRow(form As Object, grid As DataGridView, col As Integer, value As String, handlerName As String)
        ' First throws if no row holds the value. Convert.ToString lets the comparison run on
        ' cells whose value is Nothing.
        Dim row = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells(col).Value) = value)
        ' The current cell is set as well as passed in the event arguments, so the row is the same
        ' whether the handler reads the grid's current cell or the event's indices.
        grid.CurrentCell = row.Cells(col)
        Handler(form, handlerName, grid, New DataGridViewCellEventArgs(col, row.Index))
    End Sub

    ''' <summary>main's "new letter" with this subject and another user picked as its sender, the template list opened.</summary>
    Private Shared Sub NewLetterFrom(sender As String, subject As String)
        ' Must run on the UI thread, as both callers do through Ui.Run. The subject is typed
        ' before the sender dialog, and Ui.PickUser answers the dialog that btn_ferestande opens.
        ' The template list is left open, so the caller still has to choose a template.
        Forms.main.BtnCreatePaper.PerformClick()
        Forms.ersale_name.txt_mozoo.Text = subject
        Forms.ersale_name.btn_ferestande.PerformClick()
        Ui.PickUser(sender)
        Forms.ersale_name.btn_load_olgoo.PerformClick()
    End Sub

    ''' <summary>The letter's row double-clicked in main's work folder, then open_work's «ویرایش نامه» pressed.</summary>
    Private Shared Sub Reopen(id As String)
        ' Closes every open form first, so the letter is loaded again through the work folder
        ' rather than taken from a form still on screen.
        Ui.CloseAll()
        Ui.Run(Sub()
                   Ui.OpenFromWorkFolder(3, id)
                   Forms.open_work.btn_edit.PerformClick()
               End Sub)
    End Sub

    ''' <summary>main's "new letter", the A4 template filled, the draft saved; returns the letter id.</summary>
    Private Shared Function Draft(subject As String) As String
        ' Fills recipient and title, applies the A4 template and saves the draft, all in one
        ' UI-thread run. The id is read in a separate call after the run finishes, once saving has
        ' set lbl_id.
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
        ' A second user to refer the letter to, while user 1 is the signed-in author and signer.
        Dim other = Db.NewUser("رضا", "r")
        Session.SignIn("1", "1")
        ' Replaces any existing signature of user 1 with the test JPEG, so exactly one known
        ' picture is available to insert.
        Db.Exec("delete from tbl_emza where user_id='1'")
        Db.Exec("insert into tbl_emza (user_id,PIC) values ('1',@p0)", Jpeg())
        ' Drains earlier messages, so the next assertion sees only those raised by saving this
        ' draft.
        Ui.TakeMessages()
        Dim id = Draft("خرید کاغذ")
        Assert.Contains("پیشنویس", Ui.TakeMessages())
        ' Saving the draft alone already leaves a referral row with status VI for the letter.
        Assert.Equal("VI", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0", id)))
        ' The current automatic dialog answer is saved, switched to Cancel for the signing run and
        ' restored in Finally, so later tests keep the previous answer even if this run throws.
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
                       Ui.PickUser(other)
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
        ' The first letter numbered in a fresh database carries the sequence 00001.
        Assert.Contains("00001", number)
        Dim doc = Docx(DirectCast(Db.Scalar("select File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", id), Byte()))
        ' Mid(...,1,4) takes the year from date_name, e.g. "1402/03/05" gives "1402". The other
        ' items are the subject, the recipient fields, the number, the referred user's name and an
        ' embedded image.
        For Each s In {"خرید کاغذ", "شرکت نمونه", "مدیر عامل", number, Mid(CStr(row("date_name")), 1, 4), "رضا", "word/media/"}
            Assert.Contains(s, doc)
        Next
        ' Any brace left in the document counts as an unfilled placeholder, except those beginning
        ' "{http", which are removed before the check.
        Assert.DoesNotContain("{", doc.Replace("{http", ""))
        ' After final registration the referred user holds status DN and the signer holds ER.
        Assert.Equal("DN", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id=@p1", id, other)))
        Assert.Equal("ER", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id='1'", id)))
    End Sub

    <Fact>
    Public Sub Incoming_letter_is_registered_with_date_file_and_scan_and_referred()
        Dim other = Db.NewUser("نرگس", "n")
        Session.SignIn("1", "1")
        ' Writes an attachment and a page picture to a temp folder, because the form only takes
        ' files through its file picker.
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
                   ' PersianDate(1402, 3, 5) is stored zero-padded as "1402/03/05", as the
                   ' assertion on date_name checks.
                   f.PersianDateTimePicker1.Value = New FreeControls.PersianDate(1402, 3, 5)
                   f.btn_girande.PerformClick()
                   Ui.PickUser(other)
                   f.btn_sabt.PerformClick()
               End Sub)
        ' The path is queued before btn_add_file is pressed, so the picker that button opens
        ' receives it.
        Ui.ChooseFile(attached)
        Ui.Run(Sub()
                   Forms.name_varede.btn_add_file.PerformClick()
                   Forms.name_varede.btn_tasvir.PerformClick()
               End Sub)
        ' The picture form must be visible before its own picker path is queued and its buttons
        ' are pressed.
        Assert.True(Ui.WaitFor(Function() Forms.add_picture.Visible))
        Ui.ChooseFile(page) ' the scanner stand-in's picker: this page stands for the scan
        Ui.Run(Sub()
                   Forms.add_picture.Button1.PerformClick()
                   Forms.add_picture.Button4.PerformClick()
                   Forms.name_varede.btn_erja.PerformClick()
               End Sub)
        Dim shown = Ui.TakeMessages()
        ' The newest row of type VA is the letter just registered.
        Dim id = CStr(Db.Scalar("select max(id) from tbl_name_moshakhasat where noe_name='VA'"))
        Dim row = Db.Table("select * from tbl_name_moshakhasat where id=@p0", id).Rows(0)
        Assert.Equal("درخواست همکاری", CStr(row("mozoo")))
        Assert.Equal("1402/03/05", CStr(row("date_name")))
        Assert.Equal("1234", CStr(row("sh_name")))
        Dim files = Db.Table("select name_sanad,File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0 order by id", id)
        ' Passing the captured messages as the assertion text shows what the forms reported if the
        ' files are missing.
        Assert.True(files.Rows.Count = 2, shown)
        ' Ordered by id: the attachment is stored first and must match byte for byte, then the
        ' scan, stored under the name PIC.JPG.
        Assert.Equal(File.ReadAllBytes(attached), DirectCast(files.Rows(0)("File_sanad"), Byte()))
        Assert.Equal("PIC.JPG", CStr(files.Rows(1)("name_sanad")))
        Assert.Equal(40, New Drawing.Bitmap(New MemoryStream(DirectCast(files.Rows(1)("File_sanad"), Byte()))).Width)
        Assert.Equal(other, CStr(Db.Scalar("select tbl_karbar_id from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and vaziyat='DN'", id)))
        ' Registering and then referring creates exactly one referral row, not one per step.
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_name_erja where tbl_name_moshakhasat_id=@p0", id)))
    End Sub

    <Fact>
    Public Sub Template_is_added_test_filled_downloaded_grouped_and_deleted()
        Session.SignIn("1", "1")
        ' A template group is needed so the template can be attached to it later; gid is taken as
        ' its max id.
        Db.Exec("insert into tbl_group (grp,sh_name,sh_name2) values (N'الگوهای اداری','a','b')")
        Dim gid = CStr(Db.Scalar("select max(id) from tbl_group"))
        Dim dir = Path.Combine(Path.GetTempPath(), "tletters2")
        Directory.CreateDirectory(dir)
        Dim a4 = Path.Combine(Application.Info.DirectoryPath, "patterns", "A4.docx")
        Dim picked = Path.Combine(dir, "olgoo.docx"), saved = Path.Combine(dir, "saved.docx")
        File.Copy(a4, picked, True)
        ' Removing any earlier download lets the byte comparison further on prove the download
        ' step itself wrote this file.
        File.Delete(saved)
        ' The callback is registered before the menu click, because base_data is shown by that
        ' click. Inside the callback, Button4 is pressed and base_data is closed.
        Ui.Expect("base_data", Sub(f)
                                   Forms.base_data.Button4.PerformClick()
                                   f.Close()
                               End Sub)
        Ui.Run(Sub() Forms.main.تعییناطلاعاتپایهToolStripMenuItem.PerformClick())
        Ui.ChooseFile(picked)
        Ui.Run(Sub()
                   Forms.add_olgoo.btn_olgoo.PerformClick()
                   Forms.add_olgoo.TextBox1.Text = "الگوی آزمون"
                   Forms.add_olgoo.Button1.PerformClick()
               End Sub)
        ' An empty id means saving failed, and the drained messages are reported as the reason.
        Dim tid = CStr(Db.Scalar("select id from tbl_olgoo where olgoo_name=@p0", "الگوی آزمون"))
        Assert.True(tid <> "", Ui.TakeMessages())
        Assert.Equal(File.ReadAllBytes(a4), DirectCast(Db.Scalar("select File_sanad from tbl_olgoo where id=@p0", tid), Byte()))
        Try ' the test-fill ends in Process.Start of the filled copy, which always fails here
            Ui.Run(Sub() Forms.add_olgoo.Button2.PerformClick())
        Catch ex As Exception
        End Try
        ' The test-fill writes tempolgoo.docx before the failing Process.Start, so the filled copy
        ' is still there to read.
        Dim doc = Docx(File.ReadAllBytes(Path.Combine(Application.Info.DirectoryPath, "tempolgoo.docx")))
        For Each s In {"نام فرستنده ی نامه", "عنوان گیرنده ی نامه", "موضوع نامه", "شماره نامه", "تاریخ نامه"}
            Assert.Contains(s, doc)
        Next
        ' The subject placeholder must be gone, replaced by the labels checked just above.
        Assert.DoesNotContain("{موضوع}", doc)
        ' Queued for the save dialog that one of the following buttons opens to download the
        ' stored template.
        Ui.ChooseFile(saved)
        Ui.Run(Sub()
                   Dim f = Forms.add_olgoo
                   PickRow(f, f.DataGridView1, 0, tid, "DataGridView1_CellClick")
                   f.Button3.PerformClick()
                   f.Button4.PerformClick()
                   ' Clicking the group row and then the template row links the two, which appears
                   ' as a tbl_grp_olgoo row and in the group form's second grid.
                   PickRow(Forms.group_olgoo, Forms.group_olgoo.DataGridView1, 0, gid, "DataGridView1_CellContentClick")
                   PickRow(f, f.DataGridView1, 0, tid, "DataGridView1_CellContentClick")
               End Sub)
        Assert.Equal(File.ReadAllBytes(a4), File.ReadAllBytes(saved))
        Assert.Equal(tid, CStr(Db.Scalar("select olgoo from tbl_grp_olgoo where grp=@p0", gid)))
        Assert.Equal("الگوی آزمون", Ui.Get(Function() CStr(Forms.group_olgoo.DataGridView2.Item(4, 0).Value)))
        ' Button1 of group_olgoo runs first, then the template is selected again before deleting,
        ' so btn_del acts on that row.
        Ui.Run(Sub()
                   Forms.group_olgoo.Button1.PerformClick()
                   PickRow(Forms.add_olgoo, Forms.add_olgoo.DataGridView1, 0, tid, "DataGridView1_CellClick")
                   Forms.add_olgoo.btn_del.PerformClick()
               End Sub)
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_olgoo where id=@p0", tid)))
    End Sub

    <Fact>
    Public Sub Quick_search_finds_the_users_letter_by_number_and_opens_its_referral()
        Dim user = Db.NewUser("مینا", "m")
        Dim erja As String = Nothing, id As String = Nothing
        ' Inserts two identical letters with the same number, S-77: one referred to the new user
        ' and one to user 1. The If(...) coalescing keeps id and erja from the first pass only.
        For Each karbar In {user, "1"}
            Db.Exec("insert into tbl_name_moshakhasat (noe_name,mozoo,ferestande,ferestande_onvan,girande,girande_onvan,sh_name,date_name,sh_dabir_khane,date_dabir_khane,user_id) values ('VA',N'استعلام بها',N'شرکت ب',N'مدیر',N'ما',N'دبیر','S-77','1402/01/01','D-1','1402/01/02','1')")
            id = If(id, CStr(Db.Scalar("select max(id) from tbl_name_moshakhasat")))
            Db.Exec("insert into tbl_name_erja (tbl_name_moshakhasat_id,tbl_karbar_id,vaziyat,erja_dahande_id,date_erja,time_erja,tozih) values ((select max(id) from tbl_name_moshakhasat),@p0,'DN','1','1402/01/02','10:00',N'بررسی')", karbar)
            erja = If(erja, CStr(Db.Scalar("select max(id) from tbl_name_erja")))
        Next
        ' Signing in as the new user means the search should list only that user's referral, so
        ' found must be 1 even though two letters match.
        Session.SignIn(user, "m")
        Dim found = 0
        Ui.Expect("search", Sub(f)
                                Dim s = Forms.search
                                s.TextBox4.Text = "S-77"
                                ' The row count is read inside the callback, while the search form
                                ' is still open, before the row is clicked and the form closed.
                                found = s.DataGridView1.RowCount
                                PickRow(s, s.DataGridView1, 4, "استعلام بها", "DataGridView1_CellClick")
                                f.Close()
                            End Sub)
        Ui.Run(Sub() Forms.main.جستجویسریعنامهToolStripMenuItem.PerformClick())
        Assert.True(found = 1, Ui.TakeMessages())
        Assert.True(Ui.Get(Function() Forms.open_work.Visible), Ui.TakeMessages())
        Assert.Equal(erja, Ui.Get(Function() Forms.open_work.lbl_id.Text))
        Assert.Equal(id, Ui.Get(Function() Forms.open_work.lbl_moshakhasat_id.Text))
    End Sub

    <Fact>
    Public Sub Letter_from_a_saved_template_goes_to_the_sender_for_approval_who_edits_the_draft()
        Dim sender = Db.NewUser("کاوه", "k")
        Dim a4 = File.ReadAllBytes(Path.Combine(Application.Info.DirectoryPath, "patterns", "A4.docx"))
        ' A saved template holding the A4 bytes, to be chosen from the template list by its id.
        Db.Exec("insert into tbl_olgoo (olgoo_name,File_sanad) values (N'الگوی ذخیره',@p0)", a4)
        Dim tid = CStr(Db.Scalar("select max(id) from tbl_olgoo"))
        Session.SignIn("1", "1")
        Ui.Run(Sub()
                   NewLetterFrom(sender, "تمدید قرارداد")
                   Forms.olgoo.Button1.PerformClick()
                   PickRow(Forms.olgoo, Forms.olgoo.DataGridView1, 0, tid, "DataGridView1_Cell_Click")
               End Sub)
        ' Choosing the template copies its bytes unchanged to temp\<template id>.docx.
        Assert.Equal(a4, File.ReadAllBytes(Path.Combine(Application.Info.DirectoryPath, "temp", tid & ".docx")))
        Ui.Run(Sub() Forms.ersale_name.btn_pishnevis.PerformClick())
        Dim id = Ui.Get(Function() Forms.ersale_name.lbl_id.Text)
        Reopen(id) ' the reopened draft keeps its sender
        ' For a letter whose sender is another user, the reopened draft offers sending for
        ' approval but not final registration.
        Assert.True(Ui.Get(Function() Forms.ersale_name.btn_ersal_be_karpooshe.Enabled AndAlso Not Forms.ersale_name.btn_sabt_nahaey.Enabled), Ui.TakeMessages())
        Ui.Run(Sub() Forms.ersale_name.btn_ersal_be_karpooshe.PerformClick())
        Assert.Contains("برای تایید", Ui.TakeMessages())
        ' Sending for approval leaves a VI referral for the sender.
        Assert.Equal("VI", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id=@p1", id, sender)))
        Dim doc = Docx(DirectCast(Db.Scalar("select File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", id), Byte()))
        Assert.Contains("تمدید قرارداد", doc)
        Assert.Contains("کاوه آزمون", doc)
        ' The sender reopens the draft, edits its text and saves the change.
        Session.SignIn(sender, "k")
        Reopen(id)
        ' The sender's view allows editing and final registration but no longer allows changing
        ' the template.
        Assert.True(Ui.Get(Function() Forms.ersale_name.btn_edit.Enabled AndAlso Forms.ersale_name.btn_sabt_nahaey.Enabled AndAlso Not Forms.ersale_name.btn_load_olgoo.Enabled), Ui.TakeMessages())
        ' Edits the working copy in temp directly, the way an outside word processor would.
        Using z As New ZipArchive(File.Open(Path.Combine(Application.Info.DirectoryPath, "temp", id & ".docx"), FileMode.Open), ZipArchiveMode.Update), part = z.GetEntry("word/document.xml").Open()
            Dim xml = Text.Encoding.UTF8.GetBytes(New StreamReader(part).ReadToEnd().Replace("تمدید قرارداد", "تمدید قرارداد سالانه"))
            ' Truncating before writing removes the old XML, which would otherwise leave stray
            ' bytes after a shorter text.
            part.SetLength(0)
            part.Write(xml, 0, xml.Length)
        End Using
        ' btn_edit stores the changed temp file back as the letter's attachment, which the
        ' following assertion reads.
        Ui.Run(Sub() Forms.ersale_name.btn_edit.PerformClick())
        Assert.Contains("تمدید قرارداد سالانه", Docx(DirectCast(Db.Scalar("select File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", id), Byte())))
    End Sub

    <Fact>
    Public Sub Deputy_signs_numbers_and_refers_the_letter_for_its_sender()
        Dim sender = Db.NewUser("بهرام", "b"), other = Db.NewUser("سارا", "s")
        ' With user 1's signature removed, a successful signature can only come from the sender's
        ' picture.
        Db.Exec("delete from tbl_emza where user_id='1'") ' only the sender has a signature
        Db.Exec("insert into tbl_emza (user_id,PIC) values (@p0,@p1)", sender, Jpeg())
        ' Records user 1 as deputy for the sender, which makes Button3 and Button4 appear on the
        ' letter form.
        Db.Exec("insert into tbl_janeshin (karbar_id,janeshin_id) values (@p0,'1')", sender)
        Session.SignIn("1", "1")
        ' yy is characters 3–4 of today's date, e.g. "1402/05/10" gives "02".
        Dim today = Ui.Get(Function() Forms.main.lbl_date.Text), yy = Mid(today, 3, 2) ' numbers end with the base data suffix
        Db.Exec("update tbl_base_data set f_sh_name=N'/ف'")
        ' Seeds a letter numbered 00041 for this year with the base-data suffix, so the next
        ' number should be 00042, as asserted after signing.
        Db.Exec("insert into tbl_name_moshakhasat (sh_name,date_name,noe_name) values (@p0,@p1,'SA')", "00041_" & yy & "/ف", today)
        Ui.Run(Sub()
                   NewLetterFrom(sender, "پرداخت صورتحساب")
                   Forms.olgoo.btn_A4.PerformClick()
                   Forms.ersale_name.btn_pishnevis.PerformClick()
               End Sub)
        Dim id = Ui.Get(Function() Forms.ersale_name.lbl_id.Text)
        Assert.True(Ui.Get(Function() Forms.ersale_name.Button3.Visible AndAlso Forms.ersale_name.Button4.Visible), Ui.TakeMessages())
        Dim answer = Ui.Answer
        Ui.Answer = DialogResult.Cancel ' no printing
        Try
            Ui.Run(Sub()
                       Dim f = Forms.ersale_name
                       f.Button4.PerformClick()
                       f.CheckBox2.Checked = True
                       f.btn_girande.PerformClick()
                       Ui.PickUser(other)
                       f.Button3.PerformClick()
                   End Sub)
        Finally
            Ui.Answer = answer
            ' The suffix is reset in Finally so later letters in other tests are numbered without
            ' it.
            Db.Exec("update tbl_base_data set f_sh_name=NULL")
        End Try
        Assert.Contains("امضا با موفقیت", Ui.TakeMessages())
        Assert.Equal("00042_" & yy & "/ف", CStr(Db.Scalar("select sh_name from tbl_name_moshakhasat where id=@p0", id)))
        Dim doc = Docx(DirectCast(Db.Scalar("select File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", id), Byte()))
        Assert.Contains("word/media/", doc)
        Assert.Equal("DN", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id=@p1", id, other)))
    End Sub
End Class
