' Stand-in for TSSIFL.Net.Mail of the maker's library, which can't be had: SMTP through MailKit,
' directly or through an HTTP or SOCKS5 proxy.
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports MailKit.Net.Proxy
Imports MailKit.Security
Imports MimeKit

Namespace TSSIFL.Net.Mail
    ' Connection security codes. A class with constants, not an Enum: the program imports it.
    Public Class SecureProtocol
        Public Const None As Integer = 0
        Public Const SSL As Integer = 1
        Public Const TLS As Integer = 2
    End Class

    Public Class TMailMessage
        Inherits MailMessage

        ' The X-Priority value: "2" high, "3" normal, "4" low.
        Public Shadows Property Priority As String = "3"
        ' A read receipt (Disposition-Notification-To) is asked of ReceiptReceiver when set.
        Public Property Receipt As Boolean
        Public Property ReceiptReceiver As MailAddress
        Public Shadows ReadOnly Property Attachments As New AttachmentFiles

        Public Shared Function CheckEmailAddress(ByVal s As String) As Boolean
            Return s IsNot Nothing AndAlso Regex.IsMatch(s.Trim, "^[A-Za-z0-9!#$%&'*+/=?^_`{}~.-]+@[A-Za-z0-9-]+(\.[A-Za-z0-9-]+)+$")
        End Function
    End Class

    ' Files to attach, each with an optional file name, media type and content id.
    Public Class AttachmentFiles
        Inherits List(Of String())

        Public Overloads Sub Add(ByVal file As FileInfo, ByVal name As String, ByVal mediaType As String, ByVal contentId As String)
            MyBase.Add(New String() {file.FullName, name, mediaType, contentId})
        End Sub
    End Class

    Public Class SMTP
        Public Property Protocol As Integer = SecureProtocol.None
        Public Property ProxyHost As String = String.Empty
        Public Property ProxyPort As Integer
        Public Property ProxyProtocol As Starksoft.Net.Proxy.ProxyType
        Public Property ProxyUser As String = String.Empty
        Public Property ProxyPasswd As String = String.Empty
        Public Property SMTPUser As String = String.Empty
        Public Property SMTPPasswd As String = String.Empty

        Public Event ErrorOccurred(ByVal desc As String)

        Private _stream As Stream
        Private _host As String
        Private _port As Integer
        Private _client As MailKit.Net.Smtp.SmtpClient

        ' Opens the connection, directly or through the proxy; the SMTP conversation starts in
        ' TestLogon or SendMsg.
        Public Function Connect(ByVal host As String, ByVal port As Integer) As Boolean
            Disconnect()
            Try
                If ProxyHost.Length > 0 Then
                    Dim login As System.Net.NetworkCredential = If(ProxyUser.Length > 0, New System.Net.NetworkCredential(ProxyUser, ProxyPasswd), Nothing)
                    Dim pc As ProxyClient
                    If ProxyProtocol = Starksoft.Net.Proxy.ProxyType.Socks5 Then
                        pc = If(login Is Nothing, New Socks5Client(ProxyHost, ProxyPort), New Socks5Client(ProxyHost, ProxyPort, login))
                    Else
                        pc = If(login Is Nothing, New HttpProxyClient(ProxyHost, ProxyPort), New HttpProxyClient(ProxyHost, ProxyPort, login))
                    End If
                    _stream = pc.Connect(host, port)
                Else
                    Dim tcp As New System.Net.Sockets.TcpClient(host, port)
                    _stream = tcp.GetStream()
                End If
                _host = host
                _port = port
                Return True
            Catch ex As Exception
                RaiseEvent ErrorOccurred(ex.Message)
                Return False
            End Try
        End Function

        ' Greeting, EHLO, STARTTLS for TLS, and the login when a user is set.
        Public Function TestLogon() As Boolean
            Try
                Logon()
                Return True
            Catch ex As Exception
                RaiseEvent ErrorOccurred(ex.Message)
                Return False
            End Try
        End Function

        Private Sub Logon()
            If _client IsNot Nothing AndAlso _client.IsConnected Then Exit Sub
            If _stream Is Nothing Then Throw New InvalidOperationException("Not connected to the SMTP server.")
            _client = New MailKit.Net.Smtp.SmtpClient()
            Dim options As SecureSocketOptions = SecureSocketOptions.None
            If Protocol = SecureProtocol.SSL Then options = SecureSocketOptions.SslOnConnect
            If Protocol = SecureProtocol.TLS Then options = SecureSocketOptions.StartTls
            _client.Connect(_stream, _host, _port, options)
            If SMTPUser.Length > 0 Then _client.Authenticate(SMTPUser, SMTPPasswd)
        End Sub

        Public Function SendMsg(ByVal msg As TMailMessage) As Boolean
            Try
                Logon()
                Dim m As New MimeMessage()
                m.From.Add(Box(msg.From))
                If msg.Sender IsNot Nothing Then m.Sender = Box(msg.Sender)
                For Each a As MailAddress In msg.ReplyToList : m.ReplyTo.Add(Box(a)) : Next
                For Each a As MailAddress In msg.To : m.To.Add(Box(a)) : Next
                For Each a As MailAddress In msg.CC : m.Cc.Add(Box(a)) : Next
                For Each a As MailAddress In msg.Bcc : m.Bcc.Add(Box(a)) : Next
                m.Subject = msg.Subject
                m.Headers.Add("X-Priority", msg.Priority)
                If msg.Receipt AndAlso msg.ReceiptReceiver IsNot Nothing Then
                    m.Headers.Add(HeaderId.DispositionNotificationTo, Box(msg.ReceiptReceiver).ToString())
                End If
                Dim body As New BodyBuilder()
                If msg.IsBodyHtml Then body.HtmlBody = msg.Body Else body.TextBody = msg.Body
                For Each att As String() In msg.Attachments
                    Dim part As MimeEntity = If(att(2) Is Nothing, body.Attachments.Add(att(0)), body.Attachments.Add(att(0), ContentType.Parse(att(2))))
                    If att(1) IsNot Nothing Then DirectCast(part, MimePart).FileName = att(1)
                    If att(3) IsNot Nothing Then part.ContentId = att(3)
                Next
                m.Body = body.ToMessageBody()
                _client.Send(m)
                Return True
            Catch ex As Exception
                RaiseEvent ErrorOccurred(ex.Message)
                Return False
            End Try
        End Function

        Private Shared Function Box(ByVal a As MailAddress) As MailboxAddress
            Return New MailboxAddress(a.DisplayName, a.Address)
        End Function

        Public Sub Disconnect()
            Try
                If _client IsNot Nothing AndAlso _client.IsConnected Then _client.Disconnect(True)
            Catch
            End Try
            If _client IsNot Nothing Then _client.Dispose()
            If _stream IsNot Nothing Then _stream.Dispose()
            _client = Nothing
            _stream = Nothing
        End Sub
    End Class
End Namespace
