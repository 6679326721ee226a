''' <summary>
''' Shows and edits one of 500 numbered records held in shared arrays indexed by countInt, and saves
''' all of them to kioku5.dat. Load, the previous and next buttons, and the jump button each copy
''' the fields at the current index into the text boxes. CheckBox1 and its handler decide whether
''' TextBox10 shows the stored password or a mask. The save button checks the on-screen fields,
''' writes them back into the arrays at countInt, rewrites the whole file and then calls angouka.
''' Closing the form may empty the file, and it always ends the application.
''' </summary>
Public Class Form3
    Dim nagasaInt As Integer
    Dim tempoStr, ichiStr As String
    Dim aikotoba_wStr, pas_wStr As String
    ''' <summary>
    ''' i is a form-level counter shared by every character loop in Button4_Click, and each loop
    ''' resets it to 0 first.
    ''' </summary>
    Dim i As Integer

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox7.Text = noInt(countInt)
        TextBox8.Text = hizukeDtm(countInt)
        TextBox1.Text = dokoStr(countInt)
        TextBox9.Text = idStr(countInt)
        ' A record with a stored password gets the box checked and TextBox10 masked. Setting
        ' Checked here also raises CheckBox1_CheckedChanged, which applies the same rule.
        If redpaswStr(countInt) <> "" Then
            CheckBox1.Checked = True
            TextBox10.Text = "●非公開●"
        Else
            TextBox10.Text = ""
            If CheckBox1.Checked = True Then
                CheckBox1.Checked = False
            End If
        End If
        TextBox4.Text = obeStr(countInt)
        TextBox5.Text = kenskukeyStr(countInt)
        TextBox6.Text = memoStr(countInt)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '-----------前へ

        Try
            ' Comparing the text with numbers converts it, so non-numeric input throws and lands
            ' in the Catch. A value typed within 0 to 500 is replaced by the current countInt, so
            ' stepping starts from the record on screen. A negative value matches neither branch
            ' and is left alone.
            If TextBox7.Text >= 0 And TextBox7.Text <= 500 Then
                TextBox7.Text = countInt
            ElseIf TextBox7.Text > 500 Then
                TextBox7.Text = 500
                countInt = 500
            End If
        Catch
            MsgBox("正の数値を入れてください")
            TextBox7.Text = 1
            countInt = 1
        End Try

        ' Index 500 is the last record, so at 500 the increment is skipped and the same record is
        ' reloaded. Example: countInt 499 becomes 500, and pressing again stays at 500.
        If countInt >= 500 Then
            TextBox7.Text = 500
            countInt = 500
            GoTo metin
        End If

        countInt = countInt + 1
        TextBox7.Text = countInt

metin:

        ' TextBox7 is refreshed from noInt for the record, not from countInt itself.
        TextBox7.Text = noInt(countInt)
        TextBox8.Text = hizukeDtm(countInt)
        TextBox1.Text = dokoStr(countInt)
        TextBox9.Text = idStr(countInt)
        If redpaswStr(countInt) <> "" Then
            CheckBox1.Checked = True
            TextBox10.Text = "●非公開●"
        Else
            TextBox10.Text = ""
            If CheckBox1.Checked = True Then
                CheckBox1.Checked = False
            End If
        End If
        TextBox4.Text = obeStr(countInt)
        TextBox5.Text = kenskukeyStr(countInt)
        TextBox6.Text = memoStr(countInt)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '-----------後へ

        Try
            If TextBox7.Text >= 0 And TextBox7.Text <= 500 Then
                TextBox7.Text = countInt
            ElseIf TextBox7.Text > 500 Then
                TextBox7.Text = 500
                countInt = 500
            End If
        Catch
            MsgBox("正の数値を入れてください")
            TextBox7.Text = 1
            countInt = 1
        End Try

        ' Record 1 is the first, so at 1 or below countInt is held at 1 and the decrement is
        ' skipped. Example: 2 becomes 1, and pressing again stays at 1.
        If countInt <= 1 Then
            TextBox7.Text = 1
            countInt = 1
            GoTo matae
        End If

        countInt = countInt - 1
        TextBox7.Text = countInt

