' Polls a POP3 mailbox on a timer and answers each received message with a templated reply over
' SMTP, deleting the original only when that reply is sent. Button1_Click validates the POP, SMTP
' and interval fields and toggles Timer1. Each Timer1_Tick connects, lists every message as a
' MailItem in listView1, extracts its date, time, subject and sender address, and passes them to
' SendM. SendM fills the body template from Hhonbun and sends it with the form's SMTP settings,
' and 着歴保存_Click writes the rows collected in listView1 to a Shift_JIS CSV file.
Imports TKMP
Imports TKMP.Net
Imports TKMP.Reader
Imports TKMP.Writer

Public Class 回信
    Private Sub 回信_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list starts empty on load; after that, rows only accumulate across ticks, because
        ' nothing else here removes them.
        listView1.Items.Clear()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' These checks run on both the start and the stop click, so polling cannot be stopped
        ' while any field is blank or invalid.
        If POPserver.Text = "" Or POPport.Text = "" Or POPid.Text = "" Or POPpw.Text = "" Then
            MsgBox("未入力の設定項目があります。")
            Exit Sub
        End If
        If SMTPserver.Text = "" Or SMTPport.Text = "" Or SMTPid.Text = "" Or SMTPpw.Text = "" Or SMTPfrom.Text = "" Then
            MsgBox("未入力の設定項目があります。")
            Exit Sub
        End If
        If Not (IsNumeric(POPport.Text)) Or Not (IsNumeric(SMTPport.Text)) Then
            MsgBox("ポート番号の入力間違いです。")
            Exit Sub
        End If
        If ChkKankaku.Text = "" Then
            MsgBox("チェック間隔が指定されていません。")
            Exit Sub
        End If
        If Not (IsNumeric(ChkKankaku.Text)) Or Val(ChkKankaku.Text & "") <= 0 Then
            MsgBox("チェック間隔の入力間違いです。")
            Exit Sub
        End If
        ' The interval is entered in minutes, so "5" gives 5 × 1000 × 60 = 300000 ms.
        Me.Timer1.Interval = Val(ChkKankaku.Text) * 1000 * 60
        ' The button caption serves as the on/off state, so both captions must match these
        ' literals exactly.
        If Button1.Text = "チェック開始" Then
            Timer1.Start()
            Button1.Text = "チェック中止"
        Else
            Timer1.Stop()
            Button1.Text = "チェック開始"
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.txtStatus.Text = ""
        Me.txtStatus.Text = "メールチェック中"
        '■ ログオン用オブジェクトを作成
        Dim logon As New BasicPopLogon(POPid.Text, POPpw.Text)
        Dim PortNum As Integer = Val(POPport.Text)
        '■ POPクライアントオブジェクトを作成
        Dim pop3 As New PopClient(logon, POPserver.Text, PortNum)
        ' With an empty array, a failed or throwing connection skips the loop, and Close still
        ' runs below.
        Dim mails As TKMP.Net.MailData() = {}
        Try
            '■ POP3サーバに接続。成功すればメールデータの取得処理に移る
            If pop3.Connect() Then
                Me.txtStatus.Text = "接続成功"
                If pop3.IsEncrypted Then
                    '■ 接続中の場合、通信内容は暗号化されています
                    Me.txtStatus.Text += " (通信は暗号化されています)"
                End If
                mails = pop3.MailDatas
            Else
                Me.txtStatus.Text = "接続失敗"
            End If
        Catch ex As Exception
            Me.txtStatus.Text = "ＰＯＰ３接続に失敗しました。"
        End Try

        Dim ii As Integer

        ' An exception ends only its own message, which is kept on the server; the remaining
        ' messages are still handled on this tick.
        For ii = 0 To mails.Length - 1
            Try
                Me.txtStatus.Text = "受信数  " & (ii + 1).ToString & " / " & mails.Length.ToString
                Dim mail As TKMP.Net.MailData
                mail = mails(ii)
                ' The row is added before the reply is attempted, so a message whose reply fails
                ' still shows up in the list.
                Me.listView1.Items.Add(New MailItem(mail))
                Dim msr As MailReader = New MailReader(mail.HeaderStream, False)
                ' The date and time come from the Date header, split into separate date and time
                ' strings for the template.
                Dim dtm As DateTime = New TKMP.Reader.Header.DateTime(msr).Value
                Dim dx As String = dtm.ToString("yyyy/MM/dd")
                Dim tx As String = dtm.ToString("HH:mm:ss")
                Dim sb As String = msr.HeaderCollection("Subject")
                Dim mx As String = msr.HeaderCollection("From")
                ' Extraction runs only when a "<" appears before a ">"; otherwise the whole From
                ' header is used as the reply address.
                If mx.IndexOf("<") >= 0 And mx.IndexOf(">") >= 0 And mx.IndexOf("<") < mx.IndexOf(">") Then
                    '■「<～>」があればメールアドレスのみ抽出する
                    Dim flg As Boolean = False
                    Dim rtstr As String = ""
                    For i As Integer = 0 To mx.Length - 1
                        Dim str As String = mx.Substring(i, 1)
                        If str = "<" Then flg = True
                        If str = ">" Then
                            flg = False
                            Exit For
                        End If
                        If str <> "<" And str <> ">" And flg = True Then rtstr += str
                    Next
                    mx = rtstr
                End If
                ' The message is deleted only when its reply has been sent.
                If SendM(dx, tx, sb, mx) Then mail.DeleteAnsync()
            Catch ex As Exception
            End Try
        Next

        '■ 最後にQUITコマンドを発行してPOP3サーバとの接続を解除
        Try
            ' Any error from Close is ignored; Close is called even when the connection never
            ' succeeded.
            pop3.Close()
        Catch ex As Exception
        End Try
        ' The status is cleared at the end, so progress text is visible only while a tick is
        ' running.
        Me.txtStatus.Text = ""
    End Sub
    ''' <summary>
    ''' Returns True only after SendMail completes without an exception; every other exit leaves the
    ''' default False. Nothing arguments become empty strings.
    ''' </summary>
    Private Function SendM(ByVal dt As String, ByVal tm As String, ByVal sb As String, ByVal ma As String) As Boolean
        Try
            Dim fromAddress As String = SMTPfrom.Text
            If dt Is Nothing Then dt = ""
            If tm Is Nothing Then tm = ""
            If sb Is Nothing Then sb = ""
            If ma Is Nothing Then ma = ""

            ' Each placeholder value is inserted as Base64 of its EUC-JP (code page 51932) bytes,
            ' not as plain text.
            Dim eMailAddress As String = Convert.ToBase64String(System.Text.Encoding.GetEncoding(51932).GetBytes(ma))
            Dim eSubject As String = Convert.ToBase64String(System.Text.Encoding.GetEncoding(51932).GetBytes(sb))
            Dim eDate As String = Convert.ToBase64String(System.Text.Encoding.GetEncoding(51932).GetBytes(dt))
            Dim eTime As String = Convert.ToBase64String(System.Text.Encoding.GetEncoding(51932).GetBytes(tm))
            Dim mailW As MailWriter = New MailWriter()
            '■送信者アドレスをセット
            mailW.FromAddress = fromAddress
            '■送信先アドレスをセット
            mailW.ToAddressList.Add(ma)
            'フォームからメール本文を取得
            Dim HonbunSTR As String = Hhonbun.Text
            ' Upper- and lower-case placeholders are replaced with the same values, so the
            ' template may use either form.
            HonbunSTR = HonbunSTR.Replace("[%M%]", eMailAddress)
            HonbunSTR = HonbunSTR.Replace("[%D%]", eDate)
            HonbunSTR = HonbunSTR.Replace("[%T%]", eTime)
            HonbunSTR = HonbunSTR.Replace("[%S%]", eSubject)
            HonbunSTR = HonbunSTR.Replace("[%m%]", eMailAddress)
            HonbunSTR = HonbunSTR.Replace("[%d%]", eDate)
            HonbunSTR = HonbunSTR.Replace("[%t%]", eTime)
            HonbunSTR = HonbunSTR.Replace("[%s%]", eSubject)
            '■ 本文
            Dim bodyPart As TextPart = New TextPart(HonbunSTR)
            mailW.MainPart = bodyPart
            '■ その他ヘッダコレクションの設定
            mailW.Headers.Add("From", fromAddress)
            ' The To header shows Hfrom.Text, while the actual recipient added to ToAddressList is
            ' the extracted sender address ma.
            mailW.Headers.Add("To", Hfrom.Text)
            mailW.Headers.Add("Subject", Htitle.Text)
            mailW.Headers.Add("X-Mailer", "TKMP Version 2.0.0")
            Dim ath As AuthLogin = New AuthLogin(SMTPid.Text, SMTPpw.Text)
            Dim smtp As SmtpClient = New SmtpClient(SMTPserver.Text, Val(SMTPport.Text), ath)
            ' On failure the message gets no reply and SendM returns False, so the caller keeps it.
            If smtp.Connect() = False Then
                Me.txtStatus.Text = "ＳＭＴＰ接続に失敗しました。"
                Exit Function
            End If
            Try
                ' A send exception is swallowed, so SendM stays False and the caller does not
                ' delete the message.
                smtp.SendMail(mailW)
                SendM = True
            Catch ex As Exception

            End Try
            Try
                ' Close is attempted whether or not the send succeeded, and its errors are
                ' ignored.
                smtp.Close()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Function

    Private Sub 着歴保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 着歴保存.Click
        Dim csv As String = ""
        ' Each row's cells are joined with commas and a line break: cells A, B and C give "A,B,C,"
        ' followed by CRLF.
        For Each row As ListViewItem In Me.listView1.Items
            For Each cell As ListViewItem.ListViewSubItem In row.SubItems
                csv += cell.Text & ","
            Next
            csv += vbCrLf
        Next
        ' Removes the trailing comma before each line break, turning "A,B,C," + CRLF into "A,B,C"
        ' + CRLF.
        csv = csv.Replace("," & vbCrLf, vbCrLf)
        Me.SaveFileDialog1.Title = "着歴保存"
        Me.SaveFileDialog1.Filter = "csv|*.csv"
        Me.SaveFileDialog1.DefaultExt = "csv"
        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
                ' Passing False overwrites any existing file instead of appending to it.
                Dim writer As New System.IO.StreamWriter(Me.SaveFileDialog1.FileName, False, sjisEnc)
                writer.Write(csv)
                writer.Close()
                writer.Dispose()
                MsgBox("保存しました")
            Catch ex As Exception
                MsgBox("ファイル保存できませんでした。他のプロセスで開いているファイルは上書きできません。")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A list row that keeps its MailData, showing the date-time, From and Subject taken from the
    ''' message header.
    ''' </summary>
    Public Class MailItem
        Inherits ListViewItem

        Public MailData As MailData

        Public Sub New(ByVal data As MailData)
            Me.MailData = data
            ' If the header cannot be read, the item keeps empty text and no subitems, but the
            ' caller still adds it to the list.
            If Me.MailData.ReadHeader() = False Then Exit Sub
            Dim msr As MailReader = New MailReader(Me.MailData.HeaderStream, False)
            Me.Text = (New TKMP.Reader.Header.DateTime(msr).Value.ToString("yyyy/MM/dd HH:mm:ss"))
            Me.SubItems.Add(msr.HeaderCollection("From"))
            Me.SubItems.Add(msr.HeaderCollection("Subject"))
        End Sub

    End Class
End Class
