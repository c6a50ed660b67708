' Builds the office_auto SQL Server database from a single button click. It creates the data
' folder, runs CREATE DATABASE against master, then issues a long fixed sequence of CREATE TABLE,
' ALTER TABLE, CREATE or ALTER VIEW and seed INSERT batches through connectiondb.con_str. Each
' batch has its own Try: a failure is appended to txt_errore and the next batch still runs, while
' a success appends a line to txt_amaliyat and often advances ProgressBar1. Views must follow the
' tables and views they read, and later ALTERs extend objects made earlier in the run. A server
' login and a matching database user are added near the end.
Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' Holds one shared connection used by the batches that call connect(). Every other batch builds
''' and disposes its own connection.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Shared connection reused by the tbl_group, tbl_update, fax, mail, notification and vaz
    ''' steps. Each of them opens it after connect() and closes it right after executing, so the
    ''' next connect() finds it closed.
    ''' </summary>
    Dim con As New SqlConnection

    Private Sub connect()
        ' Reassigns the same string on every call. SqlConnection only accepts a new
        ' ConnectionString while closed, so callers must call this before Open, never while con is
        ' open.
        con.ConnectionString = connectiondb.con_str
    End Sub

    ''' <summary>
    ''' Runs every creation step in a fixed order. Because each CREATE fails on an object that
    ''' already exists, a second run mostly fills txt_errore. The seed INSERTs that follow a CREATE
    ''' inside the same Try are skipped, so those rows are not duplicated.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' CreateDirectory does nothing when the folder already exists. The folder must exist
            ' before CREATE DATABASE, because SQL Server will not create the directory for the
            ' .mdf and .ldf files it is told to write.
            System.IO.Directory.CreateDirectory("c:\biotech_data")
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "پوشه biotech_data ایجاد شد"
        Catch ex As Exception
            ' Assigns rather than appends. This is the first write to txt_errore in the method, so
            ' it also discards whatever the box held from an earlier click.
            txt_errore.Text = ex.Message & Environment.NewLine & " ****************************************** "
        End Try

        ' Connects to master because CREATE DATABASE is issued from outside the database being
        ' created. Integrated Security runs it under the Windows account of the running process,
        ' which needs rights to create databases.
        Dim conn As New SqlConnection("DATA Source=;Initial Catalog=master;Integrated Security = true")
        ' Data file starts at 5MB and grows by 10% of its current size. A 5MB file grows to 5.5MB,
        ' then 6.05MB, and growth stops at the 100000MB cap. The log starts at 1MB with the same
        ' growth rule and the same cap.
        Dim sql As String = "CREATE DATABASE office_auto ON PRIMARY " & _
