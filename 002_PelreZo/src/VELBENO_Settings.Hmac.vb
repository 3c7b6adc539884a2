' Signs and checks the Settings section of an XML file with HMAC-SHA256, keyed by
' VELBENO_Language.SETmac. GenerateHMAC replaces any Signature element under Root with a fresh
' Base64 digest and rewrites the file. ValidateHMAC recomputes the digest the same way and
' compares it with the stored text. Both must hash identical text, so they share whitespace
' preservation and line-ending normalization.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.Windows

Partial Public Class VELBENO_Settings

#Region " HMAC "

    Private Shared Sub GenerateHMAC(xmlPath As String)

        Dim doc As New System.Xml.XmlDocument

        ' Keeping whitespace makes Settings' OuterXml, and so the hash, identical when the file is
        ' loaded again for validation.
        doc.PreserveWhitespace = True
        doc.Load(xmlPath)   ' XML's path

        Dim settingsNode As System.Xml.XmlNode = doc.SelectSingleNode("/Root/Settings")
        If settingsNode Is Nothing Then
            Throw New Exception("Missing <Settings> node.")
        End If

        Dim signatureNode As System.Xml.XmlNode = doc.SelectSingleNode("/Root/Signature")
        If Not signatureNode Is Nothing Then
            ' Removing the old Signature avoids duplicates; Signature is a sibling of Settings, so
            ' the hashed text is unaffected.
            doc.DocumentElement.RemoveChild(signatureNode)
        End If

        ' CR and CRLF become LF, so a file whose line endings changed still produces the same
        ' digest.
        Dim hmac As String = ComputeHMAC(settingsNode.OuterXml.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf), VELBENO_Language.SETmac)

        signatureNode = doc.CreateElement("Signature")
        signatureNode.InnerText = hmac
        doc.DocumentElement.AppendChild(signatureNode)

        '☝️🧠 Now we save the document with "proper format".
        ' Work around Xml.XmlDocument's infamous design
        Dim settings As New System.Xml.XmlWriterSettings With {
            .Indent = False,
            .NewLineHandling = System.Xml.NewLineHandling.None,
            .Encoding = New UTF8Encoding(False),
            .OmitXmlDeclaration = False
        }

        ' No indenting and no newline rewriting keep Settings' text unchanged on disk.
        Using writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(xmlPath, settings)
            doc.Save(writer)
        End Using

    End Sub

    Private Shared Function ComputeHMAC(data As String, secretKey As String) As String

        Dim keyBytes = Encoding.UTF8.GetBytes(secretKey)
        Dim dataBytes = Encoding.UTF8.GetBytes(data)

        Using hmac As New HMACSHA256(keyBytes)
            Dim hash As Byte() = hmac.ComputeHash(dataBytes)

            ' A 32-byte SHA-256 digest becomes a 44-character Base64 string.
            Return Convert.ToBase64String(hash)
        End Using

    End Function

    Public Shared Function ValidateHMAC(xmlPath As String) As Boolean

        Dim doc As New System.Xml.XmlDocument() With {.PreserveWhitespace = True}

        doc.Load(xmlPath)   ' XML's path

        Dim settingsNode As System.Xml.XmlNode = doc.SelectSingleNode("/Root/Settings")
        Dim signatureNode As System.Xml.XmlNode = doc.SelectSingleNode("/Root/Signature")

        ' Missing nodes throw instead of returning False, so callers must handle exceptions.
        If settingsNode Is Nothing OrElse signatureNode Is Nothing Then
            Throw New Exception("Missing <Settings> or <Signature> node.")
        End If

        doc.DocumentElement.RemoveChild(signatureNode)

        Dim computedHMAC As String = ComputeHMAC(settingsNode.OuterXml.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf), VELBENO_Language.SETmac)
        ' Trim tolerates surrounding whitespace; any other difference yields False.
        Dim actualHMAC As String = signatureNode.InnerText.Trim()

        Return computedHMAC = actualHMAC

    End Function

#End Region

End Class
