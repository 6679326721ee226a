<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "鍵を壊す"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "鍵を壊す"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(436, 432)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(158, 32)
        Me.CheckBox3.TabIndex = 43
        Me.CheckBox3.Text = "変更する"
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(260, 336)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(158, 32)
        Me.CheckBox2.TabIndex = 42
        Me.CheckBox2.Text = "ブラインド"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(436, 336)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 32)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "英数推奨"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(176, 624)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 32)
        Me.Label8.TabIndex = 40
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(488, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(124, 48)
        Me.Button3.TabIndex = 37
        Me.Button3.Text = "ヘルプ"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(35, 608)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(141, 48)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "チェック"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(436, 608)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 48)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "変更"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(31, 368)
        Me.TextBox6.MaxLength = 20
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(581, 31)
        Me.TextBox6.TabIndex = 34
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(31, 336)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(211, 32)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "今までのパスワード"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(31, 544)
        Me.TextBox5.MaxLength = 20
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TextBox5.Size = New System.Drawing.Size(581, 31)
        Me.TextBox5.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(31, 512)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(246, 32)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "パスワードをもう一度"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(31, 464)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(581, 31)
        Me.TextBox4.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(31, 432)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 32)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "変更するパスワード"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(31, 272)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(581, 31)
        Me.TextBox3.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(31, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(581, 32)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "答えのヒント　違うヒントや　空も大丈夫"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(31, 176)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(581, 31)
        Me.TextBox2.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(581, 32)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "その答えです。(ひらがな、カタカナ、英数可能)チェック押して"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(31, 80)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(581, 31)
        Me.TextBox1.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(31, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 32)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "質問を設定します"
        '
        'CheckBox4
        '
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(35, 0)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(229, 48)
        Me.CheckBox4.TabIndex = 46
        Me.CheckBox4.Text = "鍵を壊すと削除"
        '
        'Form2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(11, 24)
        Me.ClientSize = New System.Drawing.Size(645, 681)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form2"
        Me.Text = "anshin_pas 入り口管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
End Class
