' Stand-in for the drawing part of an .xlsx file: the shapes of the sheets (which ClosedXML does not model) are
' written with the workbook and read back when it is opened. A picture goes into the file as a ClosedXML picture;
' what ClosedXML has no model for (autoshapes, text boxes, lines, and each shape's name, place, text and formats)
' goes into a very hidden sheet "StandIn_Shapes" of the file, taken out again when the file is read. Pictures of a
' file made elsewhere come in as picture shapes. Charts are not kept in the file.
Imports ClosedXML.Excel
Imports Core = Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>A memory stream that stays readable after the package written into it closes it.</summary>
    Friend NotInheritable Class FileBuffer
        Inherits IO.MemoryStream

        Protected Overrides Sub Dispose(disposing As Boolean)
        End Sub
    End Class

    Partial Public Class _Workbook
        Private Const ShapeStoreSheet As String = "StandIn_Shapes"

        ' the columns of a row of the store sheet
        Private Enum StoreCol
            Sheet = 1
            Name
            Type
            AutoShapeType
            Left
            Top
            Width
            Height
            Text
            AltText
            Visible
            Rotation
            FillFore
            FillBack
            FillVisible
            FillTransparency
            LineFore
            LineVisible
            LineWeight
            LineDash
            Placement
            Last = Placement
        End Enum

        ''' <summary>Reads and removes the store sheet of a file: one array of cell texts per shape.</summary>
        Friend Shared Function TakeShapeStore(x As XLWorkbook) As List(Of Object())
            Dim rows As New List(Of Object())
            Dim store As IXLWorksheet = Nothing
            If Not x.TryGetWorksheet(ShapeStoreSheet, store) Then Return rows
            Dim last = store.LastRowUsed()
            For r = 1 To If(last Is Nothing, 0, last.RowNumber())
                Dim row(StoreCol.Last) As Object
                For c = 1 To StoreCol.Last
                    row(c) = FromXL(store.Cell(r, c).Value, False)
                Next
                rows.Add(row)
            Next
            store.Delete()
            Return rows
        End Function

        ''' <summary>Makes the shapes of the stored rows, and picture shapes of the file's other pictures.</summary>
        Friend Sub RestoreShapes(rows As List(Of Object()))
            For Each ws In m_Sheets
                Dim pictures = ws.XL.Pictures.ToList()
                For Each row In rows.Where(Function(x) String.Equals(CStr(x(StoreCol.Sheet)), ws.Name, StringComparison.OrdinalIgnoreCase))
                    Dim type = CType(CInt(row(StoreCol.Type)), Core.MsoShapeType)
                    Dim sh = ws.m_Shapes.Add(type, "Shape", CSng(row(StoreCol.Left)), CSng(row(StoreCol.Top)), CSng(row(StoreCol.Width)), CSng(row(StoreCol.Height)))
                    sh.Name = CStr(row(StoreCol.Name))
                    sh.AutoShapeType = CType(CInt(row(StoreCol.AutoShapeType)), Core.MsoAutoShapeType)
                    sh.Text = If(CStr(row(StoreCol.Text)), "")
                    sh.AlternativeText = If(CStr(row(StoreCol.AltText)), "")
                    sh.Visible = CType(CInt(row(StoreCol.Visible)), Core.MsoTriState)
                    sh.Rotation = CSng(row(StoreCol.Rotation))
                    sh.Fill.ForeColor.RGB = CInt(row(StoreCol.FillFore))
                    sh.Fill.BackColor.RGB = CInt(row(StoreCol.FillBack))
                    sh.Fill.Visible = CType(CInt(row(StoreCol.FillVisible)), Core.MsoTriState)
                    sh.Fill.Transparency = CSng(row(StoreCol.FillTransparency))
                    sh.Line.ForeColor.RGB = CInt(row(StoreCol.LineFore))
                    sh.Line.Visible = CType(CInt(row(StoreCol.LineVisible)), Core.MsoTriState)
                    sh.Line.Weight = CSng(row(StoreCol.LineWeight))
                    sh.Line.DashStyle = CType(CInt(row(StoreCol.LineDash)), Core.MsoLineDashStyle)
                    sh.Placement = CType(CInt(row(StoreCol.Placement)), XlPlacement)
                    Dim pic = pictures.FirstOrDefault(Function(p) p.Name = sh.Name)
                    If pic IsNot Nothing Then
                        sh.Image = ImageOf(pic)
                        pictures.Remove(pic)
                    End If
                Next
                ' pictures of a file made elsewhere (in a file of the stand-in, the others are of deleted shapes)
                If rows.Count > 0 Then Continue For
                For Each pic In pictures
                    Dim at = New Range(ws, New XlArea(pic.TopLeftCell.Address.RowNumber, pic.TopLeftCell.Address.ColumnNumber, pic.TopLeftCell.Address.RowNumber, pic.TopLeftCell.Address.ColumnNumber))
                    Dim offset = pic.GetOffset(Drawings.XLMarkerPosition.TopLeft)
                    Dim sh = ws.m_Shapes.Add(Core.MsoShapeType.msoPicture, "Picture", CSng(CDbl(at.Left) + offset.X * 0.75), CSng(CDbl(at.Top) + offset.Y * 0.75), pic.Width * 0.75F, pic.Height * 0.75F)
                    sh.Name = pic.Name
                    sh.Image = ImageOf(pic)
                Next
            Next
        End Sub

        Private Shared Function ImageOf(pic As Drawings.IXLPicture) As System.Drawing.Image
            Try
                Using img = System.Drawing.Image.FromStream(pic.ImageStream)
                    Return New System.Drawing.Bitmap(img)
                End Using
            Catch ex As Exception When Not TypeOf ex Is OutOfMemoryException
                Return Nothing ' an image format this machine can't read
            End Try
        End Function

        ''' <summary>The file (written to a stream) with the shapes added: ClosedXML mis-writes a picture added after one
        ''' was deleted in the same workbook, so they go into a fresh load of the file, never into this workbook's model.</summary>
        Friend Function WithShapes(file As IO.MemoryStream) As IO.MemoryStream
            If Not m_Sheets.Any(Function(w) w.m_Shapes.List.Any(Function(s) s.m_Chart Is Nothing)) Then Return file
            file.Position = 0
            Using x As New XLWorkbook(file)
                Dim store = x.AddWorksheet(ShapeStoreSheet)
                Dim r = 0
                For Each ws In m_Sheets
                    Dim target = x.Worksheet(ws.Name)
                    For Each sh In ws.m_Shapes.List.Where(Function(s) s.m_Chart Is Nothing)
                        r += 1
                        Dim values As Object() = {ws.Name, sh.Name, CInt(sh.Type), CInt(sh.AutoShapeType), sh.Left, sh.Top, sh.Width, sh.Height, sh.Text, sh.AlternativeText,
                            CInt(sh.Visible), sh.Rotation, sh.Fill.ForeColor.RGB, sh.Fill.BackColor.RGB, CInt(sh.Fill.Visible), sh.Fill.Transparency,
                            sh.Line.ForeColor.RGB, CInt(sh.Line.Visible), sh.Line.Weight, CInt(sh.Line.DashStyle), CInt(sh.Placement)}
                        For c = 1 To values.Length
                            Dim v = values(c - 1)
                            If TypeOf v Is String Then store.Cell(r, c).Value = CStr(v) Else store.Cell(r, c).Value = Convert.ToDouble(v)
                        Next
                        If sh.Image IsNot Nothing AndAlso target.Pictures.Contains(sh.Name) Then
                            ' kept from the file this workbook was read from (ClosedXML can't delete a picture it read)
                            Dim pic = target.Picture(sh.Name)
                            pic.MoveTo(CInt(sh.Left / 0.75F), CInt(sh.Top / 0.75F))
                            pic.WithSize(Math.Max(1, CInt(sh.Width / 0.75F)), Math.Max(1, CInt(sh.Height / 0.75F)))
                        ElseIf sh.Image IsNot Nothing Then
                            Using ms As New IO.MemoryStream()
                                sh.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                                ms.Position = 0
                                Dim pic = target.AddPicture(ms, Drawings.XLPictureFormat.Png, sh.Name).WithPlacement(Drawings.XLPicturePlacement.FreeFloating)
                                pic.MoveTo(CInt(sh.Left / 0.75F), CInt(sh.Top / 0.75F))
                                pic.WithSize(Math.Max(1, CInt(sh.Width / 0.75F)), Math.Max(1, CInt(sh.Height / 0.75F)))
                            End Using
                        End If
                    Next
                Next
                store.Visibility = XLWorksheetVisibility.VeryHidden
                Dim res As New FileBuffer()
                x.SaveAs(res)
                Return res
            End Using
        End Function
    End Class

End Namespace
