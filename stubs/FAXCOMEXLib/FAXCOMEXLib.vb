' Stands in for FAXCOMEXLib (the Windows fax service's extended COM API, Interop.FAXCOMEXLib).
' A plain stand-in for this project's runs under Mono: ConnectedSubmit records each fax in an outbox
' folder (the environment variable OFFICEAUTO_FAX_OUTBOX, else fax_outbox in the application folder):
' a copy of the Body file and a text file with the recipients, sender fields, subject, note and time.
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace FAXCOMEXLib

    Public Enum FAX_PRIORITY_TYPE_ENUM
        fptLOW = 0
        fptNORMAL = 1
        fptHIGH = 2
    End Enum

    Public Enum FAX_COVERPAGE_TYPE_ENUM
        fcptNONE = 0
        fcptLOCAL = 1
        fcptSERVER = 2
    End Enum

    Public Enum FAX_RECEIPT_TYPE_ENUM
        frtNONE = 0
        frtMAIL = 1
        frtMSGBOX = 4
    End Enum

    Public Enum FAX_SCHEDULE_TYPE_ENUM
        fstNOW = 0
        fstSPECIFIC_TIME = 1
        fstDISCOUNT_PERIOD = 2
    End Enum

    Public Class FaxServer
        Friend ServerName As String
        Friend Connected As Boolean

        ''' <summary>
        ''' Only records the name and marks the server as connected, so it never fails here; the
        ''' real FaxServer.Connect opens a connection to the fax service and throws when it cannot.
        ''' </summary>
        Public Sub Connect(ByVal bstrServerName As String)
            ServerName = bstrServerName
            Connected = True
        End Sub

        Public Sub Disconnect()
            Connected = False
        End Sub
    End Class

    Public Class FaxRecipient
        Public Property FaxNumber As String
        Public Property Name As String
    End Class

    Public Class FaxRecipients
        Inherits System.Collections.ObjectModel.Collection(Of FaxRecipient)

        Public Overloads Function Add(ByVal bstrFaxNumber As String, Optional ByVal bstrRecipientName As String = "") As FaxRecipient
            Dim r As New FaxRecipient With {.FaxNumber = bstrFaxNumber, .Name = bstrRecipientName}
            MyBase.Add(r)
            Return r
        End Function
    End Class

    Public Class FaxSender
        Public Property Title As String
        Public Property Name As String
        Public Property City As String
        Public Property State As String
        Public Property Company As String
        Public Property Country As String
        Public Property Email As String
        Public Property FaxNumber As String
        Public Property HomePhone As String
        Public Property OfficeLocation As String
        Public Property OfficePhone As String
        Public Property StreetAddress As String
        Public Property TSID As String
        Public Property ZipCode As String
        Public Property BillingCode As String
        Public Property Department As String

        ' The fax service keeps these as the user's default sender; here the values stay on the document.
        Public Sub SaveDefaultSender()
        End Sub
    End Class

    Public Class FaxDocument
        Private Shared _lastJob As Long

        Public Property Body As String
        Public Property DocumentName As String
        Public Property Priority As FAX_PRIORITY_TYPE_ENUM = FAX_PRIORITY_TYPE_ENUM.fptNORMAL
        Public ReadOnly Property Recipients As New FaxRecipients
        Public Property AttachFaxToReceipt As Boolean
        Public Property CoverPageType As FAX_COVERPAGE_TYPE_ENUM
        Public Property CoverPage As String
        Public Property Note As String
        Public Property ReceiptAddress As String
        Public Property ReceiptType As FAX_RECEIPT_TYPE_ENUM
        Public Property ScheduleType As FAX_SCHEDULE_TYPE_ENUM
        Public Property ScheduleTime As Date
        Public Property Subject As String
        Public ReadOnly Property Sender As New FaxSender

        ' Returns one job id per recipient, as an array of strings.
        Public Function ConnectedSubmit(ByVal pFaxServer As FaxServer) As Object
            If pFaxServer Is Nothing OrElse Not pFaxServer.Connected Then Throw New InvalidOperationException("The fax server is not connected.")
            If Recipients.Count = 0 Then Throw New InvalidOperationException("The fax has no recipient.")
            If Not File.Exists(Body) Then Throw New FileNotFoundException("The fax body was not found.", Body)

            Dim outbox As String = Environment.GetEnvironmentVariable("OFFICEAUTO_FAX_OUTBOX")
            If String.IsNullOrEmpty(outbox) Then outbox = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fax_outbox")
            Directory.CreateDirectory(outbox)

            Dim ids(Recipients.Count - 1) As String
            For i As Integer = 0 To Recipients.Count - 1
                ids(i) = Threading.Interlocked.Increment(_lastJob).ToString("X") & "-" & DateTime.Now.ToString("yyyyMMddHHmmssfff", CultureInfo.InvariantCulture)
            Next
            Dim job As String = ids(0)
            ' One copy of the body is stored under the first job id, whatever the number of
            ' recipients, and a file of the same name is overwritten; the fax service instead
            ' sends the document to each recipient as its own job.
            File.Copy(Body, Path.Combine(outbox, job & "_" & Path.GetFileName(Body)), True)

            Dim t As New StringBuilder
            t.AppendLine("Submitted: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
            t.AppendLine("Server: " & pFaxServer.ServerName)
            t.AppendLine("Job ids: " & String.Join(", ", ids))
            t.AppendLine("Body: " & Body)
            t.AppendLine("DocumentName: " & DocumentName)
            For Each r As FaxRecipient In Recipients
                t.AppendLine("Recipient: " & r.FaxNumber & " " & r.Name)
            Next
            t.AppendLine("Subject: " & Subject)
            t.AppendLine("Note: " & Note)
            t.AppendLine("Priority: " & Priority.ToString())
            t.AppendLine("CoverPageType: " & CoverPageType.ToString())
            t.AppendLine("CoverPage: " & CoverPage)
            t.AppendLine("ReceiptType: " & ReceiptType.ToString())
            t.AppendLine("ReceiptAddress: " & ReceiptAddress)
            t.AppendLine("AttachFaxToReceipt: " & AttachFaxToReceipt.ToString())
            t.AppendLine("ScheduleType: " & ScheduleType.ToString())
            t.AppendLine("ScheduleTime: " & ScheduleTime.ToString("HH:mm:ss", CultureInfo.InvariantCulture))
            For Each p In GetType(FaxSender).GetProperties()
                t.AppendLine("Sender." & p.Name & ": " & Convert.ToString(p.GetValue(Sender, Nothing)))
            Next
            File.WriteAllText(Path.Combine(outbox, job & ".txt"), t.ToString(), New UTF8Encoding(False))
            Return ids
        End Function
    End Class

End Namespace
