' Stand-in for TKMP.Net (TKMP is served by no registry): POP3 and SMTP clients handed on to MailKit.
Imports MailKit.Net.Pop3
Imports MimeKit

Namespace Net

    Public Class BasicPopLogon
        Friend ReadOnly Id, Password As String

        Public Sub New(ByVal id As String, ByVal password As String)
            Me.Id = id
            Me.Password = password
        End Sub
    End Class

    Public Class PopClient
        Private ReadOnly Logon As BasicPopLogon, Server As String, Port As Integer
        Private ReadOnly Client As New Pop3Client()

        Public Sub New(ByVal logon As BasicPopLogon, ByVal server As String, ByVal port As Integer)
            Me.Logon = logon
            Me.Server = server
            Me.Port = port
        End Sub

        ' Connects and logs in; a server that cannot be reached or refuses the login throws.
        Public Function Connect() As Boolean
            Client.Connect(Server, Port, MailKit.Security.SecureSocketOptions.Auto)
            Client.Authenticate(Logon.Id, Logon.Password)
            Return True
        End Function

        Public ReadOnly Property IsEncrypted() As Boolean
            Get
                Return Client.IsSecure
            End Get
        End Property

        Public ReadOnly Property MailDatas() As MailData()
            Get
                Return Enumerable.Range(0, Client.Count).Select(Function(i) New MailData(Client, i)).ToArray()
            End Get
        End Property

        ' QUIT carries out the deletions marked on the server.
        Public Sub Close()
            Client.Disconnect(True)
        End Sub
    End Class

    Public Class MailData
        Private ReadOnly Client As Pop3Client, Index As Integer
        Private Header As Byte()

        Friend Sub New(ByVal client As Pop3Client, ByVal index As Integer)
            Me.Client = client
            Me.Index = index
        End Sub

        ' The header is taken from the whole message (RETR), as not every server offers TOP.
        Public Function ReadHeader() As Boolean
            Try
                Dim ms As New System.IO.MemoryStream()
                Client.GetMessage(Index).Headers.WriteTo(ms)
                Header = ms.ToArray()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public ReadOnly Property HeaderStream() As System.IO.Stream
            Get
                Return New System.IO.MemoryStream(Header)
            End Get
        End Property

        Public Sub DeleteAnsync()
            Client.DeleteMessage(Index)
        End Sub
    End Class

    Public Class AuthLogin
        Inherits BasicPopLogon

        Public Sub New(ByVal id As String, ByVal password As String)
            MyBase.New(id, password)
        End Sub
    End Class

    Public Class SmtpClient
        Private ReadOnly Server As String, Port As Integer, Auth As AuthLogin
        Private ReadOnly Client As New MailKit.Net.Smtp.SmtpClient()

        Public Sub New(ByVal server As String, ByVal port As Integer, ByVal auth As AuthLogin)
            Me.Server = server
            Me.Port = port
            Me.Auth = auth
        End Sub

        ' Connects and authenticates; False when either fails.
        Public Function Connect() As Boolean
            Try
                Client.Connect(Server, Port, MailKit.Security.SecureSocketOptions.Auto)
                Client.Authenticate(Auth.Id, Auth.Password)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub SendMail(ByVal writer As Writer.MailWriter)
            Dim message As New MimeMessage(writer.Headers) With {.Body = writer.MainPart}
            Client.Send(message, MailboxAddress.Parse(writer.FromAddress), writer.ToAddressList.Select(AddressOf MailboxAddress.Parse))
        End Sub

        Public Sub Close()
            Client.Disconnect(True)
        End Sub
    End Class
End Namespace
