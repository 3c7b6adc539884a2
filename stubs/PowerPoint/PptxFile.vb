' Part of the stand-in for Microsoft.Office.Interop.PowerPoint: reads and writes presentations as .pptx
' (Office Open XML PresentationML) packages: presentation part, slides in order, each slide's layout name,
' its shapes (id, name, position, size, rotation, flips, hidden, aspect lock), embedded pictures and shape
' tags (ppt/tags/tagN.xml, as PowerPoint stores them). It writes no theme or master, which only Office uses.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq

Namespace Microsoft.Office.Interop.PowerPoint

    Friend Module PptxFile

        Private ReadOnly P As XNamespace = "http://schemas.openxmlformats.org/presentationml/2006/main"
        Private ReadOnly A As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/main"
        Private ReadOnly R As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Private ReadOnly PR As XNamespace = "http://schemas.openxmlformats.org/package/2006/relationships"
        Private ReadOnly CT As XNamespace = "http://schemas.openxmlformats.org/package/2006/content-types"
        Private Const RelBase As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships/"
        Private Const TypeBase As String = "application/vnd.openxmlformats-officedocument.presentationml."
        Private Const EmuPerPoint As Double = 12700
        Private Const ChartUri As String = "http://schemas.openxmlformats.org/drawingml/2006/chart"

        ' MsoShapeType numbers of the shapes read back.
        Private Const msoAutoShape As Integer = 1, msoChart As Integer = 3, msoGroup As Integer = 6, msoLine As Integer = 9, msoPicture As Integer = 13, msoTextBox As Integer = 17