"(NAME = office_auto_Data,  " & _
"FILENAME = 'c:\biotech_data\office_auto.mdf',  " & _
"SIZE = 5MB,  " & _
"MAXSIZE = 100000MB,  " & _
"FILEGROWTH = 10%)  " & _
"LOG ON " & _
"(NAME = office_auto_Log,  " & _
"FILENAME = 'c:\biotech_data\office_auto.ldf',  " & _
"SIZE = 1MB,  " & _
"MAXSIZE = 100000MB,  " & _
"FILEGROWTH = 10%) "

        Dim cmd As SqlCommand = New SqlCommand(sql, conn)
        Try
            ' Open and ExecuteNonQuery share one Try. A server that cannot be reached and a
            ' database that already exists both land in the same Catch.
            conn.Open()
            cmd.ExecuteNonQuery()
            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "دیتا بیس ایجاد شد"
        Catch ex As Exception
            ' Appends only a fixed banner, without ex.Message, so the actual reason this step
            ' failed is not shown to the user.
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " **************دیتابیس بصورت دستی ایجاد شده است*************** "
        Finally
            ' Open may itself have thrown, so the connection is closed only when it actually
            ' reached the Open state.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try

        Try
            ' Second CREATE DATABASE under the same name, with files under c:\biotech and much
            ' smaller size caps (9MB data, 5MB log). It succeeds only if office_auto does not yet
            ' exist and that folder is present; otherwise its Catch logs the banner and the run
            ' continues.
            conn = New SqlConnection("DATA Source=;Initial Catalog=master;Integrated Security = true")
            sql = "CREATE DATABASE office_auto ON PRIMARY " & _
            "(NAME = office_auto_Data,  " & _
            "FILENAME = 'c:\biotech\office_auto.mdf',  " & _
            "SIZE = 1MB,  " & _
            "MAXSIZE = 9MB,  " & _
            "FILEGROWTH = 10%)  " & _
            "LOG ON " & _
            "(NAME = MyDatabase_Log,  " & _
            "FILENAME = 'c:\biotech\office_auto.ldf',  " & _
            "SIZE = 1MB,  " & _
            "MAXSIZE = 5MB,  " & _
            "FILEGROWTH = 10%) "

            cmd = New SqlCommand(sql, conn)
            conn.Open()
            cmd.ExecuteNonQuery()
            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "دیتا بیس ایجاد شد"
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ****************************************** "
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try

        'tbl_users
        Try

            ' Pattern repeated by almost every block below. The connection lives in a Using, so it
            ' is disposed even when a statement throws, and the exception then reaches this
            ' block's Catch. Between statements the same connection is closed, given its string
            ' again and reopened.
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' The table is created with only the identity key, and its columns are added by the
            ' following ALTER. If the ALTER fails once, a rerun stops at this CREATE and never
            ' adds the columns.
            sqlcomdt.CommandText = "CREATE TABLE tbl_users (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Adds every user column in one ALTER. picture is of the image type and receives the
            ' JPEG bytes below; grp is later overwritten for all rows by the tbl_group step.
            sqlcomdt.CommandText = "ALTER TABLE tbl_users ADD name nvarchar(50) , family nvarchar(50), semat nvarchar(70), mafogh_id nvarchar(50), picture image, pass nvarchar(50),permission nvarchar(50),grp nvarchar(10)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' temp.jpg is written to the process's current working directory and is left there
            ' afterward. If PictureBox3 has no image, Save throws and the admin row below is not
            ' inserted, although the table already exists with its columns.
            Dim fs As New FileStream("temp.jpg", FileMode.Create)
            Me.PictureBox3.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
            ' VB declares arrays by upper bound, so fs.Length - 1 gives exactly fs.Length
            ' elements. For example, a 2048-byte file yields imagedata(2047), which holds 2048
            ' bytes.
            Dim imagedata(fs.Length - 1) As Byte
            ' Save leaves the stream position at the end of the written data. Rewinding to 0 lets
            ' the single Read copy the whole file into imagedata.
            fs.Position = 0
            fs.Read(imagedata, 0, imagedata.Length)
            fs.Close()
            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Seeds the first tbl_users row using literal values. Only the picture goes through a
            ' parameter, since a byte array cannot be written inline in the SQL text.
            sqlcomdt.CommandText = "insert into tbl_users (name,family,semat,mafogh_id,pass,permission,grp,picture) values ('admin','admin','admin','000','1','11111111111111111111','0',@picture)"
            sqlcomdt.Parameters.Clear()
            ' SqlDbType.Image matches the picture column's type and takes the byte array as its
            ' value.
            sqlcomdt.Parameters.Add("@picture", SqlDbType.Image).Value = imagedata
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_users تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_time_date
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Same create-then-alter sequence as tbl_users. The seed row inserted afterward exists
            ' only when this CREATE succeeds.
            sqlcomdt.CommandText = "CREATE TABLE tbl_time_date (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' tt and dd are nvarchar(50), so the time and date are stored as plain text, not as
            ' SQL date or time types.
            sqlcomdt.CommandText = "ALTER TABLE tbl_time_date ADD tt nvarchar(50) , dd nvarchar(50)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Seeds one row with fixed text values. Because this line follows the CREATE in the
            ' same Try, a rerun does not add a second row.
            sqlcomdt.CommandText = "insert into tbl_time_date (tt,dd) values ('11:11:11','1392/11/11')"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_time_date تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_peygiri_zamime
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' tbl_peygiri_zamime and tbl_name_zamime, created below, get the same four columns.
            sqlcomdt.CommandText = "CREATE TABLE tbl_peygiri_zamime (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' File_sanad is varbinary(MAX), so a whole attached file is stored in the row.
            ' tbl_name_moshakhasat_id is numeric(18,0) and is matched against
            ' tbl_name_moshakhasat.ID by value only, since no foreign key is declared.
            sqlcomdt.CommandText = "ALTER TABLE tbl_peygiri_zamime " + _
                    "ADD tbl_name_moshakhasat_id numeric(18, 0) , " + _
                    "noe_sanad nvarchar(20)," + _
                    "name_sanad nvarchar(50)," + _
                    "File_sanad varbinary(MAX)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول peygiri_zamime تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_peygiri
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Holds follow-up records for a letter. The views below join them to letters by
            ' tbl_name_moshakhasat_id and to users by peygir_shode_id or peygir_shavande_id.
            sqlcomdt.CommandText = "CREATE TABLE tbl_peygiri (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' The dates are nvarchar(15) text, so any ordering or MIN over them compares
            ' characters, not calendar values. vaziyat allows up to 3 characters.
            sqlcomdt.CommandText = "ALTER TABLE tbl_peygiri " + _
                    "ADD tbl_name_moshakhasat_id numeric(18, 0) ," + _
                    "peygir_shode_id numeric(18, 0)," + _
                    "peygir_shavande_id numeric(18, 0) ," + _
                    "peygiri_date nvarchar(15)," + _
                    "mohlat_date nvarchar(15)," + _
                    "tozihate_peygiri ntext," + _
                    "pasokh_tozihat ntext," + _
                    "pasokh_date nvarchar(15)," + _
                    "vaziyat  nvarchar(3)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_peygiri تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_name_zamime
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Same layout as tbl_peygiri_zamime. File rows are tied to a letter through
            ' tbl_name_moshakhasat_id.
            sqlcomdt.CommandText = "CREATE TABLE tbl_name_zamime (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "ALTER TABLE tbl_name_zamime " + _
                    "ADD tbl_name_moshakhasat_id numeric(18, 0) , " + _
                    "noe_sanad nvarchar(20)," + _
                    "name_sanad nvarchar(50)," + _
                    "File_sanad varbinary(MAX)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_name_zamime تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_name_moshakhasat
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Central letter table. Nearly every view and link table below joins to its ID, so it
            ' must exist before View_karpooshe, View_peygiri, View_barchasb, View_eghdam and
            ' View_mortabet.
            sqlcomdt.CommandText = "CREATE TABLE tbl_name_moshakhasat (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' user_id and ferestande_id are nvarchar(10), while the other tables hold user ids as
            ' numeric(18,0). Joins on these columns therefore rely on SQL Server's implicit type
            ' conversion.
            sqlcomdt.CommandText = "ALTER TABLE tbl_name_moshakhasat " + _
                    "ADD user_id nvarchar(10) " + _
                      "  ,mozoo nvarchar(150) " + _
                      "  ,sh_name nvarchar(20) " + _
                      "  ,date_name nvarchar(15) " + _
                      "  ,sh_dabir_khane nvarchar(20) " + _
                      "  ,date_dabir_khane nvarchar(15) " + _
                      "  ,ferestande nvarchar(150) " + _
                      "  ,ferestande_id nvarchar(10) " + _
                      "  ,ferestande_onvan nvarchar(150)  " + _
                      "  ,girande nvarchar(150)  " + _
                      "  ,girande_onvan nvarchar(150)  " + _
                      "  ,noe_name nvarchar(5)  "
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_name_moshakhasat تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_name_erja
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Each row is one referral of a letter. The views treat erja_dahande_id as the
            ' referring user and tbl_karbar_id as the receiving user, both matched to
            ' tbl_users.ID.
            sqlcomdt.CommandText = "CREATE TABLE tbl_name_erja (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' o_date and o_time are not part of this ALTER. A later block adds them and then
            ' redefines View_erjaat to read them.
            sqlcomdt.CommandText = "ALTER TABLE tbl_name_erja " + _
            "ADD tbl_name_moshakhasat_id numeric(18, 0) " + _
              "  ,tbl_karbar_id numeric(18, 0) " + _
              "  ,date_erja nvarchar(15) " + _
              "  ,time_erja nvarchar(15) " + _
              "  ,tozih ntext " + _
              "  ,vaziyat nvarchar(5) " + _
              "  ,erja_dahande_id numeric(18, 0) "
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_name_erja تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_barchasb_sabt
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Links a user, a letter and a label title. View_barchasb and View_filter group or
            ' join on tbl_name_moshakhasat_id through this table.
            sqlcomdt.CommandText = "CREATE TABLE tbl_barchasb_sabt (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "ALTER TABLE tbl_barchasb_sabt " + _
            "ADD tbl_users_id numeric(18, 0) " + _
              "  ,tbl_name_moshakhasat_id numeric(18, 0) " + _
              "  ,barchasb_onvan nvarchar(150) "
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_barchasb_sabt تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_barchasb
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Each user's list of label titles, keyed by tbl_users_id. Its titles are copied as
            ' text into tbl_barchasb_sabt.barchasb_onvan rather than referenced by ID.
            sqlcomdt.CommandText = "CREATE TABLE tbl_barchasb (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Both columns are added in one ALTER, so they either both exist or neither does.
            sqlcomdt.CommandText = "ALTER TABLE tbl_barchasb " + _
            "ADD tbl_users_id numeric(18, 0) " + _
              "  ,barchasb nvarchar(150) "
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()


            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_barchasb تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'views 

        'View_combo_user   

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Joins name and family with a space. Under SQL Server's default null-concatenation
            ' setting, a NULL in either part makes the whole name NULL. Depends on tbl_users and
            ' its grp column, both created above.
            sqlcomdt.CommandText = "create VIEW " + _
