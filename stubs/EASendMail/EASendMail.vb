' Stand-in for the EASendMail library (SmtpServer, SmtpMail, SmtpClient, SmtpConnectType): the
' mail is really sent to the given SMTP host and port through MailKit.

Imports MailKit.Security

Namespace EASendMail

    Public Enum SmtpConnectType
        ''' <summary>TLS from the start on port 465; elsewhere STARTTLS when the server offers it, else plain.</summary>
        ConnectSSLAuto
    End Enum

    Public Class SmtpServer
        Public Sub New(server As String)
            Me.Server = server
        End Sub

        Friend ReadOnly Property Server As String
        Public Property User As String = ""
        Public Property Password As String = ""
        Public Property Port As Integer = 25
        Public Property ConnectType As SmtpConnectType = SmtpConnectType.ConnectSSLAuto
    End Class

    Public Class SmtpMail
        Private ReadOnly m_lstAttachments As New List(Of String)

        ''' <summary>The licence code is kept as given; the stand-in does nothing with it.</summary>
        Public Sub New(licenseCode As String)
            Me.LicenseCode = licenseCode
        End Sub

        Friend ReadOnly Property LicenseCode As String
        Public Property From As String = ""
        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property TextBody As String = ""

        Public Sub AddAttachment(fileName As String)
            If Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException("Attachment not found", fileName)
            m_lstAttachments.Add(fileName)
        End Sub

        Friend Function ToMimeMessage() As MimeKit.MimeMessage
            Dim objMessage As New MimeKit.MimeMessage()
            objMessage.From.AddRange(MimeKit.InternetAddressList.Parse(From))
            objMessage.To.AddRange(MimeKit.InternetAddressList.Parse([To].Replace(";", ",")))
            objMessage.Subject = Subject
            Dim objBody As New MimeKit.BodyBuilder With {.TextBody = TextBody}
            For Each strFile As String In m_lstAttachments
                ' Named by the part after the last "\" or "/" (the program builds Windows paths).
                objBody.Attachments.Add(strFile.Substring(strFile.LastIndexOfAny({"\"c, "/"c}) + 1), IO.File.ReadAllBytes(strFile))
            Next
            objMessage.Body = objBody.ToMessageBody()
            Return objMessage
        End Function
    End Class

    ''' <summary>Sends each mail over its own connection; Close ends any connection left open.</summary>
    Public Class SmtpClient
        Private m_objClient As MailKit.Net.Smtp.SmtpClient

        Public Sub SendMail(server As SmtpServer, mail As SmtpMail)
            Dim objMessage As MimeKit.MimeMessage = mail.ToMimeMessage()
            Close()
            m_objClient = New MailKit.Net.Smtp.SmtpClient()
            If server.Port = 465 Then
                Try
                    m_objClient.Connect(server.Server, server.Port, SecureSocketOptions.SslOnConnect)
                Catch ex As SslHandshakeException
                    ' The server on 465 speaks plain SMTP.
                    m_objClient.Dispose()
                    m_objClient = New MailKit.Net.Smtp.SmtpClient()
                    m_objClient.Connect(server.Server, server.Port, SecureSocketOptions.StartTlsWhenAvailable)
                End Try
            Else
                m_objClient.Connect(server.Server, server.Port, SecureSocketOptions.StartTlsWhenAvailable)
            End If
            If server.User <> "" AndAlso m_objClient.Capabilities.HasFlag(MailKit.Net.Smtp.SmtpCapabilities.Authentication) Then
                m_objClient.Authenticate(server.User, server.Password)
            End If
            m_objClient.Send(objMessage)
            m_objClient.Disconnect(True)
        End Sub

        Public Sub Close()
            If m_objClient Is Nothing Then Return
            If m_objClient.IsConnected Then m_objClient.Disconnect(True)
            m_objClient.Dispose()
            m_objClient = Nothing
        End Sub
    End Class

End Namespace
