' Stand-in for LumiSoft.Net.POP3.Client (POP3_Client, POP3_MessagesInfo, POP3_MessageInfo): MailKit's Pop3Client with 1-based message numbers.
Imports System.IO
Imports MailKit.Net.Pop3
Imports MailKit.Security

Namespace LumiSoft.Net.POP3.Client

    Public Class POP3_MessageInfo
        Public Property MessageNumber As Integer
        Public Property MessageUID As String
    End Class

    Public Class POP3_MessagesInfo
        Public Property Messages As POP3_MessageInfo()

        Public ReadOnly Property Count As Integer
            Get
                Return Messages.Length
            End Get
        End Property
    End Class

    Public Class POP3_Client
        Implements IDisposable
        Private c As New Pop3Client()

        Public Sub Connect(ByVal host As String, ByVal port As Integer)
            c.ServerCertificateValidationCallback = Function(a, b, d, e) True
            c.Connect(host, port, SecureSocketOptions.Auto)
        End Sub

        ' MailKit tries SASL, APOP and USER/PASS by itself.
        Public Sub Authenticate(ByVal userName As String, ByVal password As String, ByVal tryApop As Boolean)
            c.Authenticate(userName, password)
        End Sub

        Public Function GetMessagesInfo() As POP3_MessagesInfo
            Dim uids = If((c.Capabilities And Pop3Capabilities.UIDL) <> 0, c.GetMessageUids(), Nothing)
            Return New POP3_MessagesInfo With {.Messages = Enumerable.Range(0, c.Count).Select(Function(i) New POP3_MessageInfo With {
                .MessageNumber = i + 1, .MessageUID = If(uids Is Nothing, Nothing, uids(i))}).ToArray()}
        End Function

        ' Only the header part (TOP n 0) is fetched, whatever the line count.
        Public Function GetTopOfMessage(ByVal nr As Integer, ByVal lines As Integer) As Byte()
            Return Bytes(c.GetStream(nr - 1, True))
        End Function

        Public Function GetMessage(ByVal nr As Integer) As Byte()
            Return Bytes(c.GetStream(nr - 1))
        End Function

        Private Shared Function Bytes(ByVal s As Stream) As Byte()
            Using s
                Dim ms As New MemoryStream
                s.CopyTo(ms)
                Return ms.ToArray()
            End Using
        End Function

        Public Sub DeleteMessage(ByVal nr As Integer)
            c.DeleteMessage(nr - 1)
        End Sub

        ' QUIT commits deletions. Safe to call when not connected or after Dispose.
        Public Sub Disconnect()
            If c IsNot Nothing AndAlso c.IsConnected Then c.Disconnect(True)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If c Is Nothing Then Return
            Try
                Disconnect()
            Finally
                c.Dispose()
                c = Nothing
            End Try
        End Sub
    End Class

End Namespace