matae:

        TextBox7.Text = noInt(countInt)
        TextBox8.Text = hizukeDtm(countInt)
        TextBox1.Text = dokoStr(countInt)
        TextBox9.Text = idStr(countInt)
        If redpaswStr(countInt) <> "" Then
            CheckBox1.Checked = True
            TextBox10.Text = "●非公開●"
        Else
            TextBox10.Text = ""
            If CheckBox1.Checked = True Then
                CheckBox1.Checked = False
            End If
        End If
        TextBox4.Text = obeStr(countInt)
        TextBox5.Text = kenskukeyStr(countInt)
        TextBox6.Text = memoStr(countInt)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '場所指定

        Try
            ' Clamps the typed number into 1 to 500 before use. Non-numeric text throws in the
            ' comparison and is reset to 1 by the Catch.
            If TextBox7.Text <= 0 Then
                TextBox7.Text = 1
            End If

            If TextBox7.Text >= 501 Then
                TextBox7.Text = 500
            End If
        Catch
            MsgBox("正の数値を入れてください")
            TextBox7.Text = 1
        End Try

        ' Unlike the step buttons, this copies the typed number straight into countInt and does
        ' not rewrite TextBox7 from noInt.
        If TextBox7.Text > 0 And TextBox7.Text < 501 Then
            countInt = TextBox7.Text
            TextBox8.Text = hizukeDtm(countInt)
            TextBox1.Text = dokoStr(countInt)
            TextBox9.Text = idStr(countInt)
            If redpaswStr(countInt) <> "" Then
                CheckBox1.Checked = True
                TextBox10.Text = "●非公開●"
            Else
                TextBox10.Text = ""
                If CheckBox1.Checked = True Then
                    CheckBox1.Checked = False
                End If
            End If
            TextBox4.Text = obeStr(countInt)
            TextBox5.Text = kenskukeyStr(countInt)
            TextBox6.Text = memoStr(countInt)
        End If
        '-------------------------------------------
    End Sub

    ''' <summary>
    ''' Fills TextBox8 with the current date and time, which the save routine then stores as the
    ''' record's date.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '現在の日付と時間

        TextBox8.Text = Now

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Unchecking reveals the stored password in TextBox10. Checking masks it only when one
        ' exists. With an empty password the box unchecks itself, which re-enters this handler
        ' through the Else branch and shows the empty string.
        If CheckBox1.Checked = True Then
            If redpaswStr(countInt) <> "" Then
                CheckBox1.Checked = True
                TextBox10.Text = "●非公開●"
            Else
                TextBox10.Text = ""
                If CheckBox1.Checked = True Then
                    CheckBox1.Checked = False
                End If
            End If
        Else
            TextBox10.Text = redpaswStr(countInt)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim theform As New Form4
        Try
            ' Assigning the text to an Integer throws on non-numeric input, which the Catch turns
            ' into 1. The range check then pulls anything outside 1 to 500 back to 1 before this
            ' form is hidden and Form4 is shown.
            basyoInt = TextBox7.Text
        Catch
            basyoInt = 1
        End Try
        If basyoInt > 500 Or basyoInt < 1 Then
            basyoInt = 1
        End If
        Hide() '隠す。
        theform.Show() 'NewFormを表示。

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '暗号化
        Dim nagasa As Integer
        Dim Moji, mojistr As String
        Dim intkazu As Integer

        Dim line() As String
        Dim lnx As Integer

        ' A checked box means TextBox10 holds the mask, not the password. Unchecking reveals the
        ' real value through CheckBox1_CheckedChanged, and the user must press save again.
        If CheckBox1.Checked = True Then
            CheckBox1.Checked = False
            Exit Sub
        End If
        '"はファイルから読み戻せない
        If InStr(TextBox1.Text & TextBox9.Text & TextBox4.Text & TextBox5.Text & TextBox6.Text, """") > 0 Then
            MsgBox("""は使えません。")
            Exit Sub
        End If

        ' Int(Rnd()*100) yields 0 to 99, and a zero is redrawn as Int(Rnd()*99)+1. So intkazu is 1
        ' to 99, and it is stored in kazuInt for this record.
        intkazu = Int(Rnd() * 100)
        If intkazu = 0 Then intkazu = Int(Rnd() * 99) + 1

        nagasa = Len(TextBox10.Text)
        mojistr = ""
        i = 0
        Do While nagasa <> i
            Moji = Mid(TextBox10.Text, i + 1, 1)
            ' Only ASCII letters, digits and the listed symbols pass; any other character aborts
            ' the save before anything is stored.
            If Moji Like "[a-zA-Z0-9_.@:;`(){}~'=?$%\[]" Or Moji = "!" Or Moji = "#" Or Moji = "*" Or Moji = "+" Or Moji = "-" Or Moji = "]" Then
                ' Because + binds tighter than &, each character becomes its code plus intkazu
                ' followed by "+". For "Ab" with intkazu 7 this gives "72+105+".
                mojistr = mojistr & Asc(Moji) + intkazu & "+"
            Else
                MsgBox("パスワードに不適切な文字が使われています。")
                Exit Sub
            End If
            i += 1
        Loop
        '文字列を＋記号で区切るという処理
        line = Split(mojistr, "+")
        TextBox10.Text = ""
        lnx = 0
        redpaswStr(countInt) = ""
        ' Split leaves an empty last element after the trailing "+", so stopping at UBound decodes
        ' every real code. Subtracting intkazu restores the typed characters, so TextBox10 ends
        ' with the same text. An empty password gives one empty element and no iterations.
        Do Until UBound(line) = lnx
            redpaswStr(countInt) = redpaswStr(countInt) & Chr(line(lnx) - intkazu)
            lnx += 1
        Loop
        TextBox10.Text = redpaswStr(countInt)
        '-------------------------------

        Try
            ' A value that is not a recognized date is replaced by Now before it is stored in
            ' hizukeDtm.
            If IsDate(TextBox8.Text) = False Then
                TextBox8.Text = Now
            End If
        Catch
            MsgBox("日付と時刻を入れてください。")
            TextBox8.Text = Now
        End Try

        ' aikotobaStr and pasStr are encoded the same way for the file header: each character code
        ' is offset by iriguchiheniInt and followed by "+".
        nagasa = Len(aikotobaStr)
        tempoStr = ""
        i = 0
        Do While nagasa <> i
            i += 1
            Moji = Mid(aikotobaStr, i, 1)
            tempoStr = tempoStr & Asc(Moji) + iriguchiheniInt & "+"
        Loop
        aikotoba_wStr = tempoStr 'loop文の外に出しておかないと１文字目しか書き込まれない

        nagasa = Len(pasStr)
        tempoStr = ""
        i = 0
        Do While nagasa <> i
            i += 1
            Moji = Mid(pasStr, i, 1)
            tempoStr = tempoStr & Asc(Moji) + iriguchiheniInt & "+"
        Loop
        pas_wStr = tempoStr 'loop文の外に出しておかないと１文字目しか書き込まれない

        kazuInt(countInt) = intkazu
        hizukeDtm(countInt) = TextBox8.Text
        dokoStr(countInt) = TextBox1.Text
        idStr(countInt) = TextBox9.Text
        ' paswStr keeps the offset codes from mojistr, not the plain text, and kazuInt holds the
        ' offset that reverses them.
        paswStr(countInt) = mojistr
        obeStr(countInt) = TextBox4.Text
        kenskukeyStr(countInt) = TextBox5.Text
        memoStr(countInt) = TextBox6.Text

        '全て書込み -----------------------------------------------
        iInt = 1
        ' OpenMode.Output truncates kioku5.dat, so all 500 records are rewritten on every save,
        ' after eight header values and an empty dokoStr(0).
        FileOpen(1, "kioku5.dat", OpenMode.Output)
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
        Do Until iInt > 500
            ' noInt is renumbered to its slot, and each record is written as nine fields in this
            ' fixed order.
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
        Loop
        FileClose(1)

        ' angouka runs only after FileClose, once the file has been fully written.
        Call angouka()
        MsgBox("書込完了")

    End Sub

    Private Sub Form3_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Opening kioku5.dat for Output and closing it at once leaves it empty. This happens only
        ' when intmytest is 0 and deta5 is 1.
        If intmytest = 0 Then
            If deta5 = 1 Then
                '空き容量0を書く
                FileOpen(2, "kioku5.dat", OpenMode.Output)
                FileClose(2)
            End If
        End If

        End '強制終了
    End Sub
End Class
