Module connectiondb
    ''' <summary>
    ''' Built once on first module use (the first step of the setup button), from the server typed in
    ''' txt_server. The setup signs in as the server's Windows administrator, before the login biotech exists.
    ''' </summary>
    Public con_str As String = "DATA Source=" & Form1.txt_server.Text & ";Initial Catalog=office_auto;Integrated Security = true"
End Module
