<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Shared steps of the tests: the stand-in mail servers' folders (stubs/mailservers.sh), a filled-in
' form, and a user's answers to the modal dialogs that the form opens.
Friend Module Helpers
    Friend ReadOnly MailBase As String = If(Environment.GetEnvironmentVariable("MAILHENSHIN2_MAIL"), "/tmp/mailhenshin2")
    Friend ReadOnly MailNew As String = Path.Combine(MailBase, "maildir", "new")
    Friend ReadOnly MailCur As String = Path.Combine(MailBase, "maildir", "cur")
    Friend ReadOnly Outbox As String = Path.Combine(MailBase, "outbox")

    ' Empties the mailbox and the outbox, then drops the given messages into the mailbox.
    Friend Sub ResetMail(ByVal ParamArray messages As String())
        For Each dir As String In {MailNew, MailCur, Outbox}
            For Each f As String In Directory.GetFiles(dir)
                File.Delete(f)
            Next
        Next
        For i As Integer = 0 To messages.Length - 1
            File.WriteAllText(Path.Combine(MailNew, i & ".mail"), messages(i).Replace(vbLf, vbCrLf))
        Next
    End Sub

    ' The form as the program shows it, with every setting typed in for the stand-in servers.
    Friend Function FilledForm() As 回信
        Dim form As New 回信()
        form.Show()
        form.POPserver.Text = "127.0.0.1"
        form.POPport.Text = "11110"
        form.POPid.Text = "popuser"
        form.POPpw.Text = "poppass"
        form.SMTPserver.Text = "127.0.0.1"
        form.SMTPport.Text = "2525"
        form.SMTPid.Text = "smtpuser"
        form.SMTPpw.Text = "smtppass"
        form.SMTPfrom.Text = "me@example.jp"
        form.ChkKankaku.Text = "0.1"
        Return form
    End Function

    ' One check of the mailbox, as a tick of Timer1 runs it.
    Friend Sub Tick(ByVal form As 回信)
        GetType(回信).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
    End Sub

    ' A mail's Date header as the program shows it, in local time.
    Friend Function Local(ByVal dateHeader As String, ByVal format As String) As String
        Return DateTimeOffset.Parse(dateHeader).LocalDateTime.ToString(format)
    End Function

    Friend Function Rows(ByVal form As 回信) As ListView.ListViewItemCollection
        Return CType(form.Controls("listView1"), ListView).Items
    End Function

    ' Runs the action and answers each dialog it opens, the last opened first: a message box is read
    ' and closed with its first button; the save dialog gets fileName typed in and its Save button clicked.
    Friend Function Answering(ByVal action As Action, Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToArray()
                                          Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                          If text IsNot Nothing Then
                                              messages.Add(text.GetValue(f))
                                          ElseIf f.Text = "着歴保存" AndAlso f.Visible Then
                                              f.ActiveControl.Text = fileName
                                          Else
                                              Continue For
                                          End If
                                          ' The click is posted, so that the dialogs it opens are answered in turn.
                                          answerer.Stop()
                                          f.BeginInvoke(Sub()
                                                            answerer.Start()
                                                            f.AcceptButton.PerformClick()
                                                        End Sub)
                                          Exit For
                                      Next
                                  End Sub
        answerer.Start()
        Try
            action()
        Finally
            answerer.Dispose()
        End Try
        Return messages
    End Function
End Module