"View_combo_user " + _
"AS " + _
"SELECT  id, name + N' ' + family AS name, semat, mafogh_id, grp " + _
"FROM   dbo.tbl_users"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_combo_user تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'View_erjaat   

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Joins tbl_users twice: once for the referrer through erja_dahande_id, and once under
            ' the alias tbl_users_1 for the receiver through tbl_karbar_id. INNER JOINs drop a
            ' referral if either id has no matching user.
            sqlcomdt.CommandText = "create VIEW " + _
"View_erjaat " + _
"AS " + _
"SELECT  dbo.tbl_name_erja.tbl_name_moshakhasat_id, dbo.tbl_name_erja.date_erja, dbo.tbl_name_erja.time_erja, " + _
"dbo.tbl_name_erja.tozih, dbo.tbl_name_erja.vaziyat, dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N'  ' + dbo.tbl_users.semat AS erja_dahande,  " + _
"tbl_users_1.name + N' ' + tbl_users_1.family + N'  ' + tbl_users_1.semat AS erja_girande, dbo.tbl_name_erja.id " + _
"FROM  dbo.tbl_name_erja INNER JOIN " + _
"dbo.tbl_users ON dbo.tbl_name_erja.erja_dahande_id = dbo.tbl_users.id INNER JOIN " + _
"dbo.tbl_users AS tbl_users_1 ON dbo.tbl_name_erja.tbl_karbar_id = tbl_users_1.id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_erjaat تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try


        'View_karpooshe    

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Each referral row enriched with its letter's fields and the referrer's display
            ' string. View_payam_ersali and View_filter read this view, so it must be created
            ' before both of them.
            sqlcomdt.CommandText = "create VIEW " + _
"View_karpooshe " + _
"AS " + _
" SELECT   dbo.tbl_name_erja.tbl_karbar_id, dbo.tbl_name_erja.vaziyat, dbo.tbl_name_erja.tbl_name_moshakhasat_id, " + _
"dbo.tbl_name_moshakhasat.noe_name, dbo.tbl_name_moshakhasat.mozoo, " + _
"dbo.tbl_name_moshakhasat.ferestande, dbo.tbl_name_moshakhasat.ferestande_onvan, " + _
"dbo.tbl_name_moshakhasat.girande, dbo.tbl_name_moshakhasat.girande_onvan, " + _
"dbo.tbl_name_erja.date_erja, dbo.tbl_name_erja.time_erja, dbo.tbl_name_erja.id, " + _
"dbo.tbl_name_erja.tozih, " + _
" dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N' ' + dbo.tbl_users.semat AS erja_dahande, " + _
"dbo.tbl_name_moshakhasat.sh_name, " + _
" dbo.tbl_name_moshakhasat.date_name " + _
"FROM dbo.tbl_name_moshakhasat INNER JOIN " + _
"dbo.tbl_name_erja ON dbo.tbl_name_moshakhasat.id = dbo.tbl_name_erja.tbl_name_moshakhasat_id INNER JOIN " + _
"dbo.tbl_users ON dbo.tbl_name_erja.erja_dahande_id = dbo.tbl_users.id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_karpooshe تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'View_karpooshe_peygiri    

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Joins users on peygir_shode_id and exposes that user's name as ferestande. The other
            ' party appears only as the raw peygir_shavande_id.
            sqlcomdt.CommandText = "create VIEW " + _
"View_karpooshe_peygiri " + _
"AS " + _
"SELECT    dbo.tbl_users.name + N' ' + dbo.tbl_users.family AS ferestande, dbo.tbl_users.semat, dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, dbo.tbl_peygiri.peygiri_date, dbo.tbl_peygiri.mohlat_date, " + _
                  "dbo.tbl_peygiri.tozihate_peygiri, dbo.tbl_peygiri.vaziyat, dbo.tbl_peygiri.peygir_shavande_id, dbo.tbl_peygiri.tbl_name_moshakhasat_id, dbo.tbl_peygiri.id, dbo.tbl_name_moshakhasat.noe_name " + _
            "FROM  dbo.tbl_name_moshakhasat INNER JOIN " + _
                  " dbo.tbl_peygiri ON dbo.tbl_name_moshakhasat.id = dbo.tbl_peygiri.tbl_name_moshakhasat_id INNER JOIN " + _
                     " dbo.tbl_users ON dbo.tbl_peygiri.peygir_shode_id = dbo.tbl_users.id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_karpooshe_peygiri تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'View_payam_ersali  

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Built on View_karpooshe rather than base tables, so it fails if View_karpooshe was
            ' not created. It adds the receiving user's name, family and semat by matching
            ' tbl_karbar_id.
            sqlcomdt.CommandText = "create VIEW " + _
