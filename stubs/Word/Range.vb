' Stands in for Microsoft Word automation (Microsoft.Office.Interop.Word), a host program: a story
' range with its Find (find and replace) and its InlineShapes (pictures). It edits the .docx directly,
' through the Document that the range belongs to.
Namespace Microsoft.Office.Interop.Word

    ''' <summary>One whole story of a document: its body, or one header or footer part.</summary>
    Public Class Range
        Friend ReadOnly Doc As Document
        Friend ReadOnly Part As String
        Private _find As Find

        Friend Sub New(doc As Document, part As String)
            Me.Doc = doc
            Me.Part = part
        End Sub

        Public ReadOnly Property Find As Find
            Get
                If _find Is Nothing Then _find = New Find(Me)
                Return _find
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return New InlineShapes(Me)
            End Get
        End Property
    End Class

    ''' <summary>Find and replace in its range: Text, Replacement.Text, Wrap, then Execute2007.</summary>
    Public Class Find
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        Public Property Text As String = ""
        Public ReadOnly Property Replacement As New Replacement()
        ''' <summary>The whole story is always searched, so every wrap finds the same.</summary>
        Public Property Wrap As WdFindWrap

        ''' <summary>
        ''' Finds Text; with Replace:=wdReplaceAll replaces every occurrence with Replacement.Text
        ''' (1, wdReplaceOne, the first only). True when the text was found.
        ''' </summary>
        Public Function Execute2007(Optional Replace As Object = Nothing) As Boolean
            Return _range.Doc.ReplaceText(_range.Part, Text, Replacement.Text, If(Replace Is Nothing, 0, CInt(Replace)))
        End Function
    End Class

    Public Class Replacement
        Public Property Text As String = ""
    End Class

    ''' <summary>The pictures of a range.</summary>
    Public Class InlineShapes
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        ''' <summary>
        ''' Embeds the picture file in the document and shows it inline in a new paragraph at the end
        ''' of the range's story.
        ''' </summary>
        Public Sub AddPicture(FileName As String)
            _range.Doc.AddPicture(_range.Part, FileName)
        End Sub
    End Class

End Namespace
