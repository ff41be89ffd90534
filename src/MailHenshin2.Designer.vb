<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 回信
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(回信))
        Me.Label1 = New System.Windows.Forms.Label
        Me.listView1 = New System.Windows.Forms.ListView
        Dim ColumnHeader1 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim ColumnHeader2 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim ColumnHeader3 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Hfrom = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Hhonbun = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Htitle = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ChkKankaku = New System.Windows.Forms.TextBox
        Me.SMTPfrom = New System.Windows.Forms.TextBox
        Me.SMTPpw = New System.Windows.Forms.TextBox
        Me.SMTPid = New System.Windows.Forms.TextBox
        Me.SMTPport = New System.Windows.Forms.TextBox
        Me.SMTPserver = New System.Windows.Forms.TextBox
        Me.POPpw = New System.Windows.Forms.TextBox
        Me.POPid = New System.Windows.Forms.TextBox
        Me.POPport = New System.Windows.Forms.TextBox
        Me.POPserver = New System.Windows.Forms.TextBox
        Me.着歴保存 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'columnHeader1
        '
        resources.ApplyResources(ColumnHeader1, "columnHeader1")
        '
        'columnHeader2
        '
        resources.ApplyResources(ColumnHeader2, "columnHeader2")
        '
        'columnHeader3
        '
        resources.ApplyResources(ColumnHeader3, "columnHeader3")
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'listView1
        '
        Me.listView1.AccessibleDescription = Nothing
        Me.listView1.AccessibleName = Nothing
        resources.ApplyResources(Me.listView1, "listView1")
        Me.listView1.BackgroundImage = Nothing
        Me.listView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader1, ColumnHeader2, ColumnHeader3})
        Me.listView1.Font = Nothing
        Me.listView1.FullRowSelect = True
        Me.listView1.GridLines = True
        Me.listView1.Name = "listView1"
        Me.listView1.UseCompatibleStateImageBehavior = False
        Me.listView1.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Font = Nothing
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Font = Nothing
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Font = Nothing
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Font = Nothing
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Font = Nothing
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Font = Nothing
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Font = Nothing
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.Hfrom)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Hhonbun)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Htitle)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'Hfrom
        '
        Me.Hfrom.AccessibleDescription = Nothing
        Me.Hfrom.AccessibleName = Nothing
        resources.ApplyResources(Me.Hfrom, "Hfrom")
        Me.Hfrom.BackgroundImage = Nothing
        Me.Hfrom.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Hfrom", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Hfrom.Font = Nothing
        Me.Hfrom.Name = "Hfrom"
        Me.Hfrom.Text = My.MySettings.Default.Hfrom
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = Nothing
        Me.Label17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Font = Nothing
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Font = Nothing
        Me.Label16.Name = "Label16"
        '
        'Hhonbun
        '
        Me.Hhonbun.AccessibleDescription = Nothing
        Me.Hhonbun.AccessibleName = Nothing
        resources.ApplyResources(Me.Hhonbun, "Hhonbun")
        Me.Hhonbun.BackgroundImage = Nothing
        Me.Hhonbun.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Hhonbun", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Hhonbun.Font = Nothing
        Me.Hhonbun.Name = "Hhonbun"
        Me.Hhonbun.Text = My.MySettings.Default.Hhonbun
        '
        'Label15
        '
        Me.Label15.AccessibleDescription = Nothing
        Me.Label15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Font = Nothing
        Me.Label15.Name = "Label15"
        '
        'Htitle
        '
        Me.Htitle.AccessibleDescription = Nothing
        Me.Htitle.AccessibleName = Nothing
        resources.ApplyResources(Me.Htitle, "Htitle")
        Me.Htitle.BackgroundImage = Nothing
        Me.Htitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Htitle", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Htitle.Font = Nothing
        Me.Htitle.Name = "Htitle"
        Me.Htitle.Text = My.MySettings.Default.Htitle
        '
        'Button1
        '
        Me.Button1.AccessibleDescription = Nothing
        Me.Button1.AccessibleName = Nothing
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackgroundImage = Nothing
        Me.Button1.Font = Nothing
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Font = Nothing
        Me.Label18.Name = "Label18"
        '
        'txtStatus
        '
        Me.txtStatus.AccessibleDescription = Nothing
        Me.txtStatus.AccessibleName = Nothing
        resources.ApplyResources(Me.txtStatus, "txtStatus")
        Me.txtStatus.BackColor = System.Drawing.Color.Cyan
        Me.txtStatus.BackgroundImage = Nothing
        Me.txtStatus.Font = Nothing
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.TabStop = False
        '
        'Timer1
        '
        '
        'ChkKankaku
        '
        Me.ChkKankaku.AccessibleDescription = Nothing
        Me.ChkKankaku.AccessibleName = Nothing
        resources.ApplyResources(Me.ChkKankaku, "ChkKankaku")
        Me.ChkKankaku.BackgroundImage = Nothing
        Me.ChkKankaku.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ChkKankaku", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkKankaku.Font = Nothing
        Me.ChkKankaku.Name = "ChkKankaku"
        Me.ChkKankaku.Text = My.MySettings.Default.ChkKankaku
        '
        'SMTPfrom
        '
        Me.SMTPfrom.AccessibleDescription = Nothing
        Me.SMTPfrom.AccessibleName = Nothing
        resources.ApplyResources(Me.SMTPfrom, "SMTPfrom")
        Me.SMTPfrom.BackgroundImage = Nothing
        Me.SMTPfrom.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPfrom", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SMTPfrom.Font = Nothing
        Me.SMTPfrom.Name = "SMTPfrom"
        Me.SMTPfrom.Text = My.MySettings.Default.SMTPfrom
        '
        'SMTPpw
        '
        Me.SMTPpw.AccessibleDescription = Nothing
        Me.SMTPpw.AccessibleName = Nothing
        resources.ApplyResources(Me.SMTPpw, "SMTPpw")
        Me.SMTPpw.BackgroundImage = Nothing
        Me.SMTPpw.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPpw", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SMTPpw.Font = Nothing
        Me.SMTPpw.Name = "SMTPpw"
        Me.SMTPpw.Text = My.MySettings.Default.SMTPpw
        '
        'SMTPid
        '
        Me.SMTPid.AccessibleDescription = Nothing
        Me.SMTPid.AccessibleName = Nothing
        resources.ApplyResources(Me.SMTPid, "SMTPid")
        Me.SMTPid.BackgroundImage = Nothing
        Me.SMTPid.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPid", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SMTPid.Font = Nothing
        Me.SMTPid.Name = "SMTPid"
        Me.SMTPid.Text = My.MySettings.Default.SMTPid
        '
        'SMTPport
        '
        Me.SMTPport.AccessibleDescription = Nothing
        Me.SMTPport.AccessibleName = Nothing
        resources.ApplyResources(Me.SMTPport, "SMTPport")
        Me.SMTPport.BackgroundImage = Nothing
        Me.SMTPport.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPport", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SMTPport.Font = Nothing
        Me.SMTPport.Name = "SMTPport"
        Me.SMTPport.Text = My.MySettings.Default.SMTPport
        '
        'SMTPserver
        '
        Me.SMTPserver.AccessibleDescription = Nothing
        Me.SMTPserver.AccessibleName = Nothing
        resources.ApplyResources(Me.SMTPserver, "SMTPserver")
        Me.SMTPserver.BackgroundImage = Nothing
        Me.SMTPserver.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SMTPserver", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.SMTPserver.Font = Nothing
        Me.SMTPserver.Name = "SMTPserver"
        Me.SMTPserver.Text = My.MySettings.Default.SMTPserver
        '
        'POPpw
        '
        Me.POPpw.AccessibleDescription = Nothing
        Me.POPpw.AccessibleName = Nothing
        resources.ApplyResources(Me.POPpw, "POPpw")
        Me.POPpw.BackgroundImage = Nothing
        Me.POPpw.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "POPpw", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.POPpw.Font = Nothing
        Me.POPpw.Name = "POPpw"
        Me.POPpw.Text = My.MySettings.Default.POPpw
        '
        'POPid
        '
        Me.POPid.AccessibleDescription = Nothing
        Me.POPid.AccessibleName = Nothing
        resources.ApplyResources(Me.POPid, "POPid")
        Me.POPid.BackgroundImage = Nothing
        Me.POPid.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "POPid", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.POPid.Font = Nothing
        Me.POPid.Name = "POPid"
        Me.POPid.Text = My.MySettings.Default.POPid
        '
        'POPport
        '
        Me.POPport.AccessibleDescription = Nothing
        Me.POPport.AccessibleName = Nothing
        resources.ApplyResources(Me.POPport, "POPport")
        Me.POPport.BackgroundImage = Nothing
        Me.POPport.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "POPport", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.POPport.Font = Nothing
        Me.POPport.Name = "POPport"
        Me.POPport.Text = My.MySettings.Default.POPport
        '
        'POPserver
        '
        Me.POPserver.AccessibleDescription = Nothing
        Me.POPserver.AccessibleName = Nothing
        resources.ApplyResources(Me.POPserver, "POPserver")
        Me.POPserver.BackgroundImage = Nothing
        Me.POPserver.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "POPserver", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.POPserver.Font = Nothing
        Me.POPserver.Name = "POPserver"
        Me.POPserver.Text = My.MySettings.Default.POPserver
        '
        '着歴保存
        '
        Me.着歴保存.AccessibleDescription = Nothing
        Me.着歴保存.AccessibleName = Nothing
        resources.ApplyResources(Me.着歴保存, "着歴保存")
        Me.着歴保存.BackgroundImage = Nothing
        Me.着歴保存.Font = Nothing
        Me.着歴保存.Name = "着歴保存"
        Me.着歴保存.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        '回信
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.着歴保存)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ChkKankaku)
        Me.Controls.Add(Me.SMTPfrom)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.SMTPpw)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SMTPid)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.SMTPport)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.SMTPserver)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.POPpw)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.POPid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.POPport)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.listView1)
        Me.Controls.Add(Me.POPserver)
        Me.Controls.Add(Me.Label1)
        Me.Font = Nothing
        Me.Name = "回信"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents POPserver As System.Windows.Forms.TextBox
    Private WithEvents listView1 As System.Windows.Forms.ListView
    Friend WithEvents POPport As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents POPid As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents POPpw As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SMTPpw As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SMTPid As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SMTPport As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SMTPserver As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SMTPfrom As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ChkKankaku As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Hfrom As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Hhonbun As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Htitle As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents 着歴保存 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