"View_payam_ersali " + _
"AS " + _
"SELECT     dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.View_karpooshe.tbl_name_moshakhasat_id, dbo.View_karpooshe.mozoo, " + _
                  " dbo.View_karpooshe.ferestande, dbo.View_karpooshe.ferestande_onvan, dbo.View_karpooshe.date_erja, dbo.View_karpooshe.time_erja, dbo.View_karpooshe.tozih, " + _
                 " dbo.View_karpooshe.erja_dahande, dbo.View_karpooshe.noe_name, dbo.View_karpooshe.vaziyat, dbo.View_karpooshe.tbl_karbar_id " + _
            "FROM   dbo.tbl_users INNER JOIN " + _
                   " dbo.View_karpooshe ON dbo.tbl_users.id = dbo.View_karpooshe.tbl_karbar_id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_payam_ersali تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'View_peygiri  

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Uses an underscore between family and semat, unlike the spaces in the other views.
            ' Name N, family F and semat S give 'N F_S'.
            sqlcomdt.CommandText = "create VIEW " + _
"View_peygiri " + _
"AS " + _
"  SELECT     dbo.tbl_peygiri.id, dbo.tbl_peygiri.tbl_name_moshakhasat_id, dbo.tbl_peygiri.peygir_shode_id, dbo.tbl_peygiri.peygir_shavande_id, dbo.tbl_peygiri.peygiri_date, dbo.tbl_peygiri.mohlat_date, dbo.tbl_peygiri.tozihate_peygiri, " + _
                  "dbo.tbl_peygiri.pasokh_tozihat, dbo.tbl_peygiri.pasokh_date, dbo.tbl_peygiri.vaziyat, dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N'_' + dbo.tbl_users.semat AS peygir_shavande, " + _
                   "dbo.tbl_name_moshakhasat.mozoo,  dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.noe_name " + _
                  "FROM     dbo.tbl_peygiri INNER JOIN " + _
                    " dbo.tbl_users ON dbo.tbl_peygiri.peygir_shavande_id = dbo.tbl_users.id INNER JOIN " + _
                         "dbo.tbl_name_moshakhasat ON dbo.tbl_peygiri.tbl_name_moshakhasat_id = dbo.tbl_name_moshakhasat.id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_peygiri تشکیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'View_barchasb

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Produces one row per letter and label. Each MIN is taken independently, so when
            ' letter 7 under label X has two referrals, date_erja and time_erja may come from
            ' different referral rows. All MINs over nvarchar columns compare text.
            sqlcomdt.CommandText = "create VIEW " + _
