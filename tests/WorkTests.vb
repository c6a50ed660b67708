Imports System.Reflection
Imports Xunit
Imports Office_auto.My

''' <summary>One letter's window (open_work) and its buttons; tag lists and tag management; referrals I sent.</summary>
Public Class WorkTests

    ''' <summary>A letter with its main text (A4.docx) referred unseen (DN) by the admin to user; returns the referral id.</summary>
    Private Shared Function Seed(Optional user As String = "1", Optional noe As String = "SA") As String
        ' Inserts the letter header as user 1, with the letter type taken from the parameter so a
        ' test can make an incoming 'VA' letter; the registry number 'D-7' is what the opening
        ' test later reads back from the window's label.
        Db.Exec("insert into tbl_name_moshakhasat (user_id,mozoo,sh_name,date_name,sh_dabir_khane,date_dabir_khane,ferestande,ferestande_onvan,girande,girande_onvan,noe_name) values ('1',N'نامه آزمون','10','1403/01/01','D-7','1403/01/02',N'مدیر',N'مدیرعامل',N'گیرنده',N'مدیر فنی',@p0)", noe)
        ' Taking max(id) right after the insert picks up the new letter's id only while no other
        ' writer inserts between the two statements; the referral id returned below relies on the
        ' same rule.
        Dim m = CStr(Db.Scalar("select max(id) from tbl_name_moshakhasat"))
        ' The main-text attachment holds the A4.docx bytes, so any file the program later writes
        ' from it can be compared with Docx byte for byte; its stored name 'a.docx' reappears in
        ' the temp and outbox file names the tests look for.
        Db.Exec("insert into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@p0,N'متن اصلی نامه','a.docx',@p1)", m, Docx)
        ' The referral comes from erja_dahande_id 1 in state 'DN'; with the default receiver "1"
        ' it lands in the signed-in user's own work folder, while passing another user id makes a
        ' referral that user 1 only sent.
        Db.Exec("insert into tbl_name_erja (tbl_name_moshakhasat_id,tbl_karbar_id,date_erja,time_erja,tozih,vaziyat,erja_dahande_id) values (@p0,@p1,'1403/01/02','10:00',N'-','DN',1)", m, user)
        Return CStr(Db.Scalar("select max(id) from tbl_name_erja"))
    End Function

    ''' <summary>
    ''' Read from disk on every access, so each assert gets its own array, and Assert.Equal compares
    ''' the arrays element by element.
    ''' </summary>
    Private Shared ReadOnly Property Docx As Byte()
        Get
            Return IO.File.ReadAllBytes(IO.Path.Combine(Office_auto.My.Application.Info.DirectoryPath, "patterns", "A4.docx"))
        End Get
    End Property

    ''' <summary>
    ''' Maps a referral id back to its letter id, the key that attachments, tags, links and
    ''' follow-ups hang on.
    ''' </summary>
    Private Shared Function Letter(erja As String) As String
        Return CStr(Db.Scalar("select tbl_name_moshakhasat_id from tbl_name_erja where id=@p0", erja))
    End Function

    ''' <summary>Double-clicks the referral's row in main's work folder, as the user does.</summary>
    Private Shared Sub Open(erja As String)
        ' Any open_work still open is closed first, so the next access to the default instance
        ' starts a fresh form instead of one still showing an earlier letter.
        Session.SignIn()
        Ui.Run(Sub()
                   If Application.OpenForms("open_work") IsNot Nothing Then Forms.open_work.Close()
                   Ui.OpenFromWorkFolder(12, erja)
               End Sub)
        ' Stops the test at once if the double-click did not show the window, so later clicks
        ' never act on a hidden form.
        Assert.True(Ui.Get(Function() Forms.open_work.Visible))
    End Sub

    <Fact>
    Public Sub Opening_an_unseen_referral_marks_it_seen_and_closing_shows_main_grid()
        Dim erja = Seed()
        Open(erja)
        ' The referral is read back after opening: the test expects state 'BS', an open date equal
        ' to main's date label and a time that is not empty.
        Dim r = Db.Table("select vaziyat,o_date,o_time from tbl_name_erja where id=@p0", erja).Rows(0)
        ' The collected message boxes serve as the failure text, so an error shown while opening
        ' explains a wrong state.
        Assert.True("BS" = CStr(r(0)), Ui.TakeMessages())
        Assert.Equal(Ui.Get(Function() Forms.main.lbl_date.Text), r(1))
        Assert.NotEqual("", r(2).ToString())
        Assert.Equal("D-7", Ui.Get(Function() Forms.open_work.lbl_shomare_dabirkhane.Text))
        ' Hiding main's grid first gives the last assert its meaning: it passes only if closing
        ' open_work makes the grid visible again.
        Ui.Run(Sub()
                   Forms.main.DataGridView1.Visible = False
                   Forms.open_work.Close()
               End Sub)
        Assert.True(Ui.Get(Function() Forms.main.DataGridView1.Visible))
    End Sub

    <Fact>
    Public Sub View_and_save_copy_write_the_main_text()
        Dim erja = Seed()
        Open(erja)
        Dim m = Letter(erja)
        ' The viewed copy is expected under temp as the letter id followed by "22.docx", so letter
        ' 5 gives 522.docx; deleting it first makes the assert read the file this click writes,
        ' not one left from an earlier run.
        Dim viewed = IO.Path.Combine(Office_auto.My.Application.Info.DirectoryPath, "temp", m & "22.docx")
        IO.File.Delete(viewed)
        Ui.Run(Sub() Forms.open_work.btn_view.PerformClick())
        Assert.Equal(Docx, IO.File.ReadAllBytes(viewed))
        ' write_name is called directly with a path, so no save dialog is involved;
        ' GetTempFileName creates an empty file that has to be overwritten with the main text.
        Dim copy = IO.Path.GetTempFileName()
        Ui.Run(Sub() Forms.open_work.write_name(copy))
        Assert.Equal(Docx, IO.File.ReadAllBytes(copy))
        ' Draining the messages keeps them from leaking into the next test's assertions.
        Ui.TakeMessages()
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Attachments_are_listed_and_opened_and_an_incoming_letter_shows_its_page()
        Dim erja = Seed()
        Dim m = Letter(erja)
        Open(erja)
        Ui.Run(Sub() Forms.open_work.btn_peyvast.PerformClick())
        ' The seeded letter has a single attachment, so Scalar returns its id; the file opened
        ' from the list is named by that id followed by the stored name 'a.docx'.
        Dim z = CStr(Db.Scalar("select id from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", m))
        Dim file = IO.Path.Combine(Office_auto.My.Application.Info.DirectoryPath, "temp", z & "a.docx")
        IO.File.Delete(file)
        Ui.Run(Sub()
                   Dim t = Forms.open_table_payvast
                   Assert.Equal("متن اصلی نامه", t.DataGridView1.Item(2, 0).Value)
                   t.DataGridView1.CurrentCell = t.DataGridView1.Item(2, 0)
                   ' The double-click handler is non-public, so it is invoked through reflection
                   ' with a left-button, two-click event at column 2, row 0, matching the
                   ' CurrentCell set just above.
                   t.GetType().GetMethod("DataGridView1_CellMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, {t.DataGridView1, New DataGridViewCellMouseEventArgs(2, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))})
                   t.Close()
               End Sub)
        Assert.Equal(Docx, IO.File.ReadAllBytes(file))
        ' Closing the attachment list has to leave open_work showing.
        Assert.True(Ui.Get(Function() Forms.open_work.Visible))
        ' An incoming letter (VA) is viewed as its scanned page.
        Dim va = Seed(noe:="VA")
        ' A blank 20×30 PNG replaces the attachment of the VA letter, so the view can be checked
        ' by the picture's size rather than by its pixels.
        Dim png As New IO.MemoryStream()
        Using b As New Drawing.Bitmap(20, 30)
            b.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' Letter(va) selects only the new VA letter's attachment row; the first letter keeps its
        ' docx.
        Db.Exec("update tbl_name_zamime set File_sanad=@p0 where tbl_name_moshakhasat_id=@p1", png.ToArray(), Letter(va))
        Open(va)
        Ui.Run(Sub() Forms.open_work.btn_view.PerformClick())
        ' The exact size shows that the stored PNG bytes, and not some other image, reached
        ' open_peyvast's picture box.
        Assert.Equal(New Drawing.Size(20, 30), Ui.Get(Function() Forms.open_peyvast.PictureBox1.Image.Size))
        Ui.TakeMessages()
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Referring_sends_a_DN_referral_with_a_canned_text()
        Dim user = Db.NewUser("رضا", "3"), second = Db.NewUser("مریم", "4"), third = Db.NewUser("سارا", "5")
        ' A canned referral text is saved first so that user_search's combo box can be set to it
        ' by value further down.
        Ui.Run(Sub()
                   Forms.add_erja_matn.Show()
                   Forms.add_erja_matn.txt_name.Text = "جهت اقدام فوری"
                   Forms.add_erja_matn.btn_save.PerformClick()
                   Forms.add_erja_matn.Close()
               End Sub)
        Dim erja = Seed()
        Dim m = Letter(erja)
        Open(erja)
        Ui.Run(Sub()
                   Forms.open_work.btn_erja.PerformClick()
                   ' Each Button1 click followed by PickUser adds one receiver row to erja_name's
                   ' grid; the combo value is set once, before the first pick, and the tozih check
                   ' below shows it reached that row.
                   Forms.erja_name.Button1.PerformClick()
                   Forms.user_search.ComboBox1.SelectedValue = "جهت اقدام فوری"
                   Ui.PickUser(user)
                   Forms.erja_name.Button1.PerformClick() ' a second pick adds a row beside the first
                   Ui.PickUser(second)
                   Forms.erja_name.Button1.PerformClick()
                   Ui.PickUser(third)
                   Dim g = Forms.erja_name.DataGridView1
                   ' Column 3 holds a row's description; the message assert below needs both the
                   ' warning raised by this first send and the success text from the send after
                   ' the value is restored.
                   g.Item(3, g.RowCount - 1).Value = Nothing ' the last row has no description: the send fails
                   Forms.erja_name.btn_erja.PerformClick()
                   g.Item(3, g.RowCount - 1).Value = "-"
                   Forms.erja_name.btn_erja.PerformClick()
               End Sub)
        Dim shown = Ui.TakeMessages()
        Assert.True(shown.Contains("توضیحات ارجاع را وارد نمایید") AndAlso shown.Contains("همه ارجاعات با موفقیت ارسال شد"), shown)
        ' tbl_karbar_id<>'1' leaves out the seeded referral to user 1, so only rows created by
        ' this send are counted.
        Assert.Equal(3, CInt(Db.Scalar("select count(*) from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id<>'1'", m))) ' each once, after the retry
        Assert.Equal("DN", CStr(Db.Scalar("select vaziyat from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id=@p1", m, second)))
        Dim r2 = Db.Table("select vaziyat,tozih,erja_dahande_id from tbl_name_erja where tbl_name_moshakhasat_id=@p0 and tbl_karbar_id=@p1", m, user)
        Assert.Equal(1, r2.Rows.Count)
        ' erja_dahande_id '1' records the signed-in user as sender, and tozih holds the canned
        ' text picked in the combo box.
        Assert.Equal({"DN", "جهت اقدام فوری", "1"}, r2.Rows(0).ItemArray.Select(Function(x) x.ToString()).ToArray())
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Tagging_saves_the_chosen_tag_and_archiving_closes_as_BA()
        ' A tag owned by user 1 has to exist before link opens, so its tree can list it under the
        ' first root node.
        Db.Exec("insert into tbl_barchasb (tbl_users_id,barchasb) values (1,N'قراردادها')")
        Dim erja = Seed()
        Dim m = Letter(erja)
        Open(erja)
        Ui.Run(Sub()
                   Forms.open_work.btn_link.PerformClick()
                   Dim l = Forms.link
                   l.TreeView1.SelectedNode = l.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "قراردادها")
                   l.btn_save.PerformClick()
                   l.Close()
               End Sub)
        ' tbl_barchasb_sabt keys a tag by user, letter and tag title; exactly one such row has to
        ' exist after saving.
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_barchasb_sabt where tbl_users_id=1 and tbl_name_moshakhasat_id=@p0 and barchasb_onvan=N'قراردادها'", m)))
        ' Archiving is expected to set the opened referral to 'BA' and close the window, as the
        ' next two asserts check.
        Ui.Run(Sub() Forms.open_work.btn_baygani.PerformClick())
        Assert.Equal("BA", Db.Scalar("select vaziyat from tbl_name_erja where id=@p0", erja))
        Assert.False(Ui.Get(Function() Application.OpenForms("open_work") IsNot Nothing))
        ' Opened through another user's referral, as the quick search can: archiving leaves that referral alone.
        Dim others = Seed(Db.NewUser("ژاله", "j"))
        Ui.Run(Sub()
                   ' Writing the other referral's id into lbl_id and enabling btn_baygani before
                   ' Show reproduces a window opened on someone else's referral; the assert below
                   ' then expects that referral to stay 'DN'.
                   Forms.open_work.lbl_id.Text = others
                   Forms.open_work.btn_baygani.Enabled = True
                   Forms.open_work.Show()
                   Forms.open_work.btn_baygani.PerformClick()
               End Sub)
        Assert.Equal("DN", Db.Scalar("select vaziyat from tbl_name_erja where id=@p0", others))
    End Sub

    <Fact>
    Public Sub Editing_the_draft_opens_ersale_name_on_its_text()
        Dim erja = Seed()
        Dim m = Letter(erja)
        Open(erja)
        ' btn_edit has to open ersale_name filled with the seeded letter's id, subject, receiver
        ' and receiver title, and write the main text to temp as the letter id plus '.docx'.
        Ui.Run(Sub() Forms.open_work.btn_edit.PerformClick())
        Assert.True(Ui.Get(Function() Forms.ersale_name.Visible), Ui.TakeMessages())
        Assert.Equal({m, "نامه آزمون", "گیرنده", "مدیر فنی"}, Ui.Get(Function() {Forms.ersale_name.lbl_id.Text, Forms.ersale_name.txt_mozoo.Text, Forms.ersale_name.txt_girande.Text, Forms.ersale_name.txt_onvan.Text}))
        Assert.Equal(Docx, IO.File.ReadAllBytes(IO.Path.Combine(Office_auto.My.Application.Info.DirectoryPath, "temp", m & ".docx")))
        Ui.TakeMessages()
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Follow_up_is_saved_for_the_chosen_person()
        Dim user = Db.NewUser("سارا", "4")
        Dim erja = Seed()
        Dim m = Letter(erja)
        Open(erja)
        Ui.Run(Sub()
                   Forms.open_work.btn_peygiri.PerformClick()
                   Dim p = Forms.peygiri_set
                   ' Button1 opens the user picker, and PickUser chooses the person whose
                   ' follow-up is being set.
                   p.Button1.PerformClick()
                   Ui.PickUser(user)
                   ' The date 1403, month 2, day 5 is expected in the table as the zero-padded
                   ' text '1403/02/05'.
                   p.PersianDateTimePicker1.Value = New FreeControls.PersianDate(1403, 2, 5)
                   p.RichTextBox1.Text = "تا هفته بعد"
                   p.Button2.PerformClick()
               End Sub)
        Dim r = Db.Table("select peygir_shode_id,peygir_shavande_id,mohlat_date,tozihate_peygiri,vaziyat from tbl_peygiri where tbl_name_moshakhasat_id=@p0", m).Rows(0)
        ' peygir_shode_id is the signed-in user '1', peygir_shavande_id the picked user, and a new
        ' follow-up has state 'ACT'.
        Assert.Equal({"1", user, "1403/02/05", "تا هفته بعد", "ACT"}, r.ItemArray.Select(Function(x) x.ToString()).ToArray())
        Ui.TakeMessages()
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Actions_are_saved_and_printed_and_history_lists_the_referrals()
        Dim erja = Seed()
        Open(erja)
        Ui.Run(Sub()
                   ' Button1 saves the action text and Button3 opens eghdamat_name, whose binding
                   ' source is then read to confirm exactly one saved row.
                   Forms.open_work.btn_eghdamat.PerformClick()
                   Forms.eghdamat.txt_matn.Text = "تماس گرفته شد"
                   Forms.eghdamat.Button1.PerformClick()
                   Forms.eghdamat.Button3.PerformClick()
               End Sub)
        ' The save message comes from msg_str_save, so the check follows whatever text the
        ' program's resource holds.
        Assert.Contains(msg_str_save, Ui.TakeMessages())
        Dim rows = Ui.Get(Function() Forms.eghdamat_name.eghdamatBindingSource.Cast(Of DataRowView)().Select(Function(v) CStr(v("matn_eghdam"))).ToArray())
        Assert.Equal({"تماس گرفته شد"}, rows)
        Ui.Run(Sub()
                   Forms.eghdamat_name.Close()
                   Forms.eghdamat.Close()
                   ' The history lists the letter's referrals; only the seeded one exists, and
                   ' column 3 shows it as 'BS' after opening.
                   Forms.open_work.btn_erjaat.PerformClick()
               End Sub)
        Assert.Equal({"BS"}, Ui.Get(Function() Forms.erjaat_name.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(3).Value)).ToArray()))
        Ui.Run(Sub() Forms.erjaat_name.Button1.PerformClick())
        ' Button1 opens the print form, whose binding source has to hold exactly the seeded
        ' referral id.
        Assert.Equal({erja}, Ui.Get(Function() Forms.erjaat_name_print.View_erjaatBindingSource.Cast(Of DataRowView)().Select(Function(v) v("id").ToString()).ToArray()))
        Ui.Run(Sub()
                   Forms.erjaat_name_print.Close()
                   Forms.erjaat_name.Close()
               End Sub)
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' Reads the program's save message from msg_str.save_msg.
    ''' </summary>
    Private Shared ReadOnly Property msg_str_save As String
        Get
            Return Office_auto.msg_str.save_msg
        End Get
    End Property

    <Fact>
    Public Sub Related_letter_is_linked()
        ' A first letter is seeded only to serve as the link target.
        Dim other = Letter(Seed())
        Dim erja = Seed()
        Dim m = Letter(erja)
        Open(erja)
        Ui.Run(Sub()
                   Forms.open_work.btn_mortabet.PerformClick()
                   ' The target letter id is written straight into mortabet's label instead of
                   ' being picked, and Button2 then saves the link.
                   Forms.mortabet.lbl_moshakhasat_id.Text = other
                   Forms.mortabet.Button2.PerformClick()
               End Sub)
        Assert.Equal(other, Db.Scalar("select mortabet_id from tbl_mortabet where moshakhasat_id=@p0", m).ToString())
        Dim third = Letter(Seed()) ' another letter's link to the same letter outlives this letter's removed link
        ' A link from a third letter to the same target is inserted by hand, so a removal that
        ' matched on the target id alone would also delete it.
        Db.Exec("insert into tbl_mortabet (moshakhasat_id,karbar_id,mortabet_id) values (@p0,1,@p1)", third, other)
        Ui.Run(Sub()
                   ' The row whose column 1 holds the target id is found and its column 2 cell
                   ' clicked, so Button3 deletes that link.
                   Ui.ClickCell(Forms.mortabet.DataGridView1, 2, Ui.RowOf(Forms.mortabet.DataGridView1, 1, other))
                   Forms.mortabet.Button3.PerformClick()
               End Sub)
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_mortabet where moshakhasat_id=@p0", m)))
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_mortabet where moshakhasat_id=@p0", third)))
        Ui.Run(Sub() Forms.mortabet.Close())
        Ui.TakeMessages()
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Fax_puts_the_ticked_file_in_the_outbox()
        ' A new outbox named with a GUID per run lets the Single() lookups below see only this
        ' test's files; the environment variable points the program at it.
        Dim outbox = IO.Path.Combine(IO.Path.GetTempPath(), "fax" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("OFFICEAUTO_FAX_OUTBOX", outbox)
        ' Every fax setting is filled so the send has all its values; the values themselves are
        ' passed as given.
        Db.Exec("update tbl_fax_setting set phone='2', phone2='3', kaver='c', noe='1', ip_fax_server='127.0.0.1', address=N'تهران'")
        Dim erja = Seed()
        Open(erja)
        Ui.Run(Sub()
                   Forms.open_work.btn_fax.PerformClick()
                   Dim f = Forms.FAX
                   f.LBL_GIRANDE_NO.Text = "02155"
                   f.lbl_girande.Text = "دفتر"
                   ' Ticking the first row's check cell picks the letter's only file for sending.
                   f.DataGridView1.Item(0, 0).Value = True
                   f.Button1.PerformClick()
               End Sub)
        ' Single() fails if anything other than exactly one file matches, so the outbox must hold
        ' one docx ending in '0a.docx' with the main text and one text file with the receiver
        ' number.
        Assert.Equal(Docx, IO.File.ReadAllBytes(IO.Directory.GetFiles(outbox, "*0a.docx").Single()))
        Assert.Contains("02155", IO.File.ReadAllText(IO.Directory.GetFiles(outbox, "*.txt").Single()))
        Ui.TakeMessages()
        Ui.CloseAll()
    End Sub

    Private Shared Function Cells(g As DataGridView, col As Integer) As String()
        ' Collects one column's cell text from every row in grid order; a row whose cell is empty
        ' would throw on ToString.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) "" & r.Cells(col).Value.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Untagged_list_shows_the_letter_until_tagged_and_opens_it()
        Dim erja = Seed()
        Dim m = Letter(erja)
        Session.SignIn()
        Dim listed As String() = Nothing
        ' Ui.Expect hands the form to the callback while it is shown, so the grid is read and a
        ' row opened before the menu click returns.
        Ui.Expect("barchasb_nakhorde", Sub(f)
                                           Dim b = DirectCast(f, Office_auto.barchasb_nakhorde)
                                           listed = Cells(b.DataGridView1, 0)
                                           ' The seeded letter's row is found by its id in column
                                           ' 0, and the public double-click handler is called on
                                           ' column 1 with a two-click event; the lbl_id assert
                                           ' then shows open_work opened on its referral.
                                           Dim row = b.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(0).Value.ToString() = m)
                                           b.DataGridView1.CurrentCell = row.Cells(1)
                                           b.DataGridView1_CelldoubleClick(b.DataGridView1, New DataGridViewCellMouseEventArgs(1, row.Index, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
                                           ' Closed here only if the double-click left the list
                                           ' showing.
                                           If f.Visible Then f.Close()
                                       End Sub)
        Ui.Run(Sub() Forms.main.لیستنامههایفاقدبرچسبToolStripMenuItem.PerformClick())
        Assert.Contains(m, listed)
        Assert.Equal(erja, Ui.Get(Function() Forms.open_work.lbl_id.Text))
        ' Tagging the letter by direct insert must drop it from the untagged list the next time
        ' the list opens.
        Db.Exec("insert into tbl_barchasb_sabt (tbl_users_id,tbl_name_moshakhasat_id,barchasb_onvan) values (1,@p0,N'مالی')", m)
        Ui.Expect("barchasb_nakhorde", Sub(f)
                                           listed = Cells(DirectCast(f, Office_auto.barchasb_nakhorde).DataGridView1, 0)
                                           f.Close()
                                       End Sub)
        Ui.Run(Sub() Forms.main.لیستنامههایفاقدبرچسبToolStripMenuItem.PerformClick())
        Assert.DoesNotContain(m, listed)
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub Tagged_list_shows_the_letters_of_the_chosen_tag()
        Db.Exec("insert into tbl_barchasb (tbl_users_id,barchasb) values (1,N'پروژه')")
        Dim m = Letter(Seed())
        Db.Exec("insert into tbl_barchasb_sabt (tbl_users_id,tbl_name_moshakhasat_id,barchasb_onvan) values (1,@p0,N'پروژه')", m)
        Session.SignIn()
        Dim listed As String() = Nothing
        Ui.Expect("barchasb", Sub(f)
                                  Dim b = DirectCast(f, Office_auto.barchasb)
                                  ' Selecting the tag node fills the grid, whose column 1 must
                                  ' then hold exactly the one tagged letter id.
                                  b.TreeView1.SelectedNode = b.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "پروژه")
                                  listed = Cells(b.DataGridView1, 1)
                                  f.Close()
                              End Sub)
        Ui.Run(Sub() Forms.main.جستجویبرچسبخوردههاToolStripMenuItem.PerformClick())
        Assert.Equal({m}, listed)
    End Sub

    <Fact>
    Public Sub Tag_management_adds_renames_and_deletes_own_tags()
        Session.SignIn()
        Ui.Expect("set_link", Sub(f)
                                   Dim t = DirectCast(f, Office_auto.set_links)
                                   t.txt_barchasb.Text = "موقت"
                                   t.btn_save.PerformClick()
                                   ' The new tag's row is selected by its text in column 2 before
                                   ' btn_edit renames it to the second title.
                                   Ui.ClickCell(t.DataGridView1, 2, Ui.RowOf(t.DataGridView1, 2, "موقت"))
                                   t.txt_barchasb.Text = "دائم"
                                   t.btn_edit.PerformClick()
                                   f.Close()
                               End Sub)
        Ui.Run(Sub() Forms.main.مدیریتبرچسبهاToolStripMenuItem.PerformClick())
        ' The rename is checked by finding the new title for user 1, and its id is kept so
        ' deletion can be checked by id.
        Dim id = Db.Scalar("select id from tbl_barchasb where tbl_users_id=1 and barchasb=N'دائم'")
        Assert.True(id IsNot Nothing, Ui.TakeMessages())
        Ui.Expect("set_link", Sub(f)
                                   Dim t = DirectCast(f, Office_auto.set_links)
                                   ' The renamed row is selected by its new title before btn_del
                                   ' removes it.
                                   Ui.ClickCell(t.DataGridView1, 2, Ui.RowOf(t.DataGridView1, 2, "دائم"))
                                   t.btn_del.PerformClick()
                                   f.Close()
                               End Sub)
        Ui.Run(Sub() Forms.main.مدیریتبرچسبهاToolStripMenuItem.PerformClick())
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_barchasb where id=@p0", id)))
        Ui.TakeMessages()
    End Sub

    <Fact>
    Public Sub Sent_referrals_list_the_receiver_and_state()
        Dim user = Db.NewUser("نیما", "5")
        ' The referral is seeded from user 1 to the new user, which is what the sent list has to
        ' show.
        Dim erja = Seed(user)
        Session.SignIn()
        Dim row As String() = Nothing
        Ui.Expect("rep_list_erjaat", Sub(f)
                                         Dim g = DirectCast(f, Office_auto.rep_list_erjaat).DataGridView1
                                         ' Every cell of the row whose column 0 matches the
                                         ' referral id, taken as text.
                                         row = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(0).Value.ToString() = erja).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()).ToArray()
                                         f.Close()
                                     End Sub)
        Ui.Run(Sub() Forms.main.ارجاعاتارسالشدهToolStripMenuItem.PerformClick())
        ' Column 5 holds the receiver's name fields joined with the spacing the program produces,
        ' and column 6 holds the display text for a 'DN' referral.
        Assert.Equal("نیما آزمون  کارشناس", row(5))
        Assert.Equal("دیده نشده", row(6))
    End Sub

    <Fact>
    Public Sub Email_sends_the_ticked_file_to_a_local_mail_server()
        ' A per-run directory holds a one-day self-signed key and certificate made by openssl;
        ' stderr is read to its end before waiting so the process cannot stall on a full pipe.
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "mail" & Guid.NewGuid().ToString("N"))).FullName
        Dim ssl = Process.Start(New ProcessStartInfo("openssl", "req -x509 -newkey rsa:2048 -nodes -keyout k.pem -out c.pem -days 1 -subj /CN=localhost") With {.UseShellExecute = False, .WorkingDirectory = dir, .RedirectStandardError = True})
        ssl.StandardError.ReadToEnd()
        ssl.WaitForExit()
        ' Binding port 0 lets the system choose a free port; the listener is stopped so the mail
        ' server can bind that port, though another process could take it in between.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' Mono's SmtpClient offers only TLS 1.0 on STARTTLS, which OpenSSL 3 refuses unless at security level 0;
        ' the program sends AUTH (it always sets Credentials), so the server's default "always fail" login accepts any.
        IO.File.WriteAllText(IO.Path.Combine(dir, "tls.cnf"), "openssl_conf=c" & vbLf & "[c]" & vbLf & "ssl_conf=s" & vbLf & "[s]" & vbLf & "system_default=d" & vbLf & "[d]" & vbLf & "CipherString=DEFAULT@SECLEVEL=0" & vbLf)
        IO.File.WriteAllText(IO.Path.Combine(dir, "anylogin.py"), "import aiosmtpd.smtp" & vbLf & "from aiosmtpd.handlers import Debugging" & vbLf & "aiosmtpd.smtp.login_always_fail = lambda *a: True" & vbLf)
        Dim got As New Text.StringBuilder()
        ' -u keeps the server's output unbuffered so lines arrive while the test waits; -c
        ' anylogin.Debugging loads the handler through anylogin.py, found via PYTHONPATH, which
        ' replaces the login check on import.
        Dim psi As New ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -c anylogin.Debugging -l 127.0.0.1:" & port & " --tlscert c.pem --tlskey k.pem") With {.UseShellExecute = False, .WorkingDirectory = dir, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("PYTHONPATH") = dir
        ' OPENSSL_CONF points the server's TLS setup at tls.cnf with the lowered security level.
        psi.EnvironmentVariables("OPENSSL_CONF") = IO.Path.Combine(dir, "tls.cnf")
        Dim server = Process.Start(psi)
        ' Output lines arrive on another thread, so they are appended under the same lock the
        ' waits below take when reading.
        AddHandler server.OutputDataReceived, Sub(o, e)
                                                  SyncLock got
                                                      got.AppendLine(e.Data)
                                                  End SyncLock
                                              End Sub
        server.BeginOutputReadLine()
        ' The process-wide callback is saved so the finally block can restore it for other tests.
        Dim accept = Net.ServicePointManager.ServerCertificateValidationCallback
        Try
            ' Waits until a TCP connection succeeds, meaning the server is listening before any
            ' mail is sent.
            Assert.True(Ui.WaitFor(Function()
                                       Try
                                           Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                                           End Using
                                           Return True
                                       Catch
                                           Return False
                                       End Try
                                   End Function))
            ' Accepts any server certificate, since the local one is self-signed.
            Net.ServicePointManager.ServerCertificateValidationCallback = Function() True
            ' Points the program's mail settings at the local server and its port.
            Db.Exec("update tbl_mail_setting set mail='office@example.com', pass='x', smtp='127.0.0.1', port=@p0", port.ToString())
            Open(Seed())
            Ui.Run(Sub()
                       Forms.open_work.btn_email.PerformClick()
                       Dim f = Forms.email
                       f.LBL_GIRANDE_NO.Text = "boss@example.com"
                       f.DataGridView1.Item(0, 0).Value = True
                       f.Button1.PerformClick()
                   End Sub)
            Assert.Equal("ارسال موفقیت آمیز بود", Ui.Get(Function() Forms.email.RichTextBox1.Text))
            ' Sent again: the first send closed the attached file.
            Ui.Run(Sub() Forms.email.Button1.PerformClick())
            Assert.Equal("ارسال موفقیت آمیز بود", Ui.Get(Function() Forms.email.RichTextBox1.Text))
            Assert.True(Ui.WaitFor(Function()
                                       SyncLock got
                                           ' Splitting on the attachment file name gives three
                                           ' pieces when the name appears twice, once per send; a
                                           ' single send gives two, and the wait fails.
                                           Return got.ToString().Split({"filename=0a.docx"}, StringSplitOptions.None).Length = 3
                                       End SyncLock
                                   End Function), got.ToString())
            Assert.Contains("boss@example.com", got.ToString())
        Finally
            Net.ServicePointManager.ServerCertificateValidationCallback = accept
            ' Killing the server in the finally block stops it even when an assert above failed.
            server.Kill()
            Ui.TakeMessages()
            Ui.CloseAll()
        End Try
    End Sub
End Class
