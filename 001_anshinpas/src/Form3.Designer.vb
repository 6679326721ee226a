<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(444, 678)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(176, 48)
        Me.Button5.TabIndex = 49
        Me.Button5.Text = "検索"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(240, 854)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(355, 32)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "安心パス Ver1.6  melnedor"
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(151, 195)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(136, 32)
        Me.CheckBox1.TabIndex = 47
        Me.CheckBox1.Text = "隠しておく"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(22, 790)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(106, 48)
        Me.Button6.TabIndex = 46
        Me.Button6.Text = "ここ"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(145, 662)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(247, 32)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "日付と時刻"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(444, 742)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 48)
        Me.Button4.TabIndex = 44
        Me.Button4.Text = "書込"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(145, 742)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(247, 48)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "現在の日付と時間"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(22, 838)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(106, 48)
        Me.Button2.TabIndex = 42
        Me.Button2.Text = "下げる"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(22, 742)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 48)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "上げる"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(145, 694)
        Me.TextBox8.MaxLength = 50
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(247, 31)
        Me.TextBox8.TabIndex = 40
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(40, 694)
        Me.TextBox7.MaxLength = 3
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(70, 31)
        Me.TextBox7.TabIndex = 39
        Me.TextBox7.Text = "1"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(40, 662)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 32)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Ｎｏ．"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(22, 518)
        Me.TextBox6.MaxLength = 1000
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox6.Size = New System.Drawing.Size(598, 128)
        Me.TextBox6.TabIndex = 37
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(22, 486)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(194, 32)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "メモ(メール、URL)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(22, 422)
        Me.TextBox5.MaxLength = 50
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(598, 31)
        Me.TextBox5.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 390)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 32)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "検索キーワード"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(22, 326)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(598, 31)
        Me.TextBox4.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(22, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 32)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "覚えるヒント"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(22, 195)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 26)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "パスワード"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(22, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(334, 32)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "ＩＤも入れる(書かなくても良い)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(22, 38)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(598, 31)
        Me.TextBox1.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(22, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 32)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "どこのパスワード"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(141, 800)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 32)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "500"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(22, 137)
        Me.TextBox9.MaxLength = 50
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(598, 31)
        Me.TextBox9.TabIndex = 51
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(22, 233)
        Me.TextBox10.MaxLength = 50
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(598, 31)
        Me.TextBox10.TabIndex = 52
        '
        'Form3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(11, 24)
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(644, 929)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form3"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "anshin_pas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
