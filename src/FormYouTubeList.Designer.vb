<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormYouTubeList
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxAPIKey = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxChannel = New System.Windows.Forms.ComboBox()
        Me.TextBoxID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxStatus = New System.Windows.Forms.TextBox()
        Me.ListViewItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonGetChannels = New System.Windows.Forms.Button()
        Me.GroupBoxChannelList = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TimerTake = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxChannelList.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(102, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "API Key："
        '
        'TextBoxAPIKey
        '
        Me.TextBoxAPIKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxAPIKey.Location = New System.Drawing.Point(176, 29)
        Me.TextBoxAPIKey.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxAPIKey.Name = "TextBoxAPIKey"
        Me.TextBoxAPIKey.Size = New System.Drawing.Size(678, 27)
        Me.TextBoxAPIKey.TabIndex = 1
        Me.TextBoxAPIKey.Text = "XXXXXXX_XXXXXXXXXXXXXXXXXX_XXX_XXXXXXXX"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(95, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "チャンネル："
        '
        'ComboBoxChannel
        '
        Me.ComboBoxChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannel.Enabled = False
        Me.ComboBoxChannel.FormattingEnabled = True
        Me.ComboBoxChannel.Location = New System.Drawing.Point(176, 29)
        Me.ComboBoxChannel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxChannel.Name = "ComboBoxChannel"
        Me.ComboBoxChannel.Size = New System.Drawing.Size(678, 28)
        Me.ComboBoxChannel.TabIndex = 3
        '
        'TextBoxID
        '
        Me.TextBoxID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxID.Location = New System.Drawing.Point(176, 68)
        Me.TextBoxID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxID.Name = "TextBoxID"
        Me.TextBoxID.Size = New System.Drawing.Size(678, 27)
        Me.TextBoxID.TabIndex = 4
        Me.TextBoxID.Text = "XXXXXXXXXXXXXXXXX_X-XXXX"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ユーザーID/チャンネルID："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(97, 321)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ステータス："
        '
        'TextBoxStatus
        '
        Me.TextBoxStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxStatus.Location = New System.Drawing.Point(176, 317)
        Me.TextBoxStatus.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxStatus.Name = "TextBoxStatus"
        Me.TextBoxStatus.ReadOnly = True
        Me.TextBoxStatus.Size = New System.Drawing.Size(678, 27)
        Me.TextBoxStatus.TabIndex = 7
        '
        'ListViewItems
        '
        Me.ListViewItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListViewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListViewItems.FullRowSelect = True
        Me.ListViewItems.HideSelection = False
        Me.ListViewItems.Location = New System.Drawing.Point(176, 68)
        Me.ListViewItems.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListViewItems.Name = "ListViewItems"
        Me.ListViewItems.Size = New System.Drawing.Size(678, 240)
        Me.ListViewItems.TabIndex = 8
        Me.ListViewItems.UseCompatibleStateImageBehavior = False
        Me.ListViewItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "kind"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "etag"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "公開日時"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "タイトル"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "本文"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "チャンネルタイトル"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "プレイリストID"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "ポジション"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "リソース kind"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "リソース 動画ID"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "動画所有チャンネルタイトル"
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "動画所有チャンネルID"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "page token"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "next page token"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(119, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "リスト："
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(14, 551)
        Me.ButtonSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(887, 33)
        Me.ButtonSave.TabIndex = 10
        Me.ButtonSave.Text = "クリップボードにコピー"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonGetChannels
        '
        Me.ButtonGetChannels.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGetChannels.Location = New System.Drawing.Point(176, 111)
        Me.ButtonGetChannels.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonGetChannels.Name = "ButtonGetChannels"
        Me.ButtonGetChannels.Size = New System.Drawing.Size(679, 33)
        Me.ButtonGetChannels.TabIndex = 11
        Me.ButtonGetChannels.Text = "チャンネル情報を取得"
        Me.ButtonGetChannels.UseVisualStyleBackColor = True
        '
        'GroupBoxChannelList
        '
        Me.GroupBoxChannelList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxChannelList.Controls.Add(Me.ButtonGetChannels)
        Me.GroupBoxChannelList.Controls.Add(Me.TextBoxAPIKey)
        Me.GroupBoxChannelList.Controls.Add(Me.Label1)
        Me.GroupBoxChannelList.Controls.Add(Me.TextBoxID)
        Me.GroupBoxChannelList.Controls.Add(Me.Label3)
        Me.GroupBoxChannelList.Location = New System.Drawing.Point(14, 16)
        Me.GroupBoxChannelList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxChannelList.Name = "GroupBoxChannelList"
        Me.GroupBoxChannelList.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxChannelList.Size = New System.Drawing.Size(887, 157)
        Me.GroupBoxChannelList.TabIndex = 12
        Me.GroupBoxChannelList.TabStop = False
        Me.GroupBoxChannelList.Text = "チャンネル情報取得（YouTubeAPIを有効化→API キーを入力、→動画情報取得対象のユーザーID/チャンネ" &
    "ルIDを入力→チャンネル情報を取得）"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ComboBoxChannel)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ListViewItems)
        Me.GroupBox2.Controls.Add(Me.TextBoxStatus)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 181)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(887, 361)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "チャンネルを選択すると３分インターバルでデータを取得→リストに格納する。完了後「クリッ" &
    "プボードにコピー」が出来るようになる"
        '
        'TimerTake
        '
        Me.TimerTake.Interval = 180000
        '
        'FormYouTubeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 600)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxChannelList)
        Me.Controls.Add(Me.ButtonSave)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FormYouTubeList"
        Me.Text = "YouTube List"
        Me.GroupBoxChannelList.ResumeLayout(False)
        Me.GroupBoxChannelList.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxAPIKey As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxChannel As ComboBox
    Friend WithEvents TextBoxID As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxStatus As TextBox
    Friend WithEvents ListViewItems As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents Label5 As Label
    Friend WithEvents ButtonSave As Button
    Friend WithEvents ButtonGetChannels As Button
    Friend WithEvents GroupBoxChannelList As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TimerTake As Timer
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
End Class
