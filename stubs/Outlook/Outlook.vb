' Stand-in for Microsoft.Office.Interop.Outlook (Outlook's Application, MailItem, Attachments, Attachment,
' Inspector and OlItemType). No Outlook runs here, so nothing leaves the machine: MailItem.Display and
' MailItem.Send write the mail as a MIME .eml file into the folder Path.GetTempPath()/PelreZoOutbox (or
' the folder named by the environment variable PELREZO_OUTBOX), one file per mail item, where a test or a
' reader finds it. A displayed mail is a draft (header "X-Unsent: 1", as mail programs open drafts); Send
' rewrites the same file without it, and the item can no longer be used, as after Outlook's Send.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class _Application

        Private ReadOnly m_COMAddIns As New Microsoft.Office.Core.COMAddIns()

        ''' <summary>The add-ins loaded in this Outlook.</summary>
        Public ReadOnly Property COMAddIns As Microsoft.Office.Core.COMAddIns
            Get
                Return m_COMAddIns
            End Get
        End Property

        ''' <summary>A new, empty item of the given type (mail items only here).</summary>
        Public Function CreateItem(ItemType As OlItemType) As Object
            If ItemType <> OlItemType.olMailItem Then Throw New COMException("CreateItem : this stand-in makes mail items only (type " & CInt(ItemType) & ").")
            Return New MailItem()
        End Function

    End Class

    <ProgId("Outlook.Application")>
    Public Class Application
        Inherits _Application
    End Class

    Public Class MailItem

        Private m_To As String = ""
        Private m_Subject As String = ""
        Private m_Body As String = ""
        Private m_CC As String = ""
        Private m_HTMLBody As String = ""
        Private ReadOnly m_Attachments As New Attachments()
        Private m_Sent As Boolean
        Private m_FileName As String

        Public Property [To] As String
            Get
                CheckNotSent()
                Return m_To
            End Get
            Set(value As String)
                CheckNotSent()
                m_To = If(value, "")
            End Set
        End Property

        Public Property Subject As String
            Get
                CheckNotSent()
                Return m_Subject
            End Get
            Set(value As String)
                CheckNotSent()
                m_Subject = If(value, "")
            End Set
        End Property

        Public Property Body As String
            Get
                CheckNotSent()
                Return m_Body
            End Get
            Set(value As String)
                CheckNotSent()
                m_Body = If(value, "")
            End Set
        End Property

        Public Property CC As String
            Get
                CheckNotSent()
                Return m_CC
            End Get
            Set(value As String)
                CheckNotSent()
                m_CC = If(value, "")
            End Set
        End Property

        ''' <summary>The body as HTML; when set, the mail carries it beside the plain text body.</summary>
        Public Property HTMLBody As String
            Get
                CheckNotSent()
                Return m_HTMLBody
            End Get
            Set(value As String)
                CheckNotSent()
                m_HTMLBody = If(value, "")
            End Set
        End Property

        Public ReadOnly Property Attachments As Attachments
            Get
                CheckNotSent()
                Return m_Attachments
            End Get
        End Property

        ''' <summary>True once the mail was sent.</summary>
        Public ReadOnly Property Sent As Boolean
            Get
                Return m_Sent
            End Get
        End Property

        ''' <summary>Shows the mail to the user: here it is written to the outbox folder as a draft .eml.</summary>
        Public Sub Display(Optional Modal As Object = Nothing)
            CheckNotSent()
            WriteFile(draft:=True)
        End Sub

        ''' <summary>Sends the mail: here it is written to the outbox folder as a finished .eml.</summary>
        Public Sub Send()
            CheckNotSent()
            If m_To.Trim() = "" Then Throw New COMException("Outlook does not recognize one or more names.")
            WriteFile(draft:=False)
            m_Sent = True
        End Sub

        Private Sub CheckNotSent()
            If m_Sent Then Throw New COMException("The item has been moved or deleted.")
        End Sub

        Friend Shared Function OutboxFolder() As String
            Dim folder = Environment.GetEnvironmentVariable("PELREZO_OUTBOX")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "PelreZoOutbox")
            Return folder
        End Function

        Private Sub WriteFile(draft As Boolean)
            If m_FileName Is Nothing Then
                Dim folder = OutboxFolder()
                Directory.CreateDirectory(folder)
                m_FileName = Path.Combine(folder, Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".eml")
            End If
            File.WriteAllText(m_FileName, Compose(draft), New UTF8Encoding(False))
        End Sub

        ''' <summary>The mail as MIME: plain text body, each attachment base64-encoded.</summary>
        Private Function Compose(draft As Boolean) As String
            Dim sb As New StringBuilder()
            Dim nl = vbCrLf
            If draft Then sb.Append("X-Unsent: 1").Append(nl)
            sb.Append("To: ").Append(HeaderText(m_To)).Append(nl)
            If m_CC <> "" Then sb.Append("Cc: ").Append(HeaderText(m_CC)).Append(nl)
            sb.Append("Subject: ").Append(HeaderText(m_Subject)).Append(nl)
            sb.Append("Date: ").Append(Date.Now.ToString("ddd, dd MMM yyyy HH:mm:ss ", Globalization.CultureInfo.InvariantCulture)).Append(Date.Now.ToString("zzz").Replace(":", "")).Append(nl)
            sb.Append("MIME-Version: 1.0").Append(nl)
            Dim textPart = "Content-Type: text/plain; charset=utf-8" & nl & "Content-Transfer-Encoding: base64" & nl & nl & Base64Lines(Encoding.UTF8.GetBytes(m_Body)) & nl
            If m_HTMLBody <> "" Then
                Dim alternative = "=_PelreZo_alt_" & Guid.NewGuid().ToString("N")
                textPart = "Content-Type: multipart/alternative; boundary=""" & alternative & """" & nl & nl &
                    "--" & alternative & nl & textPart &
                    "--" & alternative & nl & "Content-Type: text/html; charset=utf-8" & nl & "Content-Transfer-Encoding: base64" & nl & nl & Base64Lines(Encoding.UTF8.GetBytes(m_HTMLBody)) & nl &
                    "--" & alternative & "--" & nl
            End If
            If m_Attachments.m_Items.Count = 0 Then
                sb.Append(textPart)
                Return sb.ToString()
            End If
            Dim boundary = "=_PelreZo_" & Guid.NewGuid().ToString("N")
            sb.Append("Content-Type: multipart/mixed; boundary=""").Append(boundary).Append("""").Append(nl).Append(nl)
            sb.Append("--").Append(boundary).Append(nl).Append(textPart)
            For Each att In m_Attachments.m_Items
                sb.Append("--").Append(boundary).Append(nl)
                sb.Append("Content-Type: application/octet-stream; name=""").Append(HeaderText(att.DisplayName)).Append("""").Append(nl)
                sb.Append("Content-Transfer-Encoding: base64").Append(nl)
                sb.Append("Content-Disposition: attachment; filename=""").Append(HeaderText(att.FileName)).Append("""").Append(nl).Append(nl)
                sb.Append(Base64Lines(att.m_Content)).Append(nl)
            Next
            sb.Append("--").Append(boundary).Append("--").Append(nl)
            Return sb.ToString()
        End Function

        ''' <summary>ASCII text as it is; anything else as an RFC 2047 encoded word.</summary>
        Private Shared Function HeaderText(text As String) As String
            If text.All(Function(c) AscW(c) >= 32 AndAlso AscW(c) < 127) Then Return text
            Return "=?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(text)) & "?="
        End Function

        Private Shared Function Base64Lines(bytes As Byte()) As String
            Dim text = Convert.ToBase64String(bytes)
            Dim sb As New StringBuilder()
            For i = 0 To text.Length - 1 Step 76
                sb.Append(text, i, Math.Min(76, text.Length - i)).Append(vbCrLf)
            Next
            Return sb.ToString()
        End Function

    End Class

    Public Class Attachments
        Implements IEnumerable

        Friend ReadOnly m_Items As New List(Of Attachment)

        Friend Sub New()
        End Sub

        ''' <summary>Attaches a copy of the file Source as it is now (DisplayName: the name shown; default the file name).</summary>
        Public Function Add(Source As Object, Optional Type As Object = Nothing, Optional Position As Object = Nothing, Optional DisplayName As Object = Nothing) As Attachment
            Dim fileName = TryCast(Source, String)
            If fileName Is Nothing OrElse Not File.Exists(fileName) Then
                Throw New COMException("Cannot find this file. Verify the path and file name are correct.")
            End If
            ' Outlook runs on Windows, where "\" and "/" both end a folder name.
            Dim name = fileName.Substring(Math.Max(fileName.LastIndexOf("/"c), fileName.LastIndexOf("\"c)) + 1)
            Dim shownName = If(TypeOf DisplayName Is String AndAlso CStr(DisplayName) <> "", CStr(DisplayName), name)
            Dim att As New Attachment(name, shownName, File.ReadAllBytes(fileName))
            m_Items.Add(att)
            Return att
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

    End Class

    Public Class Attachment

        Friend ReadOnly m_Content As Byte()

        Friend Sub New(fileName As String, displayName As String, content As Byte())
            Me.FileName = fileName
            Me.DisplayName = displayName
            m_Content = content
        End Sub

        Public ReadOnly Property FileName As String

        Public Property DisplayName As String

        Public ReadOnly Property Size As Integer
            Get
                Return m_Content.Length
            End Get
        End Property

    End Class

    ''' <summary>The window a mail item shows in; nothing is shown here.</summary>
    Public Class Inspector
    End Class

End Namespace
