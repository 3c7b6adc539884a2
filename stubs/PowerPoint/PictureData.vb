' Part of the stand-in for Microsoft.Office.Interop.PowerPoint: the picture handling behind AddPicture,
' Paste and Export (System.Drawing reads image files and writes the exported pictures).
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace Microsoft.Office.Interop.PowerPoint

    Friend Module PictureData

        ''' <summary>Points at 96 dpi, PowerPoint's export resolution.</summary>
        Friend Function PointsToPixels(points As Single) As Integer
            Return Math.Max(1, CInt(Math.Round(points * 96 / 72)))
        End Function

        ''' <summary>An image detached from its bytes (GDI+ keeps reading the stream otherwise).</summary>
        Friend Function Load(bytes As Byte()) As Image
            Using ms As New MemoryStream(bytes)
                Using img = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Using
        End Function

        ''' <summary>The picture's size in points, from its pixels and resolution (96 dpi when it names none).</summary>
        Friend Function SizeInPoints(bytes As Byte()) As SizeF
            Using ms As New MemoryStream(bytes)
                Using img = Image.FromStream(ms)
                    Dim dpiX = If(img.HorizontalResolution > 1, img.HorizontalResolution, 96)
                    Dim dpiY = If(img.VerticalResolution > 1, img.VerticalResolution, 96)
                    Return New SizeF(img.Width * 72 / dpiX, img.Height * 72 / dpiY)
                End Using
            End Using
        End Function

        ''' <summary>The bytes of a picture on the clipboard (an Image, or the bytes of an image file); Nothing for anything else.</summary>
        Friend Function FromClipboard(content As Object) As Byte()
            Dim img = TryCast(content, Image)
            If img IsNot Nothing Then
                Using ms As New MemoryStream()
                    img.Save(ms, ImageFormat.Png)
                    Return ms.ToArray()
                End Using
            End If
            Dim bytes = TryCast(content, Byte())
            If bytes Is Nothing Then Return Nothing
            Try
                SizeInPoints(bytes)
            Catch ex As ArgumentException
                Return Nothing
            End Try
            Return bytes
        End Function

        ''' <summary>Writes the picture in the format a filter name such as "PNG", "JPG", "GIF" or "BMP" names.</summary>
        Friend Sub Save(bmp As Bitmap, fileName As String, filterName As String)
            Dim format As ImageFormat
            Select Case If(filterName, "").Trim("."c).ToUpperInvariant()
                Case "PNG" : format = ImageFormat.Png
                Case "JPG", "JPEG" : format = ImageFormat.Jpeg
                Case "GIF" : format = ImageFormat.Gif
                Case "BMP" : format = ImageFormat.Bmp
                Case Else
                    Throw New System.Runtime.InteropServices.COMException("Export : unknown graphic filter " & filterName & ".")
            End Select
            bmp.Save(fileName, format)
        End Sub

        ''' <summary>The file extension of an image's bytes, from its signature.</summary>
        Friend Function Extension(bytes As Byte()) As String
            If bytes.Length >= 4 AndAlso bytes(0) = &H89 AndAlso bytes(1) = &H50 Then Return "png"
            If bytes.Length >= 2 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HD8 Then Return "jpeg"
            If bytes.Length >= 3 AndAlso bytes(0) = &H47 AndAlso bytes(1) = &H49 Then Return "gif"
            If bytes.Length >= 2 AndAlso bytes(0) = &H42 AndAlso bytes(1) = &H4D Then Return "bmp"
            If bytes.Length >= 4 AndAlso bytes(0) = &HD7 AndAlso bytes(1) = &HCD Then Return "wmf"
            If bytes.Length >= 44 AndAlso bytes(40) = &H20 AndAlso bytes(41) = &H45 Then Return "emf"
            Return "png"
        End Function

    End Module

End Namespace
