Module connectiondb
    Dim db As String = My.Settings.db
    Dim user As String = My.Settings.userid
    Dim pass As String = My.Settings.pass
    ''' <summary>
    ''' Built once on first module use, so later changes to the login server box are ignored.
    ''' </summary>
    Public con_str As String = "DATA Source=" & login.txt_server_address.Text & ";Initial Catalog=" & db & ";user id=" & user & ";password=" & pass & ";"
End Module
