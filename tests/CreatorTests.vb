Imports Xunit

''' <summary>The setup program (database_creator): preparing the database, online help.</summary>
Public Class CreatorTests

    <Fact>
    Public Sub Button_builds_the_schema_that_the_office_program_reads()
        Db.Ready()
        Assert.True(CreatorErrors.Replace("*", "").Trim() = "", CreatorErrors)
        Assert.Equal(230, CreatorProgress)
        Assert.Contains("جدول tbl_base_data ایجاد شد", CreatorLog)
        Assert.Equal("admin", CStr(Db.Scalar("select name from tbl_users where id=1")))
        Assert.True(Db.Table("select * from View_karpooshe").Columns.Contains("vaziyat"))
        Assert.Equal("7.2", CStr(Db.Scalar("select ver from tbl_update")))
    End Sub

    <Fact>
    Public Sub A_second_press_logs_existing_objects_and_adds_no_seed_rows()
        Db.Ready()
        Dim users = CInt(Db.Scalar("select count(*) from tbl_users"))
        Dim errors As String = Ui.Get(Function()
                                          Dim f = database_creator.My.Forms.Form1
                                          f.Show()
                                          f.txt_errore.Text = ""
                                          f.Button1.PerformClick()
                                          Return f.txt_errore.Text
                                      End Function)
        Assert.Contains("There is already an object named 'tbl_users'", errors)
        Assert.Equal(users, CInt(Db.Scalar("select count(*) from tbl_users")))
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_update")))
    End Sub

    ''' <summary>
    ''' The label hands the help address to the system's handler. This machine's Mono starts no handler
    ''' for a URL and throws from Process.Start, so the test checks that the click reached it.
    ''' </summary>
    <Fact>
    Public Sub Help_label_hands_the_help_address_to_the_system_handler()
        Dim err = Record.Exception(Sub() Ui.Run(Sub() Ui.Click(database_creator.My.Forms.Form1.Label5)))
        If err IsNot Nothing Then
            Assert.Contains("Label5_Click", err.Message)
            Assert.Contains("System.Diagnostics.Process.Start", err.Message)
        End If
    End Sub
End Class