#Region "Write"

        Friend Sub Write(fileName As String, pres As Presentation)
            Dim parts As New List(Of KeyValuePair(Of String, Object))   ' path -> XDocument or Byte()
            Dim contentOverrides As New List(Of KeyValuePair(Of String, String))
            Dim extensions As New HashSet(Of String)
            Dim presRels As New List(Of XElement)
            Dim sldIds As New XElement(P + "sldIdLst")
            Dim layouts As New List(Of String)
            Dim imageCount = 0, tagCount = 0

            For s = 0 To pres.m_Slides.Count - 1
                Dim sld = pres.m_Slides(s)
                Dim slidePath = "ppt/slides/slide" & (s + 1) & ".xml"
                Dim rels As New List(Of XElement)
                Dim layoutName = If(sld.m_Layout IsNot Nothing, sld.m_Layout.Name, "Blank")
                Dim layoutIndex = layouts.IndexOf(layoutName)
                If layoutIndex < 0 Then layouts.Add(layoutName) : layoutIndex = layouts.Count - 1
                rels.Add(MakeRel("rId1", "slideLayout", "../slideLayouts/slideLayout" & (layoutIndex + 1) & ".xml"))

                Dim tree As New XElement(P + "spTree",
                    New XElement(P + "nvGrpSpPr", New XElement(P + "cNvPr", New XAttribute("id", 1), New XAttribute("name", "")), New XElement(P + "cNvGrpSpPr"), New XElement(P + "nvPr")),
                    New XElement(P + "grpSpPr"))
                For Each shp In sld.m_Shapes
                    Dim nvPr As New XElement(P + "nvPr")
                    If shp.m_Tags.Count > 0 Then
                        tagCount += 1
                        Dim tagRel = "rId" & (rels.Count + 1)
                        rels.Add(MakeRel(tagRel, "tags", "../tags/tag" & tagCount & ".xml"))
                        Dim tagList As New XElement(P + "tagLst")
                        For i = 1 To shp.m_Tags.Count
                            tagList.Add(New XElement(P + "tag", New XAttribute("name", shp.m_Tags.Name(i)), New XAttribute("val", shp.m_Tags.Value(i))))
                        Next
                        parts.Add(Part("ppt/tags/tag" & tagCount & ".xml", New XDocument(tagList)))
                        contentOverrides.Add(New KeyValuePair(Of String, String)("/ppt/tags/tag" & tagCount & ".xml", TypeBase & "tags+xml"))
                        nvPr.Add(New XElement(P + "custDataLst", New XElement(P + "tags", New XAttribute(R + "id", tagRel))))
                    End If
                    Dim cNvPr As New XElement(P + "cNvPr", New XAttribute("id", shp.m_Id), New XAttribute("name", If(shp.m_Name, "")))
                    If Not shp.m_Visible Then cNvPr.Add(New XAttribute("hidden", 1))
                    Dim xfrm = WriteXfrm(A + "xfrm", shp)

                    If shp.m_Image IsNot Nothing Then
                        imageCount += 1
                        Dim ext = PictureData.Extension(shp.m_Image)
                        extensions.Add(ext)
                        Dim imageRel = "rId" & (rels.Count + 1)
                        rels.Add(MakeRel(imageRel, "image", "../media/image" & imageCount & "." & ext))
                        parts.Add(Part("ppt/media/image" & imageCount & "." & ext, shp.m_Image))
                        tree.Add(New XElement(P + "pic",
                            New XElement(P + "nvPicPr", cNvPr, New XElement(P + "cNvPicPr", New XElement(A + "picLocks", New XAttribute("noChangeAspect", If(shp.m_LockAspectRatio, 1, 0)))), nvPr),
                            New XElement(P + "blipFill", New XElement(A + "blip", New XAttribute(R + "embed", imageRel)), New XElement(A + "stretch", New XElement(A + "fillRect"))),
                            New XElement(P + "spPr", xfrm, Geometry())))
                    ElseIf shp.m_Type = msoChart Then
                        ' The chart frame carries only the chart URI, with no chart part and no
                        ' relationship to one. PowerPoint stores a chart's data in a separate part
                        ' that the frame's graphicData refers to.
                        tree.Add(New XElement(P + "graphicFrame",
                            New XElement(P + "nvGraphicFramePr", cNvPr, New XElement(P + "cNvGraphicFramePr"), nvPr),
                            WriteXfrm(P + "xfrm", shp),
                            New XElement(A + "graphic", New XElement(A + "graphicData", New XAttribute("uri", ChartUri)))))
                    Else
                        Dim cNvSpPr As New XElement(P + "cNvSpPr")
                        If shp.m_Type = msoTextBox Then cNvSpPr.Add(New XAttribute("txBox", 1))
                        If shp.m_LockAspectRatio Then cNvSpPr.Add(New XElement(A + "spLocks", New XAttribute("noChangeAspect", 1)))
                        ' Each shape that is neither a picture nor a chart is written with a plain
                        ' rectangle preset and no text body, so text and the shape's own outline
                        ' are not saved. PowerPoint writes the shape's geometry and its text.
                        tree.Add(New XElement(P + "sp", New XElement(P + "nvSpPr", cNvPr, cNvSpPr, nvPr), New XElement(P + "spPr", xfrm, Geometry())))
                    End If
                Next

                parts.Add(Part(slidePath, New XDocument(New XElement(P + "sld", NsAttributes(), New XElement(P + "cSld", tree)))))
                parts.Add(Part("ppt/slides/_rels/slide" & (s + 1) & ".xml.rels", MakeRels(rels)))
                contentOverrides.Add(New KeyValuePair(Of String, String)("/" & slidePath, TypeBase & "slide+xml"))
                Dim presRel = "rId" & (presRels.Count + 1)
                presRels.Add(MakeRel(presRel, "slide", "slides/slide" & (s + 1) & ".xml"))
                sldIds.Add(New XElement(P + "sldId", New XAttribute("id", sld.m_SlideID), New XAttribute(R + "id", presRel)))
            Next

            For l = 0 To layouts.Count - 1
                Dim layoutPath = "ppt/slideLayouts/slideLayout" & (l + 1) & ".xml"
                parts.Add(Part(layoutPath, New XDocument(New XElement(P + "sldLayout", NsAttributes(),
                    New XElement(P + "cSld", New XAttribute("name", layouts(l)), New XElement(P + "spTree",
                        New XElement(P + "nvGrpSpPr", New XElement(P + "cNvPr", New XAttribute("id", 1), New XAttribute("name", "")), New XElement(P + "cNvGrpSpPr"), New XElement(P + "nvPr")),
                        New XElement(P + "grpSpPr")))))))
                contentOverrides.Add(New KeyValuePair(Of String, String)("/" & layoutPath, TypeBase & "slideLayout+xml"))
            Next

            Dim presXml As New XElement(P + "presentation", NsAttributes())
            If sldIds.HasElements Then presXml.Add(sldIds)
            presXml.Add(New XElement(P + "sldSz", New XAttribute("cx", CLng(pres.m_SlideWidth * EmuPerPoint)), New XAttribute("cy", CLng(pres.m_SlideHeight * EmuPerPoint))))
            ' The notes page size is written as a fixed value. PowerPoint writes the
            ' presentation's own notes page size.
            presXml.Add(New XElement(P + "notesSz", New XAttribute("cx", 6858000), New XAttribute("cy", 9144000)))
            parts.Add(Part("ppt/presentation.xml", New XDocument(presXml)))
            parts.Add(Part("ppt/_rels/presentation.xml.rels", MakeRels(presRels)))
            parts.Add(Part("_rels/.rels", MakeRels({MakeRel("rId1", "officeDocument", "ppt/presentation.xml")})))
            contentOverrides.Insert(0, New KeyValuePair(Of String, String)("/ppt/presentation.xml", TypeBase & "presentation.main+xml"))

            Dim types As New XElement(CT + "Types",
                New XElement(CT + "Default", New XAttribute("Extension", "rels"), New XAttribute("ContentType", "application/vnd.openxmlformats-package.relationships+xml")),
                New XElement(CT + "Default", New XAttribute("Extension", "xml"), New XAttribute("ContentType", "application/xml")))
            For Each ext In extensions
                types.Add(New XElement(CT + "Default", New XAttribute("Extension", ext), New XAttribute("ContentType", If(ext = "wmf" OrElse ext = "emf", "image/x-" & ext, "image/" & ext))))
            Next
            For Each o In contentOverrides
                types.Add(New XElement(CT + "Override", New XAttribute("PartName", o.Key), New XAttribute("ContentType", o.Value)))
            Next
            parts.Insert(0, Part("[Content_Types].xml", New XDocument(types)))

            ' Written beside the target first, so a failed save leaves the old file as it was.
            Dim temp = fileName & ".tmp" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Using fs As New FileStream(temp, FileMode.CreateNew)
                Using zip As New ZipArchive(fs, ZipArchiveMode.Create)
                    For Each item In parts
                        Using stream = zip.CreateEntry(item.Key).Open()
                            Dim doc = TryCast(item.Value, XDocument)
                            If doc IsNot Nothing Then
                                doc.Declaration = New XDeclaration("1.0", "UTF-8", "yes")
                                doc.Save(stream)
                            Else
                                Dim bytes = DirectCast(item.Value, Byte())
                                stream.Write(bytes, 0, bytes.Length)
                            End If
                        End Using
                    Next
                End Using
            End Using
            If File.Exists(fileName) Then File.Delete(fileName)
            File.Move(temp, fileName)
        End Sub

        Private Function Part(path As String, content As Object) As KeyValuePair(Of String, Object)
            Return New KeyValuePair(Of String, Object)(path, content)
        End Function

        Private Function NsAttributes() As Object()
            Return {New XAttribute(XNamespace.Xmlns + "a", A.NamespaceName), New XAttribute(XNamespace.Xmlns + "r", R.NamespaceName), New XAttribute(XNamespace.Xmlns + "p", P.NamespaceName)}
        End Function

        Private Function MakeRel(id As String, type As String, target As String) As XElement
            Return New XElement(PR + "Relationship", New XAttribute("Id", id), New XAttribute("Type", RelBase & type), New XAttribute("Target", target))
        End Function

        Private Function MakeRels(items As IEnumerable(Of XElement)) As XDocument
            Return New XDocument(New XElement(PR + "Relationships", items))
        End Function

        ''' <summary>
        ''' The preset is always "rect", whatever the shape's type. PowerPoint stores each
        ''' AutoShape's own preset geometry and its adjustments.
        ''' </summary>
        Private Function Geometry() As XElement
            Return New XElement(A + "prstGeom", New XAttribute("prst", "rect"), New XElement(A + "avLst"))
        End Function

        Private Function WriteXfrm(name As XName, shp As Shape) As XElement
            Dim xfrm As New XElement(name)
            If shp.m_Rotation <> 0 Then xfrm.Add(New XAttribute("rot", CLng(shp.m_Rotation * 60000)))
            If shp.m_HorizontalFlip Then xfrm.Add(New XAttribute("flipH", 1))
            If shp.m_VerticalFlip Then xfrm.Add(New XAttribute("flipV", 1))
            xfrm.Add(New XElement(A + "off", New XAttribute("x", Emu(shp.m_Left)), New XAttribute("y", Emu(shp.m_Top))))
            xfrm.Add(New XElement(A + "ext", New XAttribute("cx", Emu(shp.m_Width)), New XAttribute("cy", Emu(shp.m_Height))))
            Return xfrm
        End Function

        Private Function Emu(points As Single) As Long
            Return CLng(Math.Round(points * EmuPerPoint))
        End Function

