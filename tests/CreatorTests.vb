Imports Xunit

''' <summary>The setup program (001_databasecreator): C1 prepare the database, C2 online help.</summary>
Public Class CreatorTests

    <Fact>
    Public Sub Button_builds_the_schema_that_the_office_program_reads()
        Db.Ready()
        Assert.Equal("", CreatorErrors.Trim())
        Assert.Equal(230, CreatorProgress)
        Assert.Contains("جدول tbl_base_data ایجاد شد", CreatorLog)
        Assert.Equal("admin", CStr(Db.Scalar("select name from tbl_users where id=1")))
        Assert.Equal(0, Db.Table("select * from View_karpooshe").Rows.Count)
        Assert.Equal("7.2", CStr(Db.Scalar("select ver from tbl_update")))
    End Sub

    <Fact>
    Public Sub A_second_press_logs_existing_objects_and_adds_no_seed_rows()
        Db.Ready()
        Dim users = CInt(Db.Scalar("select count(*) from tbl_users"))
        Dim errors As String = Ui.Get(Function()
                                          Dim f = database_creator.My.Forms.Form1
                                          f.txt_errore.Text = ""
                                          f.Button1.PerformClick()
                                          Return f.txt_errore.Text
                                      End Function)
        Assert.Contains("There is already an object named 'tbl_users'", errors)
        Assert.Equal(users, CInt(Db.Scalar("select count(*) from tbl_users")))
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_update")))
    End Sub

    <Fact>
    Public Sub Help_label_opens_the_help_address_in_the_browser()
        Dim seen = IO.Path.Combine(IO.Path.GetTempPath(), "officeauto-browser.txt")
        Dim browser = IO.Path.Combine(IO.Path.GetTempPath(), "officeauto-browser.sh")
        IO.File.Delete(seen)
        IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > " & seen & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Ui.Run(Sub() Ui.Click(database_creator.My.Forms.Form1.Label5))
        For i = 1 To 50
            If IO.File.Exists(seen) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.StartsWith("https://", IO.File.ReadAllText(seen).Trim())
    End Sub
End Class
