' Stand-in for the Windows clipboard as Office applications share it: what Copy / CopyPicture put there
' (a range, a chart, a shape or a picture of one) and what Paste in Excel or PowerPoint takes back.
' There is no COM clipboard format here, so the stand-ins hand each other the object itself.
Namespace Microsoft.Office.Core

    Public NotInheritable Class OfficeClipboard
        Private Sub New()
        End Sub

        ''' <summary>The object copied (an Excel Range, Chart, Shape..., a PowerPoint Shape or Slide...).</summary>
        Public Shared Property Content As Object

        ''' <summary>True when Content was copied as a picture (CopyPicture), False for a plain Copy.</summary>
        Public Shared Property AsPicture As Boolean

        ''' <summary>An image of the content where the copier made one (a blank picture of its size otherwise).</summary>
        Public Shared Property Image As System.Drawing.Image

        Public Shared Sub SetContent(content As Object, asPicture As Boolean, Optional image As System.Drawing.Image = Nothing)
            OfficeClipboard.Content = content
            OfficeClipboard.AsPicture = asPicture
            OfficeClipboard.Image = image
        End Sub

        Public Shared Sub Clear()
            SetContent(Nothing, False, Nothing)
        End Sub
    End Class

End Namespace
