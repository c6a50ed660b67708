' Stands in for Microsoft Word automation (Microsoft.Office.Interop.Word), a host program: one open
' document. It edits the .docx directly: the zip's parts are read into memory at Open, the XML parts
' that are touched (body, headers, footers, settings, relationships, content types) are changed with
' System.Xml.Linq, and Save writes the zip back to the same file.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace Microsoft.Office.Interop.Word

    Public Class Document
        Friend Shared ReadOnly W As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
        Private Shared ReadOnly R As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Private Shared ReadOnly WP As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"
        Private Shared ReadOnly A As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/main"
        Private Shared ReadOnly PIC As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/picture"
        Private Shared ReadOnly PR As XNamespace = "http://schemas.openxmlformats.org/package/2006/relationships"
        Private Shared ReadOnly CT As XNamespace = "http://schemas.openxmlformats.org/package/2006/content-types"
        Private Const RelBase As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships/"

        Private ReadOnly _owner As Documents
        Private ReadOnly _path As String
        Private ReadOnly _names As New List(Of String)
        Private ReadOnly _bytes As New Dictionary(Of String, Byte())(StringComparer.Ordinal)
        Private ReadOnly _xml As New Dictionary(Of String, XDocument)(StringComparer.Ordinal)

        Friend Sub New(owner As Documents, fileName As String)
            _owner = owner
            _path = HostPath(fileName)
            Using zip As New ZipArchive(New MemoryStream(File.ReadAllBytes(_path)), ZipArchiveMode.Read)
                For Each entry In zip.Entries
                    Using s = entry.Open(), m As New MemoryStream()
                        s.CopyTo(m)
                        _names.Add(entry.FullName)
                        _bytes(entry.FullName) = m.ToArray()
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>Brings the document to the front in Word; there is no window here.</summary>
        Public Sub Activate()
        End Sub

        ''' <summary>The body story, as one Range (it holds InlineShapes).</summary>
        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me, MainPart())
            End Get
        End Property

        ''' <summary>One Range per story: the body first, then each header and footer part.</summary>
        Public ReadOnly Property StoryRanges As IEnumerable(Of Range)
            Get
                Return StoryParts().Select(Function(p) New Range(Me, p)).ToList()
            End Get
        End Property

        ''' <summary>
        ''' Restricts editing (Type as WdProtectionType: 0 revisions, 1 comments, 2 forms, 3 reading
        ''' only) in word/settings.xml. The password is not hashed into the file.
        ''' </summary>
        Public Sub Protect([Type] As Integer, Optional NoReset As Object = Nothing, Optional Password As Object = Nothing)
            Dim edit = {"trackedChanges", "comments", "forms", "readOnly"}
            If Type < 0 OrElse Type >= edit.Length Then
                Unprotect()
                Return
            End If
            Dim settings = SettingsPart().Root
            ' Any existing protection is replaced here without complaint, whereas Word raises an
            ' error when Protect is called on a document that is already protected.
            settings.Elements(W + "documentProtection").Remove()
            ' Schema order: documentProtection follows these settings and precedes all others.
            Dim before = {"writeProtection", "view", "zoom", "removePersonalInformation", "removeDateAndTime",
                "doNotDisplayPageBoundaries", "displayBackgroundShape", "printPostScriptOverText",
                "printFractionalCharacterWidth", "printFormsData", "embedTrueTypeFonts", "embedSystemFonts",
                "saveSubsetFonts", "saveFormsData", "mirrorMargins", "alignBordersAndEdges",
                "bordersDoNotSurroundHeader", "bordersDoNotSurroundFooter", "gutterAtTop", "hideSpellingErrors",
                "hideGrammaticalErrors", "activeWritingStyle", "proofState", "formsDesign", "attachedTemplate",
                "linkStyles", "stylePaneFormatFilter", "stylePaneSortMethod", "documentType", "mailMerge",
                "revisionView", "trackRevisions", "doNotTrackMoves", "doNotTrackFormatting"}
            Dim protection As New XElement(W + "documentProtection",
                New XAttribute(W + "edit", edit(Type)), New XAttribute(W + "enforcement", "1"))
            Dim last = settings.Elements().LastOrDefault(Function(e) e.Name.Namespace = W AndAlso before.Contains(e.Name.LocalName))
            If last Is Nothing Then settings.AddFirst(protection) Else last.AddAfterSelf(protection)
        End Sub

        ''' <summary>Lifts the restriction that Protect set; an unprotected document stays as it is.</summary>
        Public Sub Unprotect(Optional Password As Object = Nothing)
            ' The Password argument is ignored, so any password, or none, lifts the protection;
            ' Word raises an error when the password of a protected document is wrong.
            If _bytes.ContainsKey("word/settings.xml") Then SettingsPart().Root.Elements(W + "documentProtection").Remove()
        End Sub

        ''' <summary>Writes the zip back to the file it was opened from.</summary>
        Public Sub Save()
            Dim m As New MemoryStream()
            Using zip As New ZipArchive(m, ZipArchiveMode.Create, True)
                For Each name In _names
                    Dim data = If(_xml.ContainsKey(name), XmlBytes(_xml(name)), _bytes(name))
                    Using s = zip.CreateEntry(name, CompressionLevel.Optimal).Open()
                        s.Write(data, 0, data.Length)
                    End Using
                Next
            End Using
            File.WriteAllBytes(_path, m.ToArray())
        End Sub

        ''' <summary>Closes the document; what was not saved is dropped.</summary>
        Public Sub Close()
            _owner.Opened.Remove(Me)
        End Sub

        ''' <summary>Opens the saved file with the system's handler; without one, nothing happens.</summary>
        Friend Sub ShowToUser()
            Try
                Process.Start(New ProcessStartInfo(_path) With {.UseShellExecute = True})
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Find and replace in one story part. Each paragraph's text is searched as a whole, so a
        ''' placeholder split over several runs is found too; the replacement goes into the run where
        ''' the match starts. A line break in the replacement becomes a w:br. how: 2 all, 1 the first,
        ''' anything else only finds.
        ''' </summary>
        Friend Function ReplaceText(part As String, findText As String, replaceWith As String, how As Integer) As Boolean
            ' Find and replacement texts of any length are taken here, whereas Word rejects a find
            ' or replacement text longer than 255 characters.
            If String.IsNullOrEmpty(findText) Then Return False
            If replaceWith Is Nothing Then replaceWith = ""
            Dim found = False
            For Each p In PartXml(part).Descendants(W + "p").ToList()
                Dim ts = p.Descendants(W + "t").Where(Function(t) t.Ancestors(W + "p").First() Is p).ToList()
                Dim from = 0
                Do
                    ' Matching is ordinal, so case counts, and ^ codes such as ^p or ^t are taken
                    ' as plain characters; Word by default ignores case and reads those codes as
                    ' special characters.
                    Dim at = String.Concat(ts.Select(Function(t) t.Value)).IndexOf(findText, from, StringComparison.Ordinal)
                    If at < 0 Then Exit Do
                    found = True
                    If how <> 1 AndAlso how <> 2 Then Return True
                    Dim ends = at + findText.Length, pos = 0, first = True
                    For Each t In ts
                        Dim s = t.Value, tEnd = pos + s.Length
                        If tEnd > at AndAlso pos < ends Then
                            t.Value = s.Substring(0, Math.Max(0, at - pos)) & If(first, replaceWith, "") & If(ends < tEnd, s.Substring(ends - pos), "")
                            t.SetAttributeValue(XNamespace.Xml + "space", "preserve")
                            first = False
                        End If
                        pos = tEnd
                    Next
                    from = at + replaceWith.Length
                    If how = 1 Then Exit Do
                Loop
                For Each t In ts
                    ' Every carriage return, line feed and vertical tab becomes a w:br line break
                    ' inside the same paragraph, whereas Word turns a carriage return in the
                    ' replacement text into a paragraph mark.
                    Dim lines = Regex.Split(t.Value, "\r\n|\r|\n|\v")
                    If lines.Length > 1 Then
                        t.Value = lines(0)
                        Dim after As XElement = t
                        For Each line In lines.Skip(1)
                            Dim br As New XElement(W + "br"), tn As New XElement(W + "t", New XAttribute(XNamespace.Xml + "space", "preserve"), line)
                            after.AddAfterSelf(br, tn)
                            after = tn
                        Next
                    End If
                Next
                If found AndAlso how = 1 Then Return True
            Next
            Return found
        End Function

        ''' <summary>
        ''' Adds the picture to the package (word/media/imageN, its relationship, a content type for
        ''' its kind) and shows it inline in a new paragraph at the end of the story.
        ''' </summary>
        Friend Sub AddPicture(part As String, fileName As String)
            Dim data = File.ReadAllBytes(HostPath(fileName))
            Dim ext As String, mime As String
            If data.Length > 8 AndAlso data(0) = &H89 AndAlso data(1) = &H50 Then
                ext = "png" : mime = "image/png"
            ElseIf data.Length > 6 AndAlso data(0) = &H47 AndAlso data(1) = &H49 Then
                ext = "gif" : mime = "image/gif"
            ElseIf data.Length > 2 AndAlso data(0) = &H42 AndAlso data(1) = &H4D Then
                ext = "bmp" : mime = "image/bmp"
            ElseIf data.Length > 2 AndAlso data(0) = &HFF AndAlso data(1) = &HD8 Then
                ext = "jpg" : mime = "image/jpeg"
            Else
                ' Only PNG, GIF, BMP and JPEG are recognised, by their first two bytes; any other
                ' format throws here, including TIFF, which Word itself inserts.
                Throw New IOException("The file is not a picture: " & fileName)
            End If

            Dim n = 1
            Do While _bytes.ContainsKey("word/media/image" & n & "." & ext)
                n += 1
            Loop
            Dim media = "image" & n & "." & ext
            AddPart("word/media/" & media, data)
            Dim types = PartXml("[Content_Types].xml").Root
            If Not types.Elements(CT + "Default").Any(Function(d) String.Equals(CStr(d.Attribute("Extension")), ext, StringComparison.OrdinalIgnoreCase)) Then
                types.AddFirst(New XElement(CT + "Default", New XAttribute("Extension", ext), New XAttribute("ContentType", mime)))
            End If
            Dim rid = AddRelationship(part, "image", If(part.StartsWith("word/") AndAlso part.LastIndexOf("/"c) = 4, "media/" & media, "/word/media/" & media))

            ' Natural size at the picture's resolution, narrowed to 5 cm at most (EMU: 914400 an inch).
            Dim cx As Long = 1800000, cy As Long = 900000
            Try
                Using img = Drawing.Image.FromStream(New MemoryStream(data))
                    Dim dpiX = If(img.HorizontalResolution > 1, img.HorizontalResolution, 96.0F)
                    Dim dpiY = If(img.VerticalResolution > 1, img.VerticalResolution, 96.0F)
                    cx = CLng(img.Width * 914400.0 / dpiX) : cy = CLng(img.Height * 914400.0 / dpiY)
                    ' A picture wider than 5 cm is scaled down to that width, keeping its aspect
                    ' ratio, whereas Word inserts a picture at its natural size and shrinks it
                    ' only to fit the page.
                    If cx > 1800000 Then cy = cy * 1800000 \ cx : cx = 1800000
                End Using
            Catch ex As Exception
            End Try

            Dim root = PartXml(part).Root
            For Each ns In {New With {.P = "r", .N = R}, New With {.P = "wp", .N = WP}, New With {.P = "a", .N = A}, New With {.P = "pic", .N = PIC}}
                If root.GetPrefixOfNamespace(ns.N) Is Nothing AndAlso root.GetNamespaceOfPrefix(ns.P) Is Nothing Then
                    root.Add(New XAttribute(XNamespace.Xmlns + ns.P, ns.N.NamespaceName))
                End If
            Next
            Dim docPr = StoryParts().SelectMany(Function(s) PartXml(s).Descendants(WP + "docPr")).
                Select(Function(d) CInt(Val(CStr(d.Attribute("id"))))).DefaultIfEmpty(0).Max() + 1
            Dim paragraph As New XElement(W + "p", New XElement(W + "r", New XElement(W + "drawing",
                New XElement(WP + "inline", New XAttribute("distT", 0), New XAttribute("distB", 0), New XAttribute("distL", 0), New XAttribute("distR", 0),
                    New XElement(WP + "extent", New XAttribute("cx", cx), New XAttribute("cy", cy)),
                    New XElement(WP + "docPr", New XAttribute("id", docPr), New XAttribute("name", "Picture " & docPr)),
                    New XElement(A + "graphic",
                        New XElement(A + "graphicData", New XAttribute("uri", PIC.NamespaceName),
                            New XElement(PIC + "pic",
                                New XElement(PIC + "nvPicPr",
                                    New XElement(PIC + "cNvPr", New XAttribute("id", 0), New XAttribute("name", media)),
                                    New XElement(PIC + "cNvPicPr")),
                                New XElement(PIC + "blipFill",
                                    New XElement(A + "blip", New XAttribute(R + "embed", rid)),
                                    New XElement(A + "stretch", New XElement(A + "fillRect"))),
                                New XElement(PIC + "spPr",
                                    New XElement(A + "xfrm",
                                        New XElement(A + "off", New XAttribute("x", 0), New XAttribute("y", 0)),
                                        New XElement(A + "ext", New XAttribute("cx", cx), New XAttribute("cy", cy))),
                                    New XElement(A + "prstGeom", New XAttribute("prst", "rect"), New XElement(A + "avLst"))))))))))
            Dim body = If(root.Element(W + "body"), root)
            ' The new paragraph takes the formatting of the story's last one, as a paragraph added in Word does.
            Dim lastPPr = body.Elements(W + "p").Select(Function(p) p.Element(W + "pPr")).LastOrDefault()
            If lastPPr IsNot Nothing Then
                Dim pPr As New XElement(lastPPr)
                pPr.Elements(W + "sectPr").Remove()
                paragraph.AddFirst(pPr)
            End If
            Dim sectPr = body.Elements(W + "sectPr").LastOrDefault()
            If sectPr Is Nothing Then body.Add(paragraph) Else sectPr.AddBeforeSelf(paragraph)
        End Sub

        ' ----- the package -----

        ''' <summary>A path written with backslashes (as on Windows) also works where "/" separates.</summary>
        Friend Shared Function HostPath(path As String) As String
            If Not File.Exists(path) AndAlso IO.Path.DirectorySeparatorChar = "/"c Then Return path.Replace("\"c, "/"c)
            Return path
        End Function

        Private Function MainPart() As String
            Dim rel = PartXml("_rels/.rels").Root.Elements(PR + "Relationship").
                FirstOrDefault(Function(e) CStr(e.Attribute("Type")).EndsWith("/officeDocument"))
            Return If(rel Is Nothing, "word/document.xml", CStr(rel.Attribute("Target")).TrimStart("/"c))
        End Function

        Private Function StoryParts() As List(Of String)
            Dim parts As New List(Of String) From {MainPart()}
            parts.AddRange(_names.Where(Function(n) Regex.IsMatch(n, "^word/(header|footer)\d*\.xml$")).OrderBy(Function(n) n, StringComparer.Ordinal))
            Return parts
        End Function

        ''' <summary>A part's XML, parsed once; every part parsed is written back at Save.</summary>
        Private Function PartXml(part As String) As XDocument
            If Not _xml.ContainsKey(part) Then
                Using s As New MemoryStream(_bytes(part))
                    _xml(part) = XDocument.Load(s, LoadOptions.PreserveWhitespace)
                End Using
            End If
            Return _xml(part)
        End Function

        Private Shared Function XmlBytes(x As XDocument) As Byte()
            Dim m As New MemoryStream()
            Using w = XmlWriter.Create(m, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                x.Save(w)
            End Using
            Return m.ToArray()
        End Function

        Private Sub AddPart(name As String, data As Byte())
            _names.Add(name)
            _bytes(name) = data
        End Sub

        Private Sub AddXmlPart(name As String, root As XElement, contentType As String)
            AddPart(name, XmlBytes(New XDocument(New XDeclaration("1.0", "UTF-8", "yes"), root)))
            PartXml("[Content_Types].xml").Root.Add(New XElement(CT + "Override", New XAttribute("PartName", "/" & name), New XAttribute("ContentType", contentType)))
        End Sub

        ''' <summary>Adds a relationship from a part (in its _rels/*.rels) and returns its id.</summary>
        Private Function AddRelationship(part As String, type As String, target As String) As String
            Dim slash = part.LastIndexOf("/"c)
            Dim rels = part.Substring(0, slash + 1) & "_rels/" & part.Substring(slash + 1) & ".rels"
            If Not _bytes.ContainsKey(rels) Then
                AddPart(rels, XmlBytes(New XDocument(New XDeclaration("1.0", "UTF-8", "yes"), New XElement(PR + "Relationships"))))
            End If
            Dim root = PartXml(rels).Root
            Dim ids = root.Elements(PR + "Relationship").Select(Function(e) CStr(e.Attribute("Id"))).ToList()
            Dim k = ids.Count + 1
            Do While ids.Contains("rId" & k)
                k += 1
            Loop
            root.Add(New XElement(PR + "Relationship", New XAttribute("Id", "rId" & k), New XAttribute("Type", RelBase & type), New XAttribute("Target", target)))
            Return "rId" & k
        End Function

        Private Function SettingsPart() As XDocument
            If Not _bytes.ContainsKey("word/settings.xml") Then
                AddXmlPart("word/settings.xml", New XElement(W + "settings", New XAttribute(XNamespace.Xmlns + "w", W.NamespaceName)),
                    "application/vnd.openxmlformats-officedocument.wordprocessingml.settings+xml")
                AddRelationship(MainPart(), "settings", "settings.xml")
            End If
            Return PartXml("word/settings.xml")
        End Function
    End Class

End Namespace
