' Stands in for Microsoft Word automation (Microsoft.Office.Interop.Word): Word is a host program, and
' neither Word nor COM can be had here. Only the members that the program calls. There is no Word
' behind it: each document is a .docx (a zip of XML parts) that Document edits directly.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' Word itself, created with New (ProgId Word.Application). It holds the documents opened through
    ''' it; Visible = True leaves them to the user, opened with the system's handler for .docx.
    ''' </summary>
    <ProgId("Word.Application")>
    Public Class Application
        Private ReadOnly _documents As New Documents()
        Private _visible As Boolean

        Public ReadOnly Property Documents As Documents
            Get
                Return _documents
            End Get
        End Property

        ''' <summary>Word's own Application property: the application itself.</summary>
        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' True shows the open documents: each saved file is opened with the system's handler. Where
        ''' there is none (a test run), nothing is shown and nothing fails.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each d In _documents.Opened.ToArray()
                        d.ShowToUser()
                    Next
                End If
            End Set
        End Property

        ''' <summary>The window's top edge; there is no window, so it is only kept.</summary>
        Public Property Top As Integer

        ''' <summary>Closes every document without saving, as Word does when told to quit without saving changes.</summary>
        Public Sub Quit(Optional SaveChanges As Object = Nothing)
            _documents.Close()
        End Sub
    End Class

    ''' <summary>The documents open in one Application.</summary>
    Public Class Documents
        Friend ReadOnly Opened As New List(Of Document)

        ''' <summary>Reads the .docx into memory; the file itself stays free until Save writes it.</summary>
        Public Function Open(FileName As Object) As Document
            Dim d As New Document(Me, CStr(FileName))
            Opened.Add(d)
            Return d
        End Function

        ''' <summary>Saves every open document to its file.</summary>
        Public Sub Save()
            For Each d In Opened.ToArray()
                d.Save()
            Next
        End Sub

        ''' <summary>Closes every open document; what was not saved is dropped.</summary>
        Public Sub Close()
            Opened.Clear()
        End Sub
    End Class

    Public Enum WdFindWrap
        wdFindContinue = 1
    End Enum

    Public Enum WdReplace
        wdReplaceAll = 2
    End Enum

End Namespace
