' Stand-in for TKMP.Reader (TKMP is served by no registry): header reading handed on to MimeKit.
Imports MimeKit

Namespace Reader

    Public Class MailReader
        Private ReadOnly Headers As HeaderList

        Public Sub New(ByVal stream As System.IO.Stream, ByVal bodyNeeded As Boolean)
            Headers = HeaderList.Load(stream)
        End Sub

        ' The header's text with RFC 2047 words decoded; Nothing when the header is absent.
        Public ReadOnly Property HeaderCollection(ByVal name As String) As String
            Get
                Return Headers(name)
            End Get
        End Property
    End Class
End Namespace

Namespace Reader.Header

    Public Class DateTime
        Public ReadOnly Value As System.DateTime

        Public Sub New(ByVal reader As MailReader)
            Dim d As DateTimeOffset
            If Utils.DateUtils.TryParse(If(reader.HeaderCollection("Date"), ""), d) Then Value = d.LocalDateTime
        End Sub
    End Class
End Namespace