#End Region

#Region "Read"

        Friend Sub Read(fileName As String, pres As Presentation)
            Using zip = ZipFile.OpenRead(fileName)
                Dim presPath = RelTargets(zip, "").Where(Function(t) t.Value.Key = RelBase & "officeDocument").Select(Function(t) t.Value.Value).FirstOrDefault()
                If presPath Is Nothing Then Throw New InvalidDataException("the package has no presentation part.")
                Dim presXml = LoadXml(zip, presPath)
                If presXml Is Nothing Then Throw New InvalidDataException("the presentation part is missing.")
                Dim presRels = RelTargets(zip, presPath)

                Dim size = presXml.Root.Element(P + "sldSz")
                If size IsNot Nothing Then
                    pres.m_SlideWidth = CSng(CLng(size.Attribute("cx")) / EmuPerPoint)
                    pres.m_SlideHeight = CSng(CLng(size.Attribute("cy")) / EmuPerPoint)
                End If
                Dim master = pres.m_Designs(0).SlideMaster
                Dim ids = presXml.Root.Element(P + "sldIdLst")
                If ids Is Nothing Then Return
                For Each sldId In ids.Elements(P + "sldId")
                    Dim target As KeyValuePair(Of String, String) = Nothing
                    If Not presRels.TryGetValue(CStr(sldId.Attribute(R + "id")), target) Then Continue For
                    Dim slideXml = LoadXml(zip, target.Value)
                    If slideXml Is Nothing Then Continue For
                    Dim slideRels = RelTargets(zip, target.Value)
                    Dim sld As New Slide(Nothing) With {.m_Presentation = pres, .m_SlideID = CInt(sldId.Attribute("id"))}
                    sld.m_Name = "Slide" & sld.m_SlideID
                    pres.m_NextSlideId = Math.Max(pres.m_NextSlideId, sld.m_SlideID + 1)

                    Dim layoutName = "Blank"
                    For Each t In slideRels.Values
                        If t.Key = RelBase & "slideLayout" Then
                            Dim layoutXml = LoadXml(zip, t.Value)
                            Dim cSld = If(layoutXml Is Nothing, Nothing, layoutXml.Root.Element(P + "cSld"))
                            If cSld IsNot Nothing AndAlso cSld.Attribute("name") IsNot Nothing Then layoutName = CStr(cSld.Attribute("name"))
                        End If
                    Next
                    ' Layouts are matched to the first design's master by name only. An unknown
                    ' name gets a new, empty custom layout. PowerPoint loads the file's own
                    ' masters and layouts with their placeholders.
                    sld.m_Layout = master.LayoutNamed(layoutName)
                    If sld.m_Layout Is Nothing Then
                        sld.m_Layout = New CustomLayout(master, layoutName)
                        master.m_Layouts.Add(sld.m_Layout)
                    End If

                    Dim tree = slideXml.Root.Element(P + "cSld")?.Element(P + "spTree")
                    If tree IsNot Nothing Then
                        ' Only the direct children of the slide's shape tree are read. A group's
                        ' members are not read as shapes of their own, while PowerPoint exposes
                        ' them through GroupItems.
                        For Each el In tree.Elements()
                            Dim shp = ReadShape(zip, el, slideRels, sld)
                            If shp IsNot Nothing Then
                                sld.m_Shapes.Add(shp)
                                sld.m_NextShapeId = Math.Max(sld.m_NextShapeId, shp.m_Id + 1)
                            End If
                        Next
                    End If
                    pres.m_Slides.Add(sld)
                Next
            End Using
        End Sub

        Private Function ReadShape(zip As ZipArchive, el As XElement, rels As Dictionary(Of String, KeyValuePair(Of String, String)), sld As Slide) As Shape
            Dim type As Integer
            Dim xfrm As XElement
            Select Case el.Name.LocalName
                Case "pic" : type = msoPicture : xfrm = el.Element(P + "spPr")?.Element(A + "xfrm")
                ' A placeholder is an "sp" element, so it is read as an AutoShape here. PowerPoint
                ' reports placeholders with the type msoPlaceholder.
                Case "sp" : type = msoAutoShape : xfrm = el.Element(P + "spPr")?.Element(A + "xfrm")
                Case "cxnSp" : type = msoLine : xfrm = el.Element(P + "spPr")?.Element(A + "xfrm")
                Case "grpSp" : type = msoGroup : xfrm = el.Element(P + "grpSpPr")?.Element(A + "xfrm")
                Case "graphicFrame" : type = msoChart : xfrm = el.Element(P + "xfrm")
                Case Else : Return Nothing
            End Select
            Dim nv = el.Elements().FirstOrDefault(Function(e) e.Name.LocalName.StartsWith("nv"))
            If nv Is Nothing Then Return Nothing
            Dim cNvPr = nv.Element(P + "cNvPr")
            Dim shp As New Shape(Nothing, type) With {.m_Slide = sld}
            If cNvPr IsNot Nothing Then
                shp.m_Id = CInt(If(cNvPr.Attribute("id"), New XAttribute("id", sld.m_NextShapeId)))
                shp.m_Name = CStr(cNvPr.Attribute("name"))
                shp.m_Visible = Not IsTrue(cNvPr.Attribute("hidden"))
            End If
            If type = msoAutoShape AndAlso IsTrue(nv.Element(P + "cNvSpPr")?.Attribute("txBox")) Then shp.m_Type = msoTextBox
            ' A frame whose URI is not the chart one, such as a table, is read as an AutoShape.
            ' PowerPoint gives tables and other frames their own shape types.
            If type = msoChart AndAlso CStr(el.Element(A + "graphic")?.Element(A + "graphicData")?.Attribute("uri")) <> ChartUri Then shp.m_Type = msoAutoShape
            Dim locks = nv.Descendants().FirstOrDefault(Function(e) e.Name.LocalName.EndsWith("Locks"))
            shp.m_LockAspectRatio = If(locks IsNot Nothing, IsTrue(locks.Attribute("noChangeAspect")), type = msoPicture)
            If xfrm IsNot Nothing Then
                shp.m_Rotation = CSng(CLng(If(xfrm.Attribute("rot"), New XAttribute("rot", 0))) / 60000)
                shp.m_HorizontalFlip = IsTrue(xfrm.Attribute("flipH"))
                shp.m_VerticalFlip = IsTrue(xfrm.Attribute("flipV"))
                Dim off = xfrm.Element(A + "off"), ext = xfrm.Element(A + "ext")
                If off IsNot Nothing Then shp.m_Left = Points(off.Attribute("x")) : shp.m_Top = Points(off.Attribute("y"))
                If ext IsNot Nothing Then shp.m_Width = Points(ext.Attribute("cx")) : shp.m_Height = Points(ext.Attribute("cy"))
            End If
            Dim tagsRef = nv.Element(P + "nvPr")?.Element(P + "custDataLst")?.Element(P + "tags")
            Dim target As KeyValuePair(Of String, String) = Nothing
            If tagsRef IsNot Nothing AndAlso rels.TryGetValue(CStr(tagsRef.Attribute(R + "id")), target) Then
                Dim tagsXml = LoadXml(zip, target.Value)
                If tagsXml IsNot Nothing Then
                    For Each tag In tagsXml.Root.Elements(P + "tag")
                        shp.m_Tags.Add(CStr(tag.Attribute("name")), CStr(tag.Attribute("val")))
                    Next
                End If
            End If
            Dim blip = el.Element(P + "blipFill")?.Element(A + "blip")
            If blip IsNot Nothing AndAlso rels.TryGetValue(If(CStr(blip.Attribute(R + "embed")), ""), target) Then
                Dim entry = zip.GetEntry(target.Value)
                If entry IsNot Nothing Then
                    Using stream = entry.Open(), ms As New MemoryStream()
                        stream.CopyTo(ms)
                        shp.m_Image = ms.ToArray()
                    End Using
                End If
            End If
            Return shp
        End Function

        Private Function IsTrue(attr As XAttribute) As Boolean
            Return attr IsNot Nothing AndAlso (attr.Value = "1" OrElse attr.Value = "true")
        End Function

        Private Function Points(attr As XAttribute) As Single
            If attr Is Nothing Then Return 0
            Return CSng(CLng(attr) / EmuPerPoint)
        End Function

        Private Function LoadXml(zip As ZipArchive, path As String) As XDocument
            Dim entry = zip.GetEntry(path)
            If entry Is Nothing Then Return Nothing
            Using stream = entry.Open()
                Return XDocument.Load(stream)
            End Using
        End Function

        ''' <summary>The relationships of a part (""= the package): Id -> (Type, target part path in the package).</summary>
        Private Function RelTargets(zip As ZipArchive, partPath As String) As Dictionary(Of String, KeyValuePair(Of String, String))
            Dim folder = If(partPath.Contains("/"), partPath.Substring(0, partPath.LastIndexOf("/"c)), "")
            Dim relsPath = If(partPath = "", "_rels/.rels", folder & If(folder = "", "", "/") & "_rels/" & partPath.Substring(partPath.LastIndexOf("/"c) + 1) & ".rels")
            Dim result As New Dictionary(Of String, KeyValuePair(Of String, String))
            Dim doc = LoadXml(zip, relsPath)
            If doc Is Nothing Then Return result
            For Each rel In doc.Root.Elements(PR + "Relationship")
                If CStr(rel.Attribute("TargetMode")) = "External" Then Continue For
                result(CStr(rel.Attribute("Id"))) = New KeyValuePair(Of String, String)(CStr(rel.Attribute("Type")), Resolve(folder, CStr(rel.Attribute("Target"))))
            Next
            Return result
        End Function

        Private Function Resolve(folder As String, target As String) As String
            Dim segments As New List(Of String)
            If Not target.StartsWith("/") AndAlso folder <> "" Then segments.AddRange(folder.Split("/"c))
            For Each seg In target.TrimStart("/"c).Split("/"c)
                If seg = ".." Then
                    If segments.Count > 0 Then segments.RemoveAt(segments.Count - 1)
                ElseIf seg <> "." AndAlso seg <> "" Then
                    segments.Add(seg)
                End If
            Next
            Return String.Join("/", segments)
        End Function

#End Region

    End Module

End Namespace
