<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 一括作成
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(一括作成))
        Me.GroupBox_一括作成 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_フォルダ元 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_フォルダ先 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_一括作成 = New System.Windows.Forms.Button()
        Me.Button_参照元 = New System.Windows.Forms.Button()
        Me.Button_参照先 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButton_コピーライト3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_コピーライト4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_コピーライト2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_コピーライト1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RadioButton_BGM = New System.Windows.Forms.RadioButton()
        Me.RadioButton_ALL = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label_語尾_曲数 = New System.Windows.Forms.Label()
        Me.ComboBox_ファイル語尾_曲数 = New System.Windows.Forms.ComboBox()
        Me.CheckBox_ファイル語尾_PCM = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ファイル語尾_曲数 = New System.Windows.Forms.CheckBox()
        Me.RadioButton_データベース名 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_ファイル名 = New System.Windows.Forms.RadioButton()
        Me.CheckBox_ファイル語尾_BGM = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ListView_ログ = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ログコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ListView_DB不一致 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピークリップボードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListView_重複 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピークリップボードToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox_一括作成.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_一括作成
        '
        Me.GroupBox_一括作成.Controls.Add(Me.Label1)
        Me.GroupBox_一括作成.Controls.Add(Me.TextBox_フォルダ元)
        Me.GroupBox_一括作成.Controls.Add(Me.Label4)
        Me.GroupBox_一括作成.Controls.Add(Me.TextBox_フォルダ先)
        Me.GroupBox_一括作成.Controls.Add(Me.Label2)
        Me.GroupBox_一括作成.Controls.Add(Me.Button_一括作成)
        Me.GroupBox_一括作成.Controls.Add(Me.Button_参照元)
        Me.GroupBox_一括作成.Controls.Add(Me.Button_参照先)
        Me.GroupBox_一括作成.Controls.Add(Me.GroupBox3)
        Me.GroupBox_一括作成.Controls.Add(Me.GroupBox1)
        Me.GroupBox_一括作成.Controls.Add(Me.GroupBox2)
        Me.GroupBox_一括作成.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox_一括作成.Name = "GroupBox_一括作成"
        Me.GroupBox_一括作成.Size = New System.Drawing.Size(460, 454)
        Me.GroupBox_一括作成.TabIndex = 14
        Me.GroupBox_一括作成.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "作成元フォルダ"
        '
        'TextBox_フォルダ元
        '
        Me.TextBox_フォルダ元.AllowDrop = True
        Me.TextBox_フォルダ元.Location = New System.Drawing.Point(88, 12)
        Me.TextBox_フォルダ元.Name = "TextBox_フォルダ元"
        Me.TextBox_フォルダ元.Size = New System.Drawing.Size(320, 19)
        Me.TextBox_フォルダ元.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(247, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "※作成先フォルダは空のフォルダを指定してください。"
        '
        'TextBox_フォルダ先
        '
        Me.TextBox_フォルダ先.AllowDrop = True
        Me.TextBox_フォルダ先.Location = New System.Drawing.Point(88, 37)
        Me.TextBox_フォルダ先.Name = "TextBox_フォルダ先"
        Me.TextBox_フォルダ先.Size = New System.Drawing.Size(320, 19)
        Me.TextBox_フォルダ先.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "作成先フォルダ"
        '
        'Button_一括作成
        '
        Me.Button_一括作成.Location = New System.Drawing.Point(254, 423)
        Me.Button_一括作成.Name = "Button_一括作成"
        Me.Button_一括作成.Size = New System.Drawing.Size(200, 23)
        Me.Button_一括作成.TabIndex = 8
        Me.Button_一括作成.Text = "一括作成"
        Me.Button_一括作成.UseVisualStyleBackColor = True
        '
        'Button_参照元
        '
        Me.Button_参照元.Location = New System.Drawing.Point(414, 10)
        Me.Button_参照元.Name = "Button_参照元"
        Me.Button_参照元.Size = New System.Drawing.Size(40, 23)
        Me.Button_参照元.TabIndex = 3
        Me.Button_参照元.Text = "参照"
        Me.Button_参照元.UseVisualStyleBackColor = True
        '
        'Button_参照先
        '
        Me.Button_参照先.Location = New System.Drawing.Point(414, 35)
        Me.Button_参照先.Name = "Button_参照先"
        Me.Button_参照先.Size = New System.Drawing.Size(40, 23)
        Me.Button_参照先.TabIndex = 3
        Me.Button_参照先.Text = "参照"
        Me.Button_参照先.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.RadioButton_コピーライト3)
        Me.GroupBox3.Controls.Add(Me.RadioButton_コピーライト4)
        Me.GroupBox3.Controls.Add(Me.RadioButton_コピーライト2)
        Me.GroupBox3.Controls.Add(Me.RadioButton_コピーライト1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 303)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(448, 114)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GBSヘッダ情報"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "[アーティスト] <?>"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(245, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "[タイトル] データベース名(対応タイトル表のタイトル)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "[コピーライト]"
        '
        'RadioButton_コピーライト3
        '
        Me.RadioButton_コピーライト3.AutoSize = True
        Me.RadioButton_コピーライト3.Location = New System.Drawing.Point(6, 55)
        Me.RadioButton_コピーライト3.Name = "RadioButton_コピーライト3"
        Me.RadioButton_コピーライト3.Size = New System.Drawing.Size(170, 16)
        Me.RadioButton_コピーライト3.TabIndex = 0
        Me.RadioButton_コピーライト3.Text = "(C) YYYY/MM/DD メーカー名"
        Me.RadioButton_コピーライト3.UseVisualStyleBackColor = True
        '
        'RadioButton_コピーライト4
        '
        Me.RadioButton_コピーライト4.AutoSize = True
        Me.RadioButton_コピーライト4.Location = New System.Drawing.Point(182, 55)
        Me.RadioButton_コピーライト4.Name = "RadioButton_コピーライト4"
        Me.RadioButton_コピーライト4.Size = New System.Drawing.Size(124, 16)
        Me.RadioButton_コピーライト4.TabIndex = 0
        Me.RadioButton_コピーライト4.Text = "(C) YYYY メーカー名"
        Me.RadioButton_コピーライト4.UseVisualStyleBackColor = True
        '
        'RadioButton_コピーライト2
        '
        Me.RadioButton_コピーライト2.AutoSize = True
        Me.RadioButton_コピーライト2.Location = New System.Drawing.Point(182, 36)
        Me.RadioButton_コピーライト2.Name = "RadioButton_コピーライト2"
        Me.RadioButton_コピーライト2.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton_コピーライト2.TabIndex = 0
        Me.RadioButton_コピーライト2.Text = "YYYY メーカー名"
        Me.RadioButton_コピーライト2.UseVisualStyleBackColor = True
        '
        'RadioButton_コピーライト1
        '
        Me.RadioButton_コピーライト1.AutoSize = True
        Me.RadioButton_コピーライト1.Checked = True
        Me.RadioButton_コピーライト1.Location = New System.Drawing.Point(6, 36)
        Me.RadioButton_コピーライト1.Name = "RadioButton_コピーライト1"
        Me.RadioButton_コピーライト1.Size = New System.Drawing.Size(150, 16)
        Me.RadioButton_コピーライト1.TabIndex = 0
        Me.RadioButton_コピーライト1.TabStop = True
        Me.RadioButton_コピーライト1.Text = "YYYY/MM/DD メーカー名"
        Me.RadioButton_コピーライト1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.RadioButton_BGM)
        Me.GroupBox1.Controls.Add(Me.RadioButton_ALL)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 64)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "曲種"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(287, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "※分割作成ファイルは、曲種選択に関係なくALLとなります。"
        '
        'RadioButton_BGM
        '
        Me.RadioButton_BGM.AutoSize = True
        Me.RadioButton_BGM.Location = New System.Drawing.Point(116, 18)
        Me.RadioButton_BGM.Name = "RadioButton_BGM"
        Me.RadioButton_BGM.Size = New System.Drawing.Size(257, 16)
        Me.RadioButton_BGM.TabIndex = 0
        Me.RadioButton_BGM.Text = "BGMのみ(BGMがないタイトルはSEのみとなります)"
        Me.RadioButton_BGM.UseVisualStyleBackColor = True
        '
        'RadioButton_ALL
        '
        Me.RadioButton_ALL.AutoSize = True
        Me.RadioButton_ALL.Checked = True
        Me.RadioButton_ALL.Location = New System.Drawing.Point(6, 18)
        Me.RadioButton_ALL.Name = "RadioButton_ALL"
        Me.RadioButton_ALL.Size = New System.Drawing.Size(104, 16)
        Me.RadioButton_ALL.TabIndex = 0
        Me.RadioButton_ALL.TabStop = True
        Me.RadioButton_ALL.Text = "ALL(BGM + SE)"
        Me.RadioButton_ALL.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label_語尾_曲数)
        Me.GroupBox2.Controls.Add(Me.ComboBox_ファイル語尾_曲数)
        Me.GroupBox2.Controls.Add(Me.CheckBox_ファイル語尾_PCM)
        Me.GroupBox2.Controls.Add(Me.CheckBox_ファイル語尾_曲数)
        Me.GroupBox2.Controls.Add(Me.RadioButton_データベース名)
        Me.GroupBox2.Controls.Add(Me.RadioButton_ファイル名)
        Me.GroupBox2.Controls.Add(Me.CheckBox_ファイル語尾_BGM)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 149)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 148)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "作成ファイル名"
        '
        'Label_語尾_曲数
        '
        Me.Label_語尾_曲数.AutoSize = True
        Me.Label_語尾_曲数.Location = New System.Drawing.Point(298, 124)
        Me.Label_語尾_曲数.Name = "Label_語尾_曲数"
        Me.Label_語尾_曲数.Size = New System.Drawing.Size(125, 12)
        Me.Label_語尾_曲数.TabIndex = 6
        Me.Label_語尾_曲数.Text = "(例：ファイル名 [曲数99])"
        '
        'ComboBox_ファイル語尾_曲数
        '
        Me.ComboBox_ファイル語尾_曲数.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox_ファイル語尾_曲数.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ファイル語尾_曲数.FormattingEnabled = True
        Me.ComboBox_ファイル語尾_曲数.Location = New System.Drawing.Point(193, 120)
        Me.ComboBox_ファイル語尾_曲数.Name = "ComboBox_ファイル語尾_曲数"
        Me.ComboBox_ファイル語尾_曲数.Size = New System.Drawing.Size(99, 20)
        Me.ComboBox_ファイル語尾_曲数.TabIndex = 5
        '
        'CheckBox_ファイル語尾_PCM
        '
        Me.CheckBox_ファイル語尾_PCM.AutoSize = True
        Me.CheckBox_ファイル語尾_PCM.Location = New System.Drawing.Point(6, 46)
        Me.CheckBox_ファイル語尾_PCM.Name = "CheckBox_ファイル語尾_PCM"
        Me.CheckBox_ファイル語尾_PCM.Size = New System.Drawing.Size(439, 28)
        Me.CheckBox_ファイル語尾_PCM.TabIndex = 4
        Me.CheckBox_ファイル語尾_PCM.Text = "PCMを使用している場合、ファイル名の語尾にPCMを追加する (例：ファイル名 [PCM B])" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※B：BGM S：SE V：VOICE"
        Me.CheckBox_ファイル語尾_PCM.UseVisualStyleBackColor = True
        '
        'CheckBox_ファイル語尾_曲数
        '
        Me.CheckBox_ファイル語尾_曲数.AutoSize = True
        Me.CheckBox_ファイル語尾_曲数.Location = New System.Drawing.Point(6, 123)
        Me.CheckBox_ファイル語尾_曲数.Name = "CheckBox_ファイル語尾_曲数"
        Me.CheckBox_ファイル語尾_曲数.Size = New System.Drawing.Size(189, 16)
        Me.CheckBox_ファイル語尾_曲数.TabIndex = 2
        Me.CheckBox_ファイル語尾_曲数.Text = "ファイル名の語尾に曲数を追加する"
        Me.CheckBox_ファイル語尾_曲数.UseVisualStyleBackColor = True
        '
        'RadioButton_データベース名
        '
        Me.RadioButton_データベース名.AutoSize = True
        Me.RadioButton_データベース名.Location = New System.Drawing.Point(116, 20)
        Me.RadioButton_データベース名.Name = "RadioButton_データベース名"
        Me.RadioButton_データベース名.Size = New System.Drawing.Size(245, 16)
        Me.RadioButton_データベース名.TabIndex = 1
        Me.RadioButton_データベース名.Text = "データベース名(対応タイトル表のタイトル)と同じ"
        Me.RadioButton_データベース名.UseVisualStyleBackColor = True
        '
        'RadioButton_ファイル名
        '
        Me.RadioButton_ファイル名.AutoSize = True
        Me.RadioButton_ファイル名.Checked = True
        Me.RadioButton_ファイル名.Location = New System.Drawing.Point(6, 20)
        Me.RadioButton_ファイル名.Name = "RadioButton_ファイル名"
        Me.RadioButton_ファイル名.Size = New System.Drawing.Size(98, 16)
        Me.RadioButton_ファイル名.TabIndex = 0
        Me.RadioButton_ファイル名.TabStop = True
        Me.RadioButton_ファイル名.Text = "ファイル名と同じ"
        Me.RadioButton_ファイル名.UseVisualStyleBackColor = True
        '
        'CheckBox_ファイル語尾_BGM
        '
        Me.CheckBox_ファイル語尾_BGM.AutoSize = True
        Me.CheckBox_ファイル語尾_BGM.Enabled = False
        Me.CheckBox_ファイル語尾_BGM.Location = New System.Drawing.Point(6, 80)
        Me.CheckBox_ファイル語尾_BGM.Name = "CheckBox_ファイル語尾_BGM"
        Me.CheckBox_ファイル語尾_BGM.Size = New System.Drawing.Size(303, 28)
        Me.CheckBox_ファイル語尾_BGM.TabIndex = 1
        Me.CheckBox_ファイル語尾_BGM.Text = "ファイル名の語尾にBGMを追加する (例：ファイル名 [BGM])" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※分割作成ファイルは非対応"
        Me.CheckBox_ファイル語尾_BGM.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 669)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(456, 12)
        Me.ProgressBar1.TabIndex = 13
        '
        'ListView_ログ
        '
        Me.ListView_ログ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_ログ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView_ログ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_ログ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_ログ.FullRowSelect = True
        Me.ListView_ログ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_ログ.Location = New System.Drawing.Point(6, 6)
        Me.ListView_ログ.Name = "ListView_ログ"
        Me.ListView_ログ.Size = New System.Drawing.Size(440, 158)
        Me.ListView_ログ.TabIndex = 12
        Me.ListView_ログ.UseCompatibleStateImageBehavior = False
        Me.ListView_ログ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ログ (右クリック：コピー/クリア)"
        Me.ColumnHeader1.Width = 400
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ログコピーToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(168, 26)
        '
        'ログコピーToolStripMenuItem
        '
        Me.ログコピーToolStripMenuItem.Name = "ログコピーToolStripMenuItem"
        Me.ログコピーToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ログコピーToolStripMenuItem.Text = "コピー(クリップボード)"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(9, 467)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(460, 196)
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ListView_ログ)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(452, 170)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ログ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ListView_DB不一致)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(452, 158)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "データベース不一致ファイル"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ListView_DB不一致
        '
        Me.ListView_DB不一致.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_DB不一致.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.ListView_DB不一致.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView_DB不一致.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_DB不一致.Location = New System.Drawing.Point(6, 6)
        Me.ListView_DB不一致.Name = "ListView_DB不一致"
        Me.ListView_DB不一致.Size = New System.Drawing.Size(440, 146)
        Me.ListView_DB不一致.TabIndex = 0
        Me.ListView_DB不一致.UseCompatibleStateImageBehavior = False
        Me.ListView_DB不一致.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 1000
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピークリップボードToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(168, 26)
        '
        'コピークリップボードToolStripMenuItem
        '
        Me.コピークリップボードToolStripMenuItem.Name = "コピークリップボードToolStripMenuItem"
        Me.コピークリップボードToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.コピークリップボードToolStripMenuItem.Text = "コピー(クリップボード)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListView_重複)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(452, 158)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "重複ファイル"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListView_重複
        '
        Me.ListView_重複.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_重複.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.ListView_重複.ContextMenuStrip = Me.ContextMenuStrip3
        Me.ListView_重複.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_重複.Location = New System.Drawing.Point(6, 6)
        Me.ListView_重複.Name = "ListView_重複"
        Me.ListView_重複.Size = New System.Drawing.Size(440, 146)
        Me.ListView_重複.TabIndex = 0
        Me.ListView_重複.UseCompatibleStateImageBehavior = False
        Me.ListView_重複.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 1000
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピークリップボードToolStripMenuItem1})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(168, 26)
        '
        'コピークリップボードToolStripMenuItem1
        '
        Me.コピークリップボードToolStripMenuItem1.Name = "コピークリップボードToolStripMenuItem1"
        Me.コピークリップボードToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.コピークリップボードToolStripMenuItem1.Text = "コピー(クリップボード)"
        '
        '一括作成
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 691)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox_一括作成)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(494, 610)
        Me.Name = "一括作成"
        Me.Text = "一括作成"
        Me.GroupBox_一括作成.ResumeLayout(False)
        Me.GroupBox_一括作成.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_一括作成 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_フォルダ元 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_フォルダ先 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_一括作成 As System.Windows.Forms.Button
    Friend WithEvents Button_参照元 As System.Windows.Forms.Button
    Friend WithEvents Button_参照先 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_コピーライト3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_コピーライト4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_コピーライト2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_コピーライト1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_BGM As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ALL As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_ファイル語尾_PCM As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_ファイル語尾_曲数 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton_データベース名 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ファイル名 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_ファイル語尾_BGM As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ListView_ログ As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ログコピーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label_語尾_曲数 As Label
    Friend WithEvents ComboBox_ファイル語尾_曲数 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents ListView_DB不一致 As ListView
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ListView_重複 As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents コピークリップボードToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As ContextMenuStrip
    Friend WithEvents コピークリップボードToolStripMenuItem1 As ToolStripMenuItem
End Class
