' Stand-in for TKMP.Writer (TKMP is served by no registry): the message is built with MimeKit.
Imports MimeKit

Namespace Writer

    Public Class MailWriter
        Public FromAddress As String
        Public ReadOnly ToAddressList As New List(Of String)
        Public MainPart As TextPart
        Public ReadOnly Headers As New HeaderList()
    End Class

    Public Class TextPart
        Inherits MimeKit.TextPart

        Public Sub New(ByVal text As String)
            MyBase.New("plain")
            Me.Text = text
        End Sub
    End Class
End Namespace
