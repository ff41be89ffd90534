''' <summary>
''' Starts the form the way the application framework does, by calling OnCreateMainForm and reading
''' MainForm through reflection after two saved settings are set, then checks that the form shows
''' those settings and the start caption, and that typing into a box writes the value back to the
''' settings.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub TheStartedFormShowsTheSettingsAndKeepsWhatIsTyped()
        MailHenshin2.My.MySettings.Default.POPserver = "pop.example.jp"
        MailHenshin2.My.MySettings.Default.Hhonbun = "ご連絡ありがとうございます。"
        Dim app As New MailHenshin2.My.MyApplication()
        GetType(MailHenshin2.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim form As 回信 = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        form.Show()

        Assert.Equal("pop.example.jp", form.POPserver.Text)
        Assert.Equal("ご連絡ありがとうございます。", form.Hhonbun.Text)
        Assert.Equal("チェック開始", form.Button1.Text)
        form.SMTPport.Text = "587"
        Assert.Equal("587", MailHenshin2.My.MySettings.Default.SMTPport)
        form.Dispose()
    End Sub
End Class
