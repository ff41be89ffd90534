Imports MimeKit

Public Class MailCheckTests
    ''' <summary>
    ''' Its From uses an ISO-2022-JP encoded word and its Subject a UTF-8 one, so the listed row
    ''' shows that both are decoded; the +0900 offset tests the conversion to local time.
    ''' </summary>
    Private Const Taro As String = "From: =?ISO-2022-JP?B?GyRCOzNFRBsoQiAbJEJCQE86GyhC?= <taro@example.jp>
Subject: =?UTF-8?B?5ZWP44GE5ZCI44KP44Gb?=
Date: Mon, 14 Dec 2026 10:20:30 +0900

hello
"
    Private Const Hanako As String = "From: hanako@example.com
Subject: plain
Date: Tue, 15 Dec 2026 08:00:00 +0000

hi
"

    ''' <summary>
    ''' The files are ordered by name so that replies can be compared by position; the first test
    ''' expects the reply to Taro at index 0.
    ''' </summary>
    Private Shared Function Replies() As List(Of MimeMessage)
        Return Directory.GetFiles(Outbox).OrderBy(Function(f) f).Select(Function(f) MimeMessage.Load(f)).ToList()
    End Function

    Private Shared Function Base64(ByVal text As String) As String
        Return Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(text))
    End Function

    <Fact>
    Public Sub EachMailIsListedAnsweredWithTheTemplateAndDeleted()
        ResetMail(Taro, Hanako)
        Dim form As 回信 = FilledForm()
        form.Hfrom.Text = "info@example.jp"
        form.Htitle.Text = "Re: お問い合わせ"
        ' The placeholders come in upper- and lower-case pairs, and [%X%] is expected to reach the
        ' reply unchanged.
        form.Hhonbun.Text = "[%M%] [%m%] [%D%] [%d%] [%T%] [%t%] [%S%] [%s%] [%X%]"

        Tick(form)

        Dim items As ListView.ListViewItemCollection = Rows(form)
        Assert.Equal(2, items.Count)
        ' Times are compared through Local, so the test holds in any time zone.
        Assert.Equal({Local("14 Dec 2026 10:20:30 +0900", "yyyy/MM/dd HH:mm:ss"), "山田 太郎 <taro@example.jp>", "問い合わせ"},
                     items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        Assert.Equal("hanako@example.com", items(1).SubItems(1).Text)
        Dim sent As List(Of MimeMessage) = Replies()
        Assert.Equal(2, sent.Count)
        Assert.Equal("taro@example.jp", sent(0).Headers("X-Envelope-To"))
        Assert.Equal("hanako@example.com", sent(1).Headers("X-Envelope-To"))
        ' The sender is only the envelope recipient: the reply's From header is SMTPfrom and its
        ' To header is Hfrom.
        Assert.Equal({"me@example.jp", "info@example.jp", "Re: お問い合わせ", "TKMP Version 2.0.0"},
                     {sent(0).Headers("From"), sent(0).Headers("To"), sent(0).Headers("Subject"), sent(0).Headers("X-Mailer")})
        ' The subject's code page 51932 bytes are CC E4 A4 A4 B9 E7 A4 EF A4 BB.
        Dim d As String = Base64(Local("14 Dec 2026 10:20:30 +0900", "yyyy/MM/dd")), t As String = Base64(Local("14 Dec 2026 10:20:30 +0900", "HH:mm:ss"))
        ' Each pair is filled with the same text, in this order: the base64 address, date and
        ' time, then the subject's bytes.
        Assert.Equal(String.Format("dGFyb0BleGFtcGxlLmpw dGFyb0BleGFtcGxlLmpw {0} {0} {1} {1} zOSkpLnnpO+kuw== zOSkpLnnpO+kuw== [%X%]", d, t), sent(0).TextBody.TrimEnd())
        Assert.StartsWith(Base64("hanako@example.com"), sent(1).TextBody)
        ' With both folders empty, every answered mail was deleted.
        Assert.Empty(Directory.GetFiles(MailNew))
        Assert.Empty(Directory.GetFiles(MailCur))
        form.Dispose()
    End Sub

    <Fact>
    Public Sub AMailThatCannotBeAnsweredIsKeptAndTheOthersAreStillAnswered()
        ' The first mail has no From; the reply to the second is refused when it is sent.
        ResetMail("Subject: no sender

x
", Hanako.Replace("hanako@example.com", "jiro@"), Hanako)
        Dim form As 回信 = FilledForm()
        Tick(form)
        ' Mails that fail are still listed.
        Assert.Equal(3, Rows(form).Count)
        Assert.Equal("hanako@example.com", Replies().Single().Headers("X-Envelope-To"))
        ' The two failed mails are counted across new and cur, so it does not matter which folder
        ' holds them.
        Assert.Equal(2, Directory.GetFiles(MailNew).Length + Directory.GetFiles(MailCur).Length)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub WrongPasswords()
        ' A wrong SMTP password sends nothing; the mail is listed and kept for a later check.
        ResetMail(Hanako)
        Dim form As 回信 = FilledForm()
        form.SMTPpw.Text = "wrong"
        Tick(form)
        Assert.Equal(1, Rows(form).Count)
        Assert.Empty(Directory.GetFiles(Outbox))
        ' The SMTP login fails before any deletion, so the mail stays on the server.
        Assert.Equal(1, Directory.GetFiles(MailNew).Length + Directory.GetFiles(MailCur).Length)

        ' A wrong POP3 password leaves the mailbox and the list as they were.
        ResetMail(Hanako)
        form.SMTPpw.Text = "smtppass"
        form.POPpw.Text = "wrong"
        Tick(form)
        ' The row from the first check is still there, and no row is added when the POP3 login
        ' fails.
        Assert.Equal(1, Rows(form).Count)
        Assert.Single(Directory.GetFiles(MailNew))
        Assert.Empty(Directory.GetFiles(Outbox))
        form.Dispose()
    End Sub
End Class
