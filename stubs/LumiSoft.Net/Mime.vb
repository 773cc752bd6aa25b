' Stand-in for LumiSoft.Net.Mime (Mime, MimeEntity, AddressList, MailboxAddress): builds and parses messages with MimeKit.
Imports System.IO

Namespace LumiSoft.Net.Mime

    Public Enum MediaType_enum
        NotSpecified = 0
        Text_plain
        Text_html
        Multipart_mixed
        Application_octet_stream
    End Enum

    Public Enum ContentTransferEncoding_enum
        NotSpecified = 0
        QuotedPrintable
        Base64
    End Enum

    Public Enum ContentDisposition_enum
        NotSpecified = 0
        Attachment
        Inline
    End Enum

    Public Class MailboxAddress
        Friend Text As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal emailAddress As String)
            Text = emailAddress
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class AddressList
        Friend Items As New List(Of MailboxAddress)

        Public Sub Add(ByVal address As MailboxAddress)
            Items.Add(address)
        End Sub

        Public Function ToAddressListString() As String
            Return String.Join(", ", Items.Select(Function(a) a.Text))
        End Function

        Friend Shared Function FromKit(ByVal l As MimeKit.InternetAddressList) As AddressList
            Dim r As New AddressList
            For Each a In l
                r.Add(New MailboxAddress(a.ToString()))
            Next
            Return r
        End Function
    End Class

    Public Class MimeEntityCollection
        Inherits List(Of MimeEntity)

        Public Overloads Function Add() As MimeEntity
            Dim e As New MimeEntity
            Add(e)
            Return e
        End Function
    End Class

    Public Class MimeEntity
        Public Property From As AddressList
        Public Property [To] As AddressList
        Public Property Cc As AddressList
        Public Property Bcc As AddressList
        Public Property Subject As String
        Public Property [Date] As DateTime = DateTime.Now
        Public Property ContentType As MediaType_enum
        Public Property ContentTransferEncoding As ContentTransferEncoding_enum
        Public Property ContentDisposition As ContentDisposition_enum
        Public Property ContentDisposition_FileName As String
        Public Property Data As Byte() = New Byte() {}
        Public ReadOnly Property ChildEntities As New MimeEntityCollection

        Public Property DataText As String
            Get
                Return Text.Encoding.UTF8.GetString(Data)
            End Get
            Set(ByVal value As String)
                Data = Text.Encoding.UTF8.GetBytes(If(value, ""))
            End Set
        End Property

        Public Sub DataFromFile(ByVal fileName As String)
            Data = File.ReadAllBytes(fileName)
        End Sub

        Friend Function ToKit() As MimeKit.MimeEntity
            Dim t = ContentType
            If t = MediaType_enum.NotSpecified Then t = If(ChildEntities.Count > 0, MediaType_enum.Multipart_mixed, MediaType_enum.Text_plain)
            If t = MediaType_enum.Multipart_mixed Then
                Dim m As New MimeKit.Multipart("mixed")
                For Each c In ChildEntities
                    m.Add(c.ToKit())
                Next
                Return m
            End If
            Dim p As MimeKit.MimePart
            Select Case t
                Case MediaType_enum.Text_plain : p = New MimeKit.TextPart("plain")
                Case MediaType_enum.Text_html : p = New MimeKit.TextPart("html")
                Case Else : p = New MimeKit.MimePart("application", "octet-stream")
            End Select
            If TypeOf p Is MimeKit.TextPart Then p.ContentType.Charset = "utf-8"
            p.Content = New MimeKit.MimeContent(New MemoryStream(Data))
            If ContentTransferEncoding = ContentTransferEncoding_enum.QuotedPrintable Then p.ContentTransferEncoding = MimeKit.ContentEncoding.QuotedPrintable
            If ContentTransferEncoding = ContentTransferEncoding_enum.Base64 Then p.ContentTransferEncoding = MimeKit.ContentEncoding.Base64
            If ContentDisposition <> ContentDisposition_enum.NotSpecified Then
                p.ContentDisposition = New MimeKit.ContentDisposition(If(ContentDisposition = ContentDisposition_enum.Attachment, "attachment", "inline"))
            End If
            If ContentDisposition_FileName IsNot Nothing Then p.FileName = ContentDisposition_FileName
            Return p
        End Function

        Friend Shared Function FromKit(ByVal k As MimeKit.MimeEntity) As MimeEntity
            Dim e As New MimeEntity
            Select Case k.ContentType.MimeType.ToLowerInvariant()
                Case "text/plain" : e.ContentType = MediaType_enum.Text_plain
                Case "text/html" : e.ContentType = MediaType_enum.Text_html
                Case Else : e.ContentType = If(TypeOf k Is MimeKit.Multipart, MediaType_enum.Multipart_mixed, MediaType_enum.Application_octet_stream)
            End Select
            If k.ContentDisposition IsNot Nothing Then
                e.ContentDisposition = If(k.ContentDisposition.IsAttachment, ContentDisposition_enum.Attachment, ContentDisposition_enum.Inline)
                e.ContentDisposition_FileName = k.ContentDisposition.FileName
            End If
            Dim ms As New MemoryStream
            If TypeOf k Is MimeKit.Multipart Then
                For Each c In DirectCast(k, MimeKit.Multipart)
                    e.ChildEntities.Add(FromKit(c))
                Next
            ElseIf TypeOf k Is MimeKit.MimePart Then
                Dim p = DirectCast(k, MimeKit.MimePart)
                If p.FileName IsNot Nothing Then e.ContentDisposition_FileName = p.FileName
                If p.ContentTransferEncoding = MimeKit.ContentEncoding.Base64 Then e.ContentTransferEncoding = ContentTransferEncoding_enum.Base64
                If p.ContentTransferEncoding = MimeKit.ContentEncoding.QuotedPrintable Then e.ContentTransferEncoding = ContentTransferEncoding_enum.QuotedPrintable
                If TypeOf p Is MimeKit.TextPart Then
                    e.DataText = DirectCast(p, MimeKit.TextPart).Text
                ElseIf p.Content IsNot Nothing Then
                    p.Content.DecodeTo(ms)
                    e.Data = ms.ToArray()
                End If
            ElseIf TypeOf k Is MimeKit.MessagePart Then
                DirectCast(k, MimeKit.MessagePart).Message.WriteTo(ms)
                e.Data = ms.ToArray()
            End If
            Return e
        End Function
    End Class

    Public Class Mime
        Public ReadOnly Property MainEntity As New MimeEntity
        Private parsed As MimeKit.MimeMessage

        Public Shared Function Parse(ByVal data As Byte()) As Mime
            Dim k = MimeKit.MimeMessage.Load(New MemoryStream(data))
            Dim m As New Mime With {.parsed = k}
            Dim h = k.Headers, e = m.MainEntity
            e.From = AddressList.FromKit(k.From)
            e.To = AddressList.FromKit(k.To)
            If h.Contains(MimeKit.HeaderId.Cc) Then e.Cc = AddressList.FromKit(k.Cc)
            If h.Contains(MimeKit.HeaderId.Bcc) Then e.Bcc = AddressList.FromKit(k.Bcc)
            e.Subject = k.Subject
            e.Date = If(h.Contains(MimeKit.HeaderId.Date), k.Date.LocalDateTime, DateTime.MinValue)
            If k.Body IsNot Nothing Then
                Dim b = MimeEntity.FromKit(k.Body)
                e.ContentType = b.ContentType : e.ContentTransferEncoding = b.ContentTransferEncoding
                e.ContentDisposition = b.ContentDisposition : e.ContentDisposition_FileName = b.ContentDisposition_FileName
                e.Data = b.Data : e.ChildEntities.AddRange(b.ChildEntities)
            End If
            Return m
        End Function

        Private Function Kit() As MimeKit.MimeMessage
            If parsed IsNot Nothing Then Return parsed
            Dim k As New MimeKit.MimeMessage, e = MainEntity
            Put(k, MimeKit.HeaderId.From, e.From) : Put(k, MimeKit.HeaderId.To, e.To)
            Put(k, MimeKit.HeaderId.Cc, e.Cc) : Put(k, MimeKit.HeaderId.Bcc, e.Bcc)
            If e.Subject IsNot Nothing Then k.Subject = e.Subject
            k.Date = e.Date
            k.Body = e.ToKit()
            Return k
        End Function

        ' Written as given, so an entry that is not an address ("Your Name" in the account test) still goes out.
        Private Shared Sub Put(ByVal k As MimeKit.MimeMessage, ByVal id As MimeKit.HeaderId, ByVal l As AddressList)
            If l IsNot Nothing AndAlso l.Items.Count > 0 Then k.Headers.Replace(id, l.ToAddressListString())
        End Sub

        Public Function ToByteData() As Byte()
            Dim ms As New MemoryStream
            Kit().WriteTo(ms)
            Return ms.ToArray()
        End Function

        Public ReadOnly Property BodyText As String
            Get
                Return Kit().TextBody
            End Get
        End Property

        Public ReadOnly Property BodyHtml As String
            Get
                Return Kit().HtmlBody
            End Get
        End Property

        Public ReadOnly Property Attachments As MimeEntity()
            Get
                Return Kit().Attachments.Select(Function(a) MimeEntity.FromKit(a)).ToArray()
            End Get
        End Property
    End Class

End Namespace
