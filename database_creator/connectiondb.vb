Module connectiondb
    ''' <summary>
    ''' Built on each use from the server typed in txt_server. The setup signs in as the server's Windows
    ''' administrator, before the login biotech exists.
    ''' </summary>
    Public ReadOnly Property con_str As String
        Get
            Return "DATA Source=" & Form1.txt_server.Text & ";Initial Catalog=office_auto;Integrated Security = true"
        End Get
    End Property
End Module
