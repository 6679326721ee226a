''' <summary>
''' Edits the master name, answer, hint and password held in shared values and saves them, with 500
''' stored records, to kioku5.dat. The answer must first pass Button2, which caches the stored
''' password in pas_str and unlocks CheckBox4. Button1 saves only while that cached password still
''' matches and the two new-password boxes agree. Before each save, the answer and password are
''' written as character codes shifted by an offset, and the file is then handed to angouka.
''' MenuItem2 resets the credentials to defaults, wiping or keeping the records depending on
''' kowasuBln.
''' </summary>
Public Class Form2

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 初期化の後、初期化を追加します。

    End Sub

    ''' <summary>
    ''' One Form5 instance is created with this form, and Button3 shows that same instance each
    ''' time.
    ''' </summary>
    Dim form5 As New Form5()
    Dim nagasaInt As Integer
    Dim tempoStr As String
    Dim ichiStr As String
    ''' <summary>
    ''' Holds the password revealed by a correct answer in Button2, and CheckBox2 toggles between it
    ''' and the mask.
    ''' </summary>
    Dim pas_str As String
    Dim aikotoba_wStr As String
    Dim pas_wStr As String

    ''' <summary>
    ''' The answer and password boxes are pre-filled only when all four shared values equal the
    ''' defaults written by MenuItem2.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = aimotoStr
        TextBox3.Text = hintoStr
        CheckBox4.Checked = kowasuBln
        CheckBox4.Enabled = False
        If aimotoStr = "このプログラムの名" And hintoStr = "実行ファイルの名前です" _
        And aikotobaStr = "anshin_pas" And pasStr = "anshin_pas" Then
            TextBox2.Text = aikotobaStr
            TextBox6.Text = pasStr
        End If
    End Sub
    ''' <summary>
    ''' A single counter shared by every encoding loop, which resets it to 0 before each use.
    ''' </summary>
    Dim i As Integer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TextBox2.Text = aikotobaStr Then
            TextBox6.Text = pasStr
            pas_str = pasStr
            If Not TextBox6.Text Is "" Then
                TextBox6.Text = "●非表示●"
            End If
            Label8.Text = "ＯＫ"
            ' The checkbox that sets kowasuBln stays locked until the answer has been accepted
            ' here.
            CheckBox4.Enabled = True
        Else
            Label8.Text = "ダメ"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '"はファイルから読み戻せない
        If InStr(TextBox1.Text & TextBox3.Text, """") > 0 Then
            MsgBox("""は使えません。")
            Exit Sub
        End If
        ' Int(Rnd() * 100) gives 0 to 99, and a 0 is redrawn as Int(Rnd() * 99) + 1, so the offset
        ' saved here is always 1 to 99.
        iriguchiheniInt = Int(Rnd() * 100)
        If iriguchiheniInt = 0 Then
            iriguchiheniInt = Int(Rnd() * 99) + 1
        End If
        CheckBox2.Checked = False
        ' Restoring the cached value means the check below passes only after Button2 has accepted
        ' the answer, because only Button2 copies pasStr into pas_str.
        TextBox6.Text = pas_str
        If TextBox6.Text = pasStr And TextBox4.Text = TextBox5.Text Then
            aimotoStr = TextBox1.Text
            If TextBox2.Text = "" Then
                MsgBox("合い言葉は前のを継承されます。")
            Else
                aikotobaStr = TextBox2.Text
            End If
            hintoStr = TextBox3.Text
            ' Without CheckBox3, the old password is kept even if TextBox4 and TextBox5 hold a new
            ' one.
            If CheckBox3.Checked = True Then
                pasStr = TextBox4.Text
            End If
            TextBox6.Text = pasStr
            nagasaInt = Len(aikotobaStr)
            tempoStr = ""
            i = 0
            Do Until nagasaInt = i
                i += 1
                ichiStr = Mid(aikotobaStr, i, 1)
                ' Each character becomes its Asc code plus the offset, followed by "+": with
                ' offset 3, "ab" gives 97+3 and 98+3, so "100+101+".
                tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
            Loop
            aikotoba_wStr = tempoStr
            nagasaInt = Len(pasStr)
            tempoStr = ""
            i = 0
            Dim kaisu As Integer
            Do Until nagasaInt = i
                i += 1
                ichiStr = Mid(pasStr, i, 1)
                tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
            Loop
            pas_wStr = tempoStr

            iInt = 1
            ' Header order is kowasuBln, kakushiInt, offset, name, encoded answer, hint, encoded
            ' password, kowasuDtm, dokoStr(0), then 500 records of nine fields for indexes 1 to
            ' 500; anything reading the file must follow this sequence.
            FileOpen(1, "kioku5.dat", OpenMode.Output)

            Write(1, kowasuBln)
            Write(1, kakushiInt)
            Write(1, iriguchiheniInt)
            Write(1, aimotoStr)
            Write(1, aikotoba_wStr)
            Write(1, hintoStr)
            Write(1, pas_wStr)
            Write(1, kowasuDtm)
            Write(1, dokoStr(0))
            For kaisu = 1 To 500
                ' Record numbers are rewritten as their index on every save.
                noInt(iInt) = iInt
                Write(1, kazuInt(iInt))
                Write(1, noInt(iInt))
                Write(1, hizukeDtm(iInt))
                Write(1, dokoStr(iInt))
                Write(1, idStr(iInt))
                Write(1, paswStr(iInt))
                Write(1, obeStr(iInt))
                Write(1, kenskukeyStr(iInt))
                Write(1, memoStr(iInt))
                iInt += 1
            Next
            FileClose(1)
            angouka()
            MsgBox("書込完了")
        Else
            MsgBox("パスワードが一致していません")
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            If Not TextBox6.Text Is "" Then
                TextBox6.Text = "●非表示●"
            End If
        Else
            TextBox6.Text = pas_str
        End If

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' With kowasuBln set, the file is rewritten with default name, hint, answer and password,
        ' and every record is cleared with kazuInt set to 500.
        If kowasuBln = True Then

            FileOpen(1, "kioku5.dat", OpenMode.Output)
            aimotoStr = "このプログラムの名"
            aikotobaStr = "anshin_pas"
            hintoStr = "実行ファイルの名前です"
            pasStr = "anshin_pas"
            nagasaInt = Len(aikotobaStr)
            tempoStr = ""
            i = 0
            ' This encoding still uses the current offset, because the offset is only zeroed
            ' further down.
            Do Until nagasaInt = i
                i += 1
                ichiStr = Mid(aikotobaStr, i, 1)
                tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
            Loop
            aikotoba_wStr = tempoStr

            nagasaInt = Len(pasStr)
            tempoStr = ""
            i = 0
            Dim kaisu As Integer
            Do Until nagasaInt = i
                i += 1
                ichiStr = Mid(pasStr, i, 1)
                tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
            Loop
            pas_wStr = tempoStr
            iInt = 1
            Write(1, kowasuBln)
            Write(1, kakushiInt)
            Write(1, iriguchiheniInt)
            Write(1, aimotoStr)
            Write(1, aikotoba_wStr)
            Write(1, hintoStr)
            Write(1, pas_wStr)
            Write(1, kowasuDtm)
            dokoStr(0) = Nothing
            Write(1, dokoStr(0))
            For kaisu = 1 To 500
                kazuInt(iInt) = 500
                noInt(iInt) = iInt
                hizukeDtm(iInt) = Nothing
                dokoStr(iInt) = ""
                idStr(iInt) = ""
                paswStr(iInt) = ""
                obeStr(iInt) = ""
                kenskukeyStr(iInt) = ""
                memoStr(iInt) = ""
                Write(1, kazuInt(iInt))
                Write(1, noInt(iInt))
                Write(1, hizukeDtm(iInt))
                Write(1, dokoStr(iInt))
                Write(1, idStr(iInt))
                Write(1, paswStr(iInt))
                Write(1, obeStr(iInt))
                Write(1, kenskukeyStr(iInt))
                Write(1, memoStr(iInt))
                iInt += 1
            Next
            FileClose(1)
            angouka()
        End If
            ' This part runs whatever kowasuBln holds: the offset becomes 0 and kowasuDtm is set
            ' one day ahead of now.
            iriguchiheniInt = 0
            kowasuDtm = Now()
            kowasuDtm = DateAdd(DateInterval.Day, 1, kowasuDtm)
            aikotobaStr = "anshin_pas"
            pasStr = "anshin_pas"
            nagasaInt = Len(aikotobaStr)
            tempoStr = ""
            i = 0
            Do Until nagasaInt = i
                i += 1
                ichiStr = Mid(aikotobaStr, i, 1)
                ' With offset 0 the codes are unshifted, so "anshin_pas" starts "97+110+".
                tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
            Loop
            aikotoba_wStr = tempoStr

            nagasaInt = Len(pasStr)
            tempoStr = ""
            i = 0
            Do Until nagasaInt = i
                i += 1
                ichiStr = Mid(pasStr, i, 1)
                tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
            Loop
            pas_wStr = tempoStr
            ' Without kowasuBln, the file is rewritten keeping the current name, hint and record
            ' texts, but with the answer and password at their defaults.
            If kowasuBln = False Then
                iInt = 1
                FileOpen(1, "kioku5.dat", OpenMode.Output)

                Write(1, kowasuBln)
                Write(1, kakushiInt)
                Write(1, iriguchiheniInt)
                Write(1, aimotoStr)
                Write(1, aikotoba_wStr)
                Write(1, hintoStr)
                Write(1, pas_wStr)
                Write(1, kowasuDtm)
                Write(1, dokoStr(0))
                For kaisu = 1 To 500
                    Write(1, kazuInt(iInt))
                    noInt(iInt) = iInt
                    Write(1, noInt(iInt))
                    ' Record dates are cleared, and string fields that are Nothing become ""
                    ' before being written.
                    hizukeDtm(iInt) = Nothing
                    Write(1, hizukeDtm(iInt))
                    If dokoStr(iInt) = Nothing Then
                        dokoStr(iInt) = ""
                    End If
                    Write(1, dokoStr(iInt))
                    If idStr(iInt) = Nothing Then
                        idStr(iInt) = ""
                    End If
                    Write(1, idStr(iInt))
                    If paswStr(iInt) = Nothing Then
                        paswStr(iInt) = ""
                    End If
                    Write(1, paswStr(iInt))
                    If obeStr(iInt) = Nothing Then
                        obeStr(iInt) = ""
                    End If
                    Write(1, obeStr(iInt))
                    If kenskukeyStr(iInt) = Nothing Then
                        kenskukeyStr(iInt) = ""
                    End If
                    Write(1, kenskukeyStr(iInt))
                    If memoStr(iInt) = Nothing Then
                        memoStr(iInt) = ""
                    End If
                    Write(1, memoStr(iInt))
                    iInt += 1
                Next
                FileClose(1)
                angouka()
                MsgBox(dokoStr(0))
                ' The name, hint and checkbox are refreshed from the shared values so the form
                ' matches what was written.
                TextBox1.Text = aimotoStr
                TextBox3.Text = hintoStr
                CheckBox4.Checked = kowasuBln
                CheckBox4.Enabled = False
            End If
        MsgBox("鍵を破壊しました。")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form5.Show()
    End Sub

    Private Sub Form2_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Opening kioku5.dat for Output and closing it at once leaves the file empty, which
        ' happens only when intmytest is 0 and deta5 is 1.
        If intmytest = 0 Then
            If deta5 = 1 Then
                FileOpen(2, "kioku5.dat", OpenMode.Output)
                FileClose(2)
            End If
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' The checkbox state is copied into kowasuBln, which becomes the first field of the next
        ' save.
        If CheckBox4.Checked Then
            kowasuBln = True
        Else
            kowasuBln = False
        End If
    End Sub
End Class
