Partial Public Class Form5
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(598, 32)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "・kioku5.dat に変わりました。"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(598, 80)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "・記事の削除は上書して消します。その後、書込をしてください。"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(18, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(598, 32)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "・記憶できる件数は 500個です。"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(598, 48)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "・一番上のチェックボックスは質問の答えを入れチェックを押して合っていれば変えられます。"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(598, 48)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "・これは anshin_pas と言うソフトです。"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(598, 96)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "・パスワードの記号は　! # $ % ' ( ) * + - . : ; = ? @ [ \ ] _ ` { } ~　をカバーしていますが、それ以外、それ以下の可能性が有ります。"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(18, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(598, 32)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "・入室パスワードは、規制がかかっていません。"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(18, 368)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(598, 48)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "・パスワードの変更は内容を入れてチェックボックスにチェックを入れて変更してください。"
        '
        'Form5
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(11, 24)
        Me.ClientSize = New System.Drawing.Size(724, 446)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form5"
        Me.Text = "一口メモ"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
