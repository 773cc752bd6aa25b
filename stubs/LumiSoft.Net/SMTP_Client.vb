' Stand-in for LumiSoft.Net.SMTP.Client.SMTP_Client: sends through MailKit, via a smart host or straight to each domain's MX (DnsClient).
Imports System.IO
Imports System.Net
Imports DnsClient
Imports MailKit.Net.Smtp
Imports MailKit.Security

Namespace LumiSoft.Net.SMTP.Client

    Public Class SMTP_Client
        Public Property SmartHost As String
        Public Property UseSmartHost As Boolean
        Public Property Port As Integer = 25
        Public Property Username As String
        Public Property Password As String
        Public Property DnsServers As String()

        ' Never throws: True when every recipient was accepted.
        Public Function Send(ByVal recipients As String(), ByVal from As String, ByVal message As Stream) As Boolean
            Try
                Dim msg = MimeKit.MimeMessage.Load(message)
                Dim rcpts = recipients.Where(Function(s) s IsNot Nothing AndAlso s.Trim() <> "").Select(Function(s) Mailbox(s)).ToList()
                If rcpts.Count = 0 Then Return False
                If UseSmartHost Then
                    Deliver(New String() {SmartHost}, Port, msg, Mailbox(from), rcpts, True)
                Else
                    Dim dns = If(DnsServers IsNot Nothing AndAlso DnsServers.Any(Function(s) s <> ""),
                        New LookupClient(DnsServers.Where(Function(s) s <> "").Select(Function(s) IPAddress.Parse(s.Trim())).ToArray()), New LookupClient())
                    For Each g In rcpts.GroupBy(Function(r) r.Domain.ToLowerInvariant())
                        Deliver(MxHosts(dns, g.Key), 25, msg, Mailbox(from), g.ToList(), False)
                    Next
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Shared Function Mailbox(ByVal s As String) As MimeKit.MailboxAddress
            Return MimeKit.MailboxAddress.Parse(s.Trim())
        End Function

        ' MX hosts by preference (the domain itself when it has none), resolved to addresses through the same name servers.
        Private Shared Function MxHosts(ByVal dns As LookupClient, ByVal domain As String) As String()
            Dim hosts = dns.Query(domain, QueryType.MX).Answers.MxRecords().OrderBy(Function(m) m.Preference).Select(Function(m) m.Exchange.Value.TrimEnd("."c)).ToList()
            If hosts.Count = 0 Then hosts.Add(domain)
            Return hosts.Select(Function(h)
                                    Dim ip As IPAddress = Nothing
                                    If IPAddress.TryParse(h, ip) Then Return h
                                    Dim a = dns.Query(h, QueryType.A).Answers.ARecords().FirstOrDefault()
                                    Return If(a Is Nothing, h, a.Address.ToString())
                                End Function).ToArray()
        End Function

        Private Sub Deliver(ByVal hosts As String(), ByVal port As Integer, ByVal msg As MimeKit.MimeMessage, ByVal from As MimeKit.MailboxAddress, ByVal rcpts As List(Of MimeKit.MailboxAddress), ByVal auth As Boolean)
            Dim last As Exception = Nothing
            For Each h In hosts
                Try
                    Using c As New SmtpClient()
                        c.ServerCertificateValidationCallback = Function(a, b, d, e) True
                        c.Connect(h, port, SecureSocketOptions.Auto)
                        If auth AndAlso Not String.IsNullOrEmpty(Username) Then c.Authenticate(Username, If(Password, ""))
                        c.Send(msg, from, rcpts)
                        c.Disconnect(True)
                    End Using
                    Return
                Catch ex As Exception
                    last = ex
                End Try
            Next
            Throw last
        End Sub
    End Class

End Namespace
