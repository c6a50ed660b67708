Module connectiondb
    Dim db As String = My.Settings.db
    Dim user As String = My.Settings.userid
    Dim pass As String = My.Settings.pass
    ''' <summary>
    ''' Built on each use from the current text of the login server box.
    ''' </summary>
    Public ReadOnly Property con_str As String
        Get
            Return "DATA Source=" & login.txt_server_address.Text & ";Initial Catalog=" & db & ";user id=" & user & ";password=" & pass & ";"
        End Get
    End Property
End Module