"View_barchasb " + _
"AS " + _
"SELECT dbo.tbl_barchasb_sabt.barchasb_onvan, dbo.tbl_name_erja.tbl_name_moshakhasat_id, " + _
"MIN(dbo.tbl_name_erja.date_erja) AS date_erja, MIN(dbo.tbl_name_erja.time_erja) AS time_erja, MIN(dbo.tbl_name_erja.vaziyat) " + _
"AS vaziyat, MIN(dbo.tbl_name_erja.erja_dahande_id) AS erja_dahande_id, MIN(dbo.tbl_name_moshakhasat.mozoo) AS mozoo, " + _
"MIN(dbo.tbl_name_moshakhasat.sh_name) AS sh_name, MIN(dbo.tbl_name_moshakhasat.date_name) " + _
"AS date_name, MIN(dbo.tbl_barchasb_sabt.tbl_users_id) AS tbl_users_id " + _
"FROM dbo.tbl_barchasb_sabt INNER JOIN " + _
"dbo.tbl_name_erja ON dbo.tbl_barchasb_sabt.tbl_name_moshakhasat_id = dbo.tbl_name_erja.tbl_name_moshakhasat_id INNER JOIN " + _
"dbo.tbl_name_moshakhasat ON dbo.tbl_name_erja.tbl_name_moshakhasat_id = dbo.tbl_name_moshakhasat.id " + _
"GROUP BY dbo.tbl_name_erja.tbl_name_moshakhasat_id, dbo.tbl_barchasb_sabt.barchasb_onvan"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_barchasb ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_base_data
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Settings table. The app-level values added by later steps (tedad_admin, file_size,
            ' vaz) all live as columns in this one row.
            sqlcomdt.CommandText = "CREATE TABLE tbl_base_data (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' ul is numeric(18,0), and the seed inserts the string '5' into it, which SQL Server
            ' converts implicitly.
            sqlcomdt.CommandText = "ALTER TABLE tbl_base_data " + _
                "ADD f_sh_name nvarchar(30) , " + _
                 "name_sherkat nvarchar(30) , " + _
                 "ul numeric(18, 0)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' The single seeded row is what the later UPDATEs without WHERE modify. Because these
            ' UPDATEs have no WHERE, they apply to however many rows exist.
            sqlcomdt.CommandText = "insert into tbl_base_data (name_sherkat,ul) values ('Negahe bartar','5')"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_base_data ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_girandegan
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Three plain text columns, with no link to tbl_users.
            sqlcomdt.CommandText = "CREATE TABLE tbl_girandegan (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "ALTER TABLE tbl_girandegan " + _
                    "ADD name nvarchar(60) , " + _
                    "family nvarchar(60) , " + _
                    "semat nvarchar(100) "
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_girandegan ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_emza
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' user_id is numeric(18,0) and pic is of the image type, so one row can hold a picture
            ' per user id.
            sqlcomdt.CommandText = "CREATE TABLE tbl_emza (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "ALTER TABLE tbl_emza " + _
                    "ADD user_id numeric(18,0) , " + _
                    "pic image"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "امضای الکترونیک ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_group
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' sh_name and sh_name2 each allow at most 8 characters.
            sqlcomdt.CommandText = "CREATE TABLE tbl_group (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "ALTER TABLE tbl_group ADD " + _
            "grp nvarchar(60)," + _
            "sh_name nvarchar(8)," + _
            "sh_name2 nvarchar(8)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' ALTER VIEW rebuilds View_combo_user's stored definition from tbl_users as it stands
            ' now. Its select list is the same as at creation.
            sqlcomdt.CommandText = "Alter VIEW " + _
"View_combo_user AS " + _
"SELECT   id, name + N' ' + family AS name, semat, mafogh_id, grp " + _
"FROM dbo.tbl_users"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            Dim dtt As New DataSet
            Dim datat As New SqlDataAdapter

            ' Updates without a WHERE, so every existing user, including the seeded admin, gets
            ' grp '0'.
            sqlcomdt.CommandText = "update tbl_users set grp='0'"
            sqlcomdt.Parameters.Clear()

            ' Switches sqlcomdt from the closed sqlconnt to the shared con. connect() must run
            ' before con.Open, as the other shared-connection steps do.
            Call connect()
            sqlcomdt.Connection = con
            con.Open()
            sqlcomdt.ExecuteNonQuery()
            con.Close()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "گروه بندی ها تکمیل شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_update + view_filter
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Unlike the earlier tables, ID here is IDENTITY without a PRIMARY KEY constraint. The
            ' same holds for tbl_eghdamat, tbl_mortabet, tbl_olgoo, tbl_user_erja, tbl_rminder and
            ' tbl_phonebook below.
            sqlcomdt.CommandText = "CREATE TABLE [dbo].[tbl_update](" + _
                "[ID] [int] IDENTITY(1,1) NOT NULL," + _
                "[ver] [nvarchar](6) NULL," + _
                "[rdate] [nvarchar](15) NULL," + _
                "[file_up] [varbinary](max) NULL" + _
            ")"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            Dim dtt As New DataSet
            Dim datat As New SqlDataAdapter

            ' Seeds one row with fixed ver and rdate text. file_up stays NULL. The row is added
            ' only when the CREATE above succeeded in this same Try.
            sqlcomdt.CommandText = "insert into tbl_update  (ver,rdate)values('7.2','1392/12/11')"
            sqlcomdt.Parameters.Clear()

            Call connect()
            sqlcomdt.Connection = con
            con.Open()
            sqlcomdt.ExecuteNonQuery()
            con.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' First definition, with an INNER JOIN: a referral appears only if its letter has at
            ' least one tbl_barchasb_sabt row, and once for each such label row. Two later ALTER
            ' VIEWs replace this definition.
            sqlcomdt.CommandText = "create VIEW " + _
"View_filter AS " + _
"SELECT dbo.View_karpooshe.tbl_karbar_id, dbo.View_karpooshe.vaziyat, " + _
"dbo.View_karpooshe.tbl_name_moshakhasat_id, dbo.View_karpooshe.noe_name,dbo.View_karpooshe.mozoo, " + _
"dbo.View_karpooshe.ferestande, dbo.View_karpooshe.ferestande_onvan, dbo.View_karpooshe.girande,dbo.View_karpooshe.girande_onvan, " + _
                  "dbo.View_karpooshe.date_erja, dbo.View_karpooshe.time_erja, dbo.View_karpooshe.id, dbo.tbl_barchasb_sabt.barchasb_onvan, " + _
                  "dbo.View_karpooshe.erja_dahande, dbo.View_karpooshe.sh_name, dbo.View_karpooshe.date_name " + _
            "FROM dbo.tbl_barchasb_sabt INNER JOIN " + _
                 "dbo.View_karpooshe ON dbo.tbl_barchasb_sabt.tbl_name_moshakhasat_id = dbo.View_karpooshe.tbl_name_moshakhasat_id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' This block and most of those after it append a status line without calling
            ' PerformStep.
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول view_filter ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_eghdamat + view_eghdamat

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' moshakhasat_id and karbar_id are nvarchar(12) but are joined to INT ID columns in
            ' View_eghdam. SQL Server converts the text to int there, so non-numeric values make
            ' queries on the view fail.
            sqlcomdt.CommandText = "CREATE TABLE [dbo].[tbl_eghdamat](" + _
"[ID] [int] IDENTITY(1,1) NOT NULL," + _
"[moshakhasat_id] [nvarchar](12) NULL," + _
"[karbar_id] [nvarchar](12) NULL," + _
"[edate] [nvarchar](15) NULL," + _
"[matn_eghdam] [nvarchar](150) NULL" + _
")"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' Logged before the view is attempted, so this success line can appear even when
            ' View_eghdam then fails.
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_eghdamat ایجاد شد"

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Each action row shows who recorded it, from tbl_users, and the letter it concerns,
            ' from tbl_name_moshakhasat. Rows without a match on either side are dropped by the
            ' INNER JOINs.
            sqlcomdt.CommandText = "create VIEW " + _
"View_eghdam as SELECT dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.tbl_name_moshakhasat.mozoo, " + _
"dbo.tbl_name_moshakhasat.sh_name,dbo.tbl_name_moshakhasat.date_name, dbo.tbl_eghdamat.edate, dbo.tbl_eghdamat.matn_eghdam " + _
"FROM dbo.tbl_eghdamat " + _
"INNER JOIN  dbo.tbl_name_moshakhasat ON dbo.tbl_eghdamat.moshakhasat_id = dbo.tbl_name_moshakhasat.ID " + _
"INNER JOIN dbo.tbl_users ON dbo.tbl_eghdamat.karbar_id = dbo.tbl_users.ID"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول view_eghdam ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_mortabet + view_mortabet

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Pairs a letter (moshakhasat_id) with a related letter (mortabet_id), recorded by
            ' karbar_id. All three are nvarchar(12).
            sqlcomdt.CommandText = "CREATE TABLE [dbo].[tbl_mortabet](" + _
                "[ID] [int] IDENTITY(1,1) NOT NULL," + _
                "[moshakhasat_id] [nvarchar](12) NULL," + _
                "[karbar_id] [nvarchar](12) NULL," + _
                "[mortabet_id] [nvarchar](12))"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Joins on mortabet_id, so each row carries the fields of the related letter, while
            ' moshakhasat_id is passed through unchanged.
            sqlcomdt.CommandText = "create VIEW " + _
"View_mortabet as SELECT dbo.tbl_mortabet.moshakhasat_id, dbo.tbl_mortabet.mortabet_id, dbo.tbl_name_moshakhasat.mozoo, " + _
"dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, dbo.tbl_name_moshakhasat.sh_dabir_khane, " + _
"dbo.tbl_name_moshakhasat.date_dabir_khane, dbo.tbl_name_moshakhasat.ferestande, dbo.tbl_name_moshakhasat.ferestande_id, " + _
"dbo.tbl_name_moshakhasat.ferestande_onvan, dbo.tbl_name_moshakhasat.girande, dbo.tbl_name_moshakhasat.girande_onvan, " + _
                  "dbo.tbl_name_moshakhasat.noe_name " + _
"FROM dbo.tbl_mortabet INNER JOIN " + _
                  "dbo.tbl_name_moshakhasat ON dbo.tbl_mortabet.mortabet_id = dbo.tbl_name_moshakhasat.ID"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_mortabet ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_olgoo
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Stores a named file in File_sanad as varbinary(max).
            sqlcomdt.CommandText = "CREATE TABLE [dbo].[tbl_olgoo](" + _
                "[ID] [int] IDENTITY(1,1) NOT NULL," + _
                "[olgoo_name] [nvarchar](50) NULL," + _
                "[File_sanad] [varbinary](max) NULL" + _
            ")"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_olgoo ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'View_karpooshe    

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Adds sh_dabir_khane and date_dabir_khane to View_karpooshe. The later ALTER of
            ' View_filter selects these two columns through View_karpooshe, so this step must run
            ' first.
            sqlcomdt.CommandText = "Alter VIEW " + _
"View_karpooshe as " + _
"SELECT  dbo.tbl_name_erja.tbl_karbar_id, dbo.tbl_name_erja.vaziyat, dbo.tbl_name_erja.tbl_name_moshakhasat_id, dbo.tbl_name_moshakhasat.noe_name, " + _
"dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.ferestande, dbo.tbl_name_moshakhasat.ferestande_onvan, dbo.tbl_name_moshakhasat.girande, " + _
"dbo.tbl_name_moshakhasat.girande_onvan, dbo.tbl_name_erja.date_erja, dbo.tbl_name_erja.time_erja, dbo.tbl_name_erja.ID, dbo.tbl_name_erja.tozih, " + _
"dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N' ' + dbo.tbl_users.semat AS erja_dahande, dbo.tbl_name_moshakhasat.sh_name, " + _
"dbo.tbl_name_moshakhasat.date_name, dbo.tbl_name_moshakhasat.sh_dabir_khane, dbo.tbl_name_moshakhasat.date_dabir_khane " + _
"FROM dbo.tbl_name_moshakhasat INNER JOIN dbo.tbl_name_erja ON dbo.tbl_name_moshakhasat.ID = dbo.tbl_name_erja.tbl_name_moshakhasat_id " + _
"INNER JOIN dbo.tbl_users ON dbo.tbl_name_erja.erja_dahande_id = dbo.tbl_users.ID"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_karpooshe ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_user_erja
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Standalone table of user rows with their own name, family and semat copies. The
            ' sort_order column is added in a later block.
            sqlcomdt.CommandText = "CREATE table [dbo].[tbl_user_erja](" + _
"[ID] [int] IDENTITY(1,1) NOT NULL," + _
"[name] [nvarchar](50) NULL," + _
"[family] [nvarchar](50) NULL," + _
"[semat] [nvarchar](70) NULL," + _
"[user_id] [nvarchar](50) NULL," + _
"[user_set_id] [nvarchar](50) NULL" + _
")"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول tbl_user_erja ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_name_erja 

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Adds the two columns first, because the ALTER VIEW below selects
            ' tbl_name_erja.o_date and o_time and would fail without them.
            sqlcomdt.CommandText = "ALTER TABLE tbl_name_erja " + _
            "ADD o_date nvarchar(15) , " + _
                 "o_time nvarchar(15)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Same double join as the first View_erjaat, now also exposing o_date and o_time.
            sqlcomdt.CommandText = "Alter VIEW " + _
"View_erjaat as " + _
"SELECT dbo.tbl_name_erja.tbl_name_moshakhasat_id, dbo.tbl_name_erja.date_erja, dbo.tbl_name_erja.time_erja, " + _
"dbo.tbl_name_erja.tozih, dbo.tbl_name_erja.vaziyat, dbo.tbl_name_erja.o_date ,dbo.tbl_name_erja.o_time, dbo.tbl_users.name + N' ' + dbo.tbl_users.family + N'  ' + dbo.tbl_users.semat AS erja_dahande, " + _
"tbl_users_1.name + N' ' + tbl_users_1.family + N'  ' + tbl_users_1.semat AS erja_girande, dbo.tbl_name_erja.ID " + _
"FROM dbo.tbl_name_erja INNER JOIN " + _
" dbo.tbl_users ON dbo.tbl_name_erja.erja_dahande_id = dbo.tbl_users.ID INNER JOIN " + _
"dbo.tbl_users AS tbl_users_1 ON dbo.tbl_name_erja.tbl_karbar_id = tbl_users_1.ID"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول View_erjaat ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try


        'tbl_base_data
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' If tedad_admin already exists, this ALTER fails and the block stops before its
            ' success line.
            sqlcomdt.CommandText = "ALTER TABLE tbl_base_data ADD tedad_admin nvarchar(6)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 8.9 ونسخه ی نگاه آپدیت شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_rminder + View_filter
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' user_id is nvarchar(18) and matn is ntext, so reminder text has no fixed length
            ' limit.
            sqlcomdt.CommandText = "CREATE table [dbo].[tbl_rminder](" + _
                "[ID] [int] IDENTITY(1,1) NOT NULL," + _
                "[user_id] [nvarchar](18) NULL," + _
                "[date_sabt] [nvarchar](15) NULL," + _
                "[matn] [ntext] NULL" + _
                ")"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Second View_filter definition: still an INNER JOIN on tbl_barchasb_sabt, now with
            ' the two dabir_khane columns from the altered View_karpooshe.
            sqlcomdt.CommandText = "Alter VIEW " + _
"View_filter as " + _
"SELECT  dbo.View_karpooshe.tbl_karbar_id, dbo.View_karpooshe.vaziyat, dbo.View_karpooshe.tbl_name_moshakhasat_id, " + _
"dbo.View_karpooshe.noe_name, dbo.View_karpooshe.mozoo, dbo.View_karpooshe.ferestande, dbo.View_karpooshe.ferestande_onvan, " + _
"dbo.View_karpooshe.girande, dbo.View_karpooshe.girande_onvan, dbo.View_karpooshe.date_erja, dbo.View_karpooshe.time_erja, dbo.View_karpooshe.ID, " + _
"dbo.tbl_barchasb_sabt.barchasb_onvan, dbo.View_karpooshe.erja_dahande, dbo.View_karpooshe.sh_name, dbo.View_karpooshe.date_name, " + _
"dbo.View_karpooshe.sh_dabir_khane, dbo.View_karpooshe.date_dabir_khane " + _
"FROM dbo.tbl_barchasb_sabt INNER JOIN dbo.View_karpooshe ON dbo.tbl_barchasb_sabt.tbl_name_moshakhasat_id = dbo.View_karpooshe.tbl_name_moshakhasat_id "

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & " نرم افزار به نسخه 9 آپدیت شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_phonebook
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Contact rows keyed by a text user_id. Phone, fax and mobile are free text of up to
            ' 25 characters each.
            sqlcomdt.CommandText = "CREATE table [dbo].[tbl_phonebook](" + _
                "[ID] [int] IDENTITY(1,1) NOT NULL," + _
                "[user_id] [nvarchar](18) NULL," + _
                "[name_contact] [nvarchar](50) NULL," + _
                "[phone] [nvarchar](25) NULL," + _
                "[fax] [nvarchar](25) NULL," + _
                "[mobile] [nvarchar](25) NULL" + _
                ")"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 9.2 آپدیت شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        ' View_filter

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Switches to RIGHT OUTER JOIN, so every View_karpooshe row is kept. A referral whose
            ' letter has no label comes back once with barchasb_onvan NULL, while a letter with
            ' two labels still yields two rows.
            sqlcomdt.CommandText = "Alter VIEW View_filter AS " + _
    " SELECT  dbo.View_karpooshe.tbl_karbar_id, dbo.View_karpooshe.vaziyat, dbo.View_karpooshe.tbl_name_moshakhasat_id, " + _
    "dbo.View_karpooshe.noe_name, dbo.View_karpooshe.mozoo, dbo.View_karpooshe.ferestande, dbo.View_karpooshe.ferestande_onvan, " + _
    "dbo.View_karpooshe.girande, dbo.View_karpooshe.girande_onvan, dbo.View_karpooshe.date_erja, dbo.View_karpooshe.time_erja, dbo.View_karpooshe.ID, " + _
    "dbo.tbl_barchasb_sabt.barchasb_onvan, dbo.View_karpooshe.erja_dahande, dbo.View_karpooshe.sh_name, dbo.View_karpooshe.date_name, " + _
    "dbo.View_karpooshe.sh_dabir_khane, dbo.View_karpooshe.date_dabir_khane " + _
    "FROM         dbo.tbl_barchasb_sabt RIGHT OUTER JOIN " + _
    "dbo.View_karpooshe ON dbo.tbl_barchasb_sabt.tbl_name_moshakhasat_id = dbo.View_karpooshe.tbl_name_moshakhasat_id"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try


        'tbl_fax_setting
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' ID is declared PRIMARY KEY inside this CREATE, so no separate ALTER is needed.
            sqlcomdt.CommandText = "CREATE TABLE tbl_fax_setting (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY," + _
                "[sh_fax_sherkat] [nvarchar](18) NULL, " + _
                "[phone] [nvarchar](18) NULL, " + _
                "[phone2] [nvarchar](18) NULL," + _
                 "[kaver] [nvarchar](18) NULL, " + _
                "[noe] [nvarchar](18) NULL, " + _
                   "[ip_fax_server] [nvarchar](18) NULL, " + _
                "[address] [nvarchar](180) NULL )"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' Seeds the single settings row through a parameter and leaves every other column
            ' NULL. The seed runs on the shared con after connect().
            sqlcomdt.CommandText = "INSERT into tbl_fax_setting ( sh_fax_sherkat) values (@sh_fax_sherkat)"
            sqlcomdt.Parameters.Clear()
            sqlcomdt.Parameters.Add("@sh_fax_sherkat", SqlDbType.NVarChar).Value = "1"

            Call connect()
            sqlcomdt.Connection = con
            con.Open()
            sqlcomdt.ExecuteNonQuery()
            con.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 9.4 آپدیت شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_mail_setting
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Columns are created with a single CREATE, and the one row seeded next sets only
            ' port.
            sqlcomdt.CommandText = "CREATE TABLE tbl_mail_setting (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY," + _
                "[mail] [nvarchar](28) NULL, " + _
                "[pass] [nvarchar](18) NULL, " + _
                "[smtp] [nvarchar](28) NULL," + _
                 "[port] [nvarchar](18) NULL)"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' The row is inserted only if the CREATE above succeeded in the same Try, so reruns do
            ' not add a second settings row.
            sqlcomdt.CommandText = "INSERT into tbl_mail_setting ( port) values (@port)"
            sqlcomdt.Parameters.Clear()
            sqlcomdt.Parameters.Add("@port", SqlDbType.NVarChar).Value = "587"

            Call connect()
            sqlcomdt.Connection = con
            con.Open()
            sqlcomdt.ExecuteNonQuery()
            con.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "جدول mail_setting ایجاد شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        ' tbl_eghdamat

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Adds both columns in one statement. Existing rows get NULL in files and file_name.
            sqlcomdt.CommandText = "ALTER TABLE tbl_eghdamat ADD files [varbinary](max) NULL, file_name [nvarchar] (50) Null"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 9.5 آپدیت شد"

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_user_log

        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Both CREATEs run on the same open connection. If tbl_user_log already exists,
            ' tbl_notification is not attempted and its seed row is not inserted.
            sqlcomdt.CommandText = "CREATE TABLE tbl_user_log (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY,[user_id] [numeric](18, 0) NULL,[vorood] [nvarchar] (50) NULL,[khorooj] [nvarchar] (50) NULL)"

            sqlcomdt.ExecuteNonQuery()

            sqlcomdt.CommandText = "CREATE TABLE tbl_notification (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY,[matn] [varbinary](MAX) NULL,[vaziyat] [nvarchar] (2) NULL)"

            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' Seeds one notification row with vaziyat '0' and matn left NULL, through the shared
            ' con.
            sqlcomdt.CommandText = "insert into tbl_notification (vaziyat) values(@vaziyat) "
            sqlcomdt.Parameters.Clear()
            sqlcomdt.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = "0"

            Call connect()
            sqlcomdt.Connection = con
            con.Open()
            sqlcomdt.ExecuteNonQuery()
            con.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 9.7 آپدیت شد"
            ProgressBar1.PerformStep()

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_base_data
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' file_size is nvarchar(4), and the following UPDATE fills it for every tbl_base_data
            ' row.
            sqlcomdt.CommandText = "ALTER TABLE tbl_base_data ADD file_size nvarchar(4)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Runs only when the ALTER succeeded, so an existing file_size value is not reset on a
            ' rerun.
            sqlcomdt.CommandText = "update tbl_base_data set file_size='10'"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 9.8 آپدیت شد"
            ProgressBar1.PerformStep()

            End Using
        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        End Try

        'tbl_chat

        Try
            ' This block and the next end in a bare Catch that writes nothing. A failure here,
            ' such as an existing tbl_chat, leaves no entry in txt_errore.
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' vaziyat is numeric(1,0), which holds a single digit from -9 to 9. fer and gi are
            ' numeric(18,0) ids.
            sqlcomdt.CommandText = "CREATE TABLE tbl_chat (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY," + _
            "[fer] [numeric](18, 0) NULL," + _
            "[gi] [numeric](18, 0) NULL," + _
            "[matn] [ntext] NULL," + _
            "[vaziyat] [numeric](1, 0) NULL)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 10.1 آپدیت شد"

            End Using
        Catch
        End Try

        'tbl_janeshin + tbl_erja_matn
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Three steps run in sequence. If tbl_janeshin exists, tbl_erja_matn and the
            ' sort_order column are not attempted.
            sqlcomdt.CommandText = "CREATE TABLE tbl_janeshin (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY," + _
                  " [karbar_id] [numeric](18, 0) NULL," + _
                  " [janeshin_id] [numeric](18, 0) NULL" + _
                  " )"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "CREATE TABLE tbl_erja_matn (ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY," + _
              "[matn] [nvarchar](60) NULL" + _
              " )"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            ' Depends on tbl_user_erja having been created by the earlier block.
            sqlcomdt.CommandText = "ALTER TABLE tbl_user_erja ADD sort_order nvarchar(4)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "نرم افزار به نسخه 10.2 آپدیت شد"

            End Using
        Catch
        End Try

        'server login
        Dim loginConn As SqlConnection = Nothing
        ' Uses its own connection outside any Using. The Finally below closes it whatever happens
        ' in the Try.
        Try
            ' Targets the local default instance with Windows authentication (SSPI) and no Initial
            ' Catalog, since logins and server roles are server-level objects.
            Dim str As String = "Data Source=(local); Integrated Security=SSPI"
            loginConn = New SqlConnection(str)
            Dim loginSql As String
            Dim sqlcmd As SqlCommand
            loginConn.Open()

            ' CHECK_POLICY=OFF and CHECK_EXPIRATION=OFF exempt this login from Windows password
            ' policy and password expiry. If the login already exists, this throws and none of the
            ' role grants below run.
            loginSql = "create login biotech with password = '<LOGIN_PASSWORD>', DEFAULT_LANGUAGE=[us_english], CHECK_EXPIRATION=OFF, CHECK_POLICY=OFF;"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            ' sp_addsrvrolemember adds the login to one fixed server role per call. Each grant is
            ' a separate command on the same open connection, so the first failure skips the rest.
            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'sysadmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'securityadmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'serveradmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'setupadmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'processadmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'diskadmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'dbcreator'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            loginSql = "EXEC sys.sp_addsrvrolemember @loginame = N'biotech', @rolename = N'bulkadmin'"
            sqlcmd = New SqlCommand(loginSql, loginConn)
            sqlcmd.ExecuteNonQuery()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "رمز بایوتک در اس کیو ال ایجاد شد"

        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & ex.Message
        Finally
            ' loginConn stays Nothing only if the SqlConnection constructor threw. Calling Close
            ' on a connection that never opened does nothing.
            If loginConn IsNot Nothing Then
                loginConn.Close()
            End If
        End Try

        'database user
        Dim userConn As SqlConnection = Nothing
        Try
            ' Connects straight into office_auto, because CREATE USER creates a user in the
            ' current database. This step needs the login from the previous block.
            Dim str As String = "DATA Source=;Initial Catalog=office_auto;Integrated Security = true"
            userConn = New SqlConnection(str)
            Dim userSql As String
            Dim sqlcmd As SqlCommand
            userConn.Open()

            ' Maps the server login to a database user whose default schema is dbo. If that user
            ' already exists, the statement fails and the Catch logs ex.Message.
            userSql = "CREATE USER [biotech] FOR LOGIN [biotech] WITH DEFAULT_SCHEMA=[dbo]"
            sqlcmd = New SqlCommand(userSql, userConn)
            sqlcmd.ExecuteNonQuery()

            ProgressBar1.PerformStep()
            txt_amaliyat.Text = txt_amaliyat.Text & Environment.NewLine & "رمز بایوتک به دیتابیس اتوماسیون تخصیص داده شد"

        Catch ex As Exception
            txt_errore.Text = txt_errore.Text & Environment.NewLine & " ***************************** " & Environment.NewLine & Environment.NewLine & ex.Message
        Finally
            If userConn IsNot Nothing Then
                userConn.Close()
            End If
        End Try


        ' Last schema step, with no comment header and a bare Catch. Both the ALTER and the UPDATE
        ' are skipped silently if vaz already exists.
        Try
            Dim connt As String = connectiondb.con_str
            Using sqlconnt As New SqlConnection
            Dim sqlcomdt As New SqlCommand
            sqlconnt.ConnectionString = connt
            sqlconnt.Open()
            sqlcomdt.Connection = sqlconnt
            sqlcomdt.CommandText = "ALTER TABLE tbl_base_data ADD vaz nvarchar(15)"
            sqlcomdt.ExecuteNonQuery()
            sqlconnt.Close()

            ' Fills vaz with '-' in every tbl_base_data row. The parameter is bound before the
            ' command moves to the shared con.
            sqlcomdt.CommandText = "update tbl_base_data set vaz=@vaz "
            sqlcomdt.Parameters.Clear()
            sqlcomdt.Parameters.Add("@vaz", SqlDbType.NVarChar).Value = "-"

            Call connect()
            sqlcomdt.Connection = con
            con.Open()
            sqlcomdt.ExecuteNonQuery()
            con.Close()

            End Using
        Catch
        End Try

        ' Prepends the completion banner rather than appending it, so it appears at the top of
        ' txt_amaliyat above all the step messages.
        txt_amaliyat.Text = "*** عملیات پایان یافت ***" & Environment.NewLine & txt_amaliyat.Text

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        ' Hands a fixed web address to Process.Start, which opens it with the shell's default
        ' handler for that scheme.
        System.Diagnostics.Process.Start("https://www.vendor.example/support/")
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
