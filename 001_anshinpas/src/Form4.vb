''' <summary>
''' Searches shared arrays of entries for the words typed into TextBox1 and opens Form3 at the first
''' entry that matches. The query is split on full-width spaces if any are present, otherwise on
''' half-width spaces, and at most five terms are used. Button1 scans dokoStr and Button2 scans
''' kenskukeyStr, up to index 500, requiring every term (AND) or any term (OR) as a literal
''' substring. A hit is passed on through countInt, this form hides and a new Form3 is shown;
''' running past 500 resets the start index and countInt to 1.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Both arrays are replaced wholesale by Split on each search, so their declared size of 31
    ''' slots does not limit the number of terms.
    ''' </summary>
    Dim kensa1Str(30) As String
    Dim kensa2Str(30) As String
    ''' <summary>
    ''' Scans dokoStr from kensakobasyo1Int; a hit leaves that index one past the match, so pressing
    ''' again with the same text resumes after the previous hit.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '検索　［ 像 ］のパスワードで検索　（文節）
        Dim Form3 As New Form3
        Dim hatenInt As Integer
        Dim kazuInt As Integer
        Dim kensakuwordStr, dokostr2 As String
        'ここで東〇を検索する。
        disptext1Str = TextBox1.Text
        '全角検索語、又（及び）半角検索語があるか調べる
        If System.Text.RegularExpressions.Regex.IsMatch(disptext1Str, "　") Then
            '全角ならキーワードを　を区切りとして配列に分ける
            kensa1Str = Split(disptext1Str, "　")
        Else
            'なら半角スペースを区切りで分ける
            kensa1Str = Split(disptext1Str, " ")
        End If
        '順に検索
        hatenInt = UBound(kensa1Str)
        ' An empty query splits into a single empty term, so this branch restarts from basyoInt
        ' and stops at the first entry exactly equal to the empty string rather than one
        ' containing it.
        If disptext1Str = "" Then
            'ワード無し検索　カウントをリセット
            kensakuwordStr = ""
            'カウントを保留
            kensakobasyo1Int = basyoInt
            Do
                'loop
                If kensakobasyo1Int > 500 Then
                    Exit Do
                End If
                ' kazuInt counts matched terms within one entry and restarts at zero for each
                ' entry; with hatenInt at 0 here, one match satisfies both AND and OR.
                kazuInt = 0
                If CheckBox2.Checked Then
                    '大文字区別する
                    dokostr2 = dokoStr(kensakobasyo1Int)
                    kensakuwordStr = kensa1Str(0)
                Else
                    'しない
                    dokostr2 = LCase(dokoStr(kensakobasyo1Int))
                    kensakuwordStr = LCase(kensa1Str(0))
                End If
                'もし kazuInt > ０　=　見つかったよ
                If Equals(dokostr2, kensakuwordStr) And hatenInt = 0 Then
                    kazuInt = kazuInt + 1
                    'ＡＮＤかＯＲか
                    If CheckBox1.Checked Then
                        'ＡＮＤ検索（すべてを含める）
                        If kazuInt >= hatenInt + 1 Then
                            MsgBox("見つかったよ。")
                            ' countInt carries the matched index to Form3, and the increment below
                            ' makes the next scan begin at the following entry.
                            countInt = kensakobasyo1Int
                            kensakobasyo1Int = kensakobasyo1Int + 1
                            Me.Hide()
                            Form3.Show()
                            Exit Sub
                        End If
                    Else
                        'ＯＲ検索（含めば可）
                        If kazuInt >= 1 Then
                            MsgBox("見つかったよ。")
                            countInt = kensakobasyo1Int
                            kensakobasyo1Int = kensakobasyo1Int + 1
                            Me.Hide()
                            Form3.Show()
                            Exit Sub
                        End If
                    End If
                End If
                kensakobasyo1Int = kensakobasyo1Int + 1
            Loop
            ' After index 500 the scan gives up, and both the start index and countInt go back to
            ' 1, so the next search starts from entry 1.
            MsgBox("検索終わりだよ")
            kensakobasyo1Int = 1
            countInt = 1
            Exit Sub
        End If
        'ワード検索
        disptext1Str = TextBox1.Text
        '全角検索語、又（及び）半角検索語があるか調べる
        If System.Text.RegularExpressions.Regex.IsMatch(disptext1Str, "　") Then
            '全角ならキーワードを　を区切りとして配列に分ける
            kensa1Str = Split(disptext1Str, "　")
        Else
            'なら半角スペースを区切りで分ける
            kensa1Str = Split(disptext1Str, " ")
        End If
        '順に検索
        hatenInt = UBound(kensa1Str)
        ' UBound of the split result is the term count minus one; for "a b c d e f" it is 5, so it
        ' is cut to 4 and only a to e are tested.
        If hatenInt >= 5 Then
            MsgBox("検索語を先頭から５文節検索します。")
            hatenInt = 4
        End If
        ' Unlike the empty-query branch, this scan starts wherever kensakobasyo1Int was left: by
        ' an earlier hit, by the end-of-scan reset, or by TextBox1_TextChanged.
        Do
            'loop
            If kensakobasyo1Int > 500 Then
                Exit Do
            End If
            kazuInt = 0
            ' Terms are tested in order against the same entry; in AND mode with three terms the
            ' entry is accepted only when the third match raises kazuInt to 3, while in OR mode
            ' the first matching term ends the search.
            For kaisuInt As Integer = 0 To hatenInt
                ' When CheckBox2 is checked, text is compared as is; otherwise both the entry and
                ' the term are lowered with LCase, so "Abc" finds "aBC".
                If CheckBox2.Checked Then
                    '大文字区別する
                    dokostr2 = dokoStr(kensakobasyo1Int)
                    kensakuwordStr = kensa1Str(kaisuInt)
                Else
                    'しない
                    dokostr2 = LCase(dokoStr(kensakobasyo1Int))
                    kensakuwordStr = LCase(kensa1Str(kaisuInt))
                End If
                ' Each term is matched as plain text, so . * ( and similar characters stand for
                ' themselves. An empty term matches any string.
                If System.Text.RegularExpressions.Regex.IsMatch(dokostr2, System.Text.RegularExpressions.Regex.Escape(kensakuwordStr)) Then
                    'もし kazuInt > ０　=　見つかったよ
                    kazuInt = kazuInt + 1
                    'ＡＮＤかＯＲか
                    If CheckBox1.Checked Then
                        'ＡＮＤ検索（すべてを含める）
                        If kazuInt >= hatenInt + 1 Then
                            MsgBox("見つかったよ。")
                            countInt = kensakobasyo1Int
                            kensakobasyo1Int = kensakobasyo1Int + 1
                            Me.Hide()
                            Form3.Show()
                            Exit Sub
                        End If
                    Else
                        'ＯＲ検索（含めば可）
                        If kazuInt >= 1 Then
                            MsgBox("見つかったよ。")
                            countInt = kensakobasyo1Int
                            kensakobasyo1Int = kensakobasyo1Int + 1
                            Me.Hide()
                            Form3.Show()
                            Exit Sub
                        End If
                    End If
                End If
            Next
            ' Moves to the next entry only after no term completed a match on this one.
            kensakobasyo1Int = kensakobasyo1Int + 1
        Loop
        MsgBox("検索終わりだよ")
        kensakobasyo1Int = 1
        countInt = 1
    End Sub
    ''' <summary>
    ''' Same scan as Button1, but over kenskukeyStr.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '検索　［ 像 ］のパスワードで検索　（文節）
        Dim Form3 As New Form3
        ' Differs from Button1 in that an empty query is rejected up front, and the scan position
        ' is reset to basyoInt on every click instead of carried over.
        Dim hatenInt As Integer
        Dim kazuInt As Integer
        Dim kensakuwordStr, dokostr2 As String
        'ここで東〇を検索する。
        disptext1Str = TextBox1.Text
        '全角検索語、又（及び）半角検索語があるか調べる
        If System.Text.RegularExpressions.Regex.IsMatch(disptext1Str, "　") Then
            '全角ならキーワードを　を区切りとして配列に分ける
            kensa2Str = Split(disptext1Str, "　")
        Else
            '中身をわける
            kensa2Str = Split(disptext1Str, " ")
        End If
        '順に検索
        hatenInt = UBound(kensa2Str)
        ' An empty TextBox1 splits into one empty term; it is caught here so the scan never runs
        ' with nothing to match.
        If hatenInt = 0 And disptext1Str = "" Then
            MsgBox("検索語がありません。")
            countInt = 1
            Exit Sub
        End If
        If hatenInt >= 5 Then
            MsgBox("検索語を先頭から５文節検索します。")
            hatenInt = 4
        End If
        ' With no separator in the query, the whole text is the single term.
        If hatenInt = 0 And disptext1Str <> "" Then
            kensa2Str(0) = disptext1Str
            hatenInt = 0
        End If
        'カウント保存
        kensakobasyo2Int = basyoInt
        Do
            'loop
            If kensakobasyo2Int > 500 Then
                Exit Do
            End If
            kazuInt = 0
            For kaisuInt As Integer = 0 To hatenInt
                If CheckBox2.Checked Then
                    '大文字区別する
                    dokostr2 = kenskukeyStr(kensakobasyo2Int)
                    kensakuwordStr = kensa2Str(kaisuInt)
                Else
                    'しない
                    dokostr2 = LCase(kenskukeyStr(kensakobasyo2Int))
                    kensakuwordStr = LCase(kensa2Str(kaisuInt))
                End If
                ' The term is escaped, so symbols in the query match literally, as in Button1.
                If System.Text.RegularExpressions.Regex.IsMatch(dokostr2, System.Text.RegularExpressions.Regex.Escape(kensakuwordStr)) Then
                    'もし kazuInt > ０　=　見つかったよ
                    kazuInt = kazuInt + 1
                    'ＡＮＤかＯＲか
                    If CheckBox1.Checked Then
                        'ＡＮＤ検索（すべてを含める）
                        If kazuInt >= hatenInt + 1 Then
                            MsgBox("見つかったよ。")
                            ' Same hand-off as Button1: the matched index goes to Form3 through
                            ' countInt.
                            countInt = kensakobasyo2Int
                            kensakobasyo2Int = kensakobasyo2Int + 1
                            Me.Hide()
                            Form3.Show()
                            Exit Sub
                        End If
                    Else
                        'ＯＲ検索（含めば可）
                        If kazuInt >= 1 Then
                            MsgBox("見つかったよ。")
                            countInt = kensakobasyo2Int
                            kensakobasyo2Int = kensakobasyo2Int + 1
                            Me.Hide()
                            Form3.Show()
                            Exit Sub
                        End If
                    End If
                End If
            Next
            kensakobasyo2Int = kensakobasyo2Int + 1
        Loop
        ' Ending the scan without a hit resets kensakobasyo2Int and countInt to 1.
        MsgBox("検索終わりだよ")
        kensakobasyo2Int = 1
        countInt = 1
    End Sub
    ''' <summary>
    ''' On each load the previous query is restored and the mode is forced to AND with case folding,
    ''' whatever was chosen before; changing Checked here can also raise the CheckedChanged handlers
    ''' below.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The restored text equals disptext1Str, so TextBox1_TextChanged does not reset the scan
        ' positions.
        TextBox1.Text = disptext1Str
        andchekuBln = True
        If andchekuBln Then
            CheckBox1.Checked = True
            CheckBox1.Text = "ＡＮＤ"
        Else
            CheckBox1.Checked = False
            CheckBox1.Text = "ＯＲ"
        End If
        kubetuBln = False
        If kubetuBln Then
            CheckBox2.Checked = True
            CheckBox2.Text = "大文字区別"
        Else
            CheckBox2.Checked = False
            CheckBox2.Text = "区別無し"
        End If
    End Sub

    ''' <summary>
    ''' Closing the form clears countInt to 1 and opens a new Form3.
    ''' </summary>
    Private Sub Form4_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim Form3 As New Form3
        countInt = 1
        Me.Hide()
        Form3.Show()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' A non-empty query that differs from the last searched text restarts both scans at entry
        ' 1; retyping the same query or clearing the box keeps the current positions.
        If TextBox1.Text <> "" And TextBox1.Text <> disptext1Str Then
            kensakobasyo1Int = 1
            kensakobasyo2Int = 1
        End If
    End Sub

    ''' <summary>
    ''' andchekuBln mirrors CheckBox1, and the caption shows the current mode; the search handlers
    ''' read the checkbox itself.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            andchekuBln = True
            CheckBox1.Text = "ＡＮＤ"
        Else
            andchekuBln = False
            CheckBox1.Text = "ＯＲ"
        End If
    End Sub

    ''' <summary>
    ''' kubetuBln and the caption follow CheckBox2 in the same way.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            kubetuBln = True
            CheckBox2.Text = "大文字区別"
        Else
            kubetuBln = False
            CheckBox2.Text = "区別無し"
        End If
    End Sub

End Class
