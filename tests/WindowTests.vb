''' <summary>
''' Drives the form's buttons as a user would: Button1 starts and stops the timed check and rejects
''' bad settings with a message box, and the save button writes the listed mails to a file through
''' the save dialog. Dialogs are answered by Answering, which returns the message texts it saw.
''' </summary>
Public Class WindowTests
    <Fact>
    Public Sub Button1StartsAndStopsChecking()
        Dim form As 回信 = FilledForm()
        form.Button1.PerformClick()
        Assert.True(form.Timer1.Enabled)
        ' FilledForm sets ChkKankaku to 0.1, and 0.1 × 60000 = 6000, so the interval box is read
        ' as minutes.
        Assert.Equal(6000, form.Timer1.Interval)
        Assert.Equal("チェック中止", form.Button1.Text)
        form.Button1.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("チェック開始", form.Button1.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub WrongSettingsAreRefusedWithTheirOwnMessage()
        ' Each case gives a control, the text typed into it and the one message expected, and each
        ' case starts with a fresh form.
        For Each c In {("SMTPfrom", "", "未入力の設定項目があります。"), ("POPport", "pop", "ポート番号の入力間違いです。"),
                       ("ChkKankaku", "", "チェック間隔が指定されていません。"), ("ChkKankaku", "0", "チェック間隔の入力間違いです。")}
            Dim form As 回信 = FilledForm()
            form.Controls(c.Item1).Text = c.Item2
            Assert.Equal({c.Item3}, Answering(Sub() form.Button1.PerformClick()))
            Assert.False(form.Timer1.Enabled)
            Assert.Equal("チェック開始", form.Button1.Text)
            form.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub TheListIsSavedAsShiftJisCsv()
        ResetMail("From: =?UTF-8?B?6Iqx5a2Q?= <hanako@example.com>
Subject: =?UTF-8?B?5ZWP44GE5ZCI44KP44Gb?=
Date: Tue, 15 Dec 2026 08:00:00 +0000

hi
", "From: jiro@example.com
Subject: plain
Date: Tue, 15 Dec 2026 09:00:00 +0000

hi
")
        Dim form As 回信 = FilledForm()
        Tick(form)
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")

        Assert.Equal({"保存しました"}, Answering(Sub() form.着歴保存.PerformClick(), file))
        ' The file has no header row and no quoting, one CRLF-ended line per row, with the decoded
        ' From and Subject in Shift_JIS.
        Assert.Equal(Local("15 Dec 2026 08:00:00 +0000", "yyyy/MM/dd HH:mm:ss") & ",花子 <hanako@example.com>,問い合わせ" & vbCrLf &
                     Local("15 Dec 2026 09:00:00 +0000", "yyyy/MM/dd HH:mm:ss") & ",jiro@example.com,plain" & vbCrLf,
                     IO.File.ReadAllText(file, Text.Encoding.GetEncoding("Shift_JIS")))

        ' A file held open elsewhere cannot be written.
        Using New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.None)
            ' Only the last message shown is checked.
            Assert.Equal("ファイル保存できませんでした。他のプロセスで開いているファイルは上書きできません。",
                         Answering(Sub() form.着歴保存.PerformClick(), file).Last())
        End Using
        IO.File.Delete(file)
        form.Dispose()
    End Sub
End Class
