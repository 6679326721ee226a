Imports anshin_pas
''' <summary>
''' anshin_pas's jobs, each from the real start: a new Form1 shown in the test's folder, as the
''' program starts it. A restart hides every form and shows a new Form1. Form3 ends the process
''' when it closes, so no test closes it.
''' </summary>
Module AnshinPasTests

    ''' <summary>
    ''' Hides rather than closes each open form, then sets krasyuInt, countInt and deta5 to the same
    ''' values before every new Form1, so each start in this process begins from one state whatever
    ''' the previous start left there.
    ''' </summary>
    Private Function Start() As Form1
        ' The array copy gives the loop a fixed list while the forms change.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Hide()
        Next
        krasyuInt = 0
        countInt = 1
        deta5 = 1
        Dim start1 As New Form1
        start1.Show()
        Return start1
    End Function

    ''' <summary>The first start in an empty folder, its message answered, then a restart.</summary>
    Private Function Restarted() As Form1
        ' The first Start finds no files and shows one message, which this OK answers; the second
        ' Start reads what the first wrote. Seen keeps that message, so callers count it.
        Answers.Enqueue("OK")
        Start()
        Return Start()
    End Function

    ''' <summary>
    ''' Start hides older entry forms, so Shown sees only one opened by this click; Nothing means
    ''' the password was refused.
    ''' </summary>
    Private Function LogIn(ByVal start1 As Form1, ByVal password As String) As Form3
        start1.TextBox1.Text = password
        start1.Button1.PerformClick()
        Return Shown(Of Form3)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Opens 入り口管理 with MenuItem2 and clicks チェック with the given answer; Single fails the test
    ''' unless exactly one Form2 is visible.
    ''' </summary>
    Private Function Manage(ByVal start1 As Form1, ByVal answer As String) As Form2
        start1.MenuItem2.PerformClick()
        Dim manage1 As Form2 = Shown(Of Form2)().Single()
        manage1.TextBox2.Text = answer
        manage1.Button2.PerformClick()
        Return manage1
    End Function

    ''' <summary>Fills the entry that the form shows and saves it with 書込.</summary>
    Private Sub Save(ByVal entry As Form3, ByVal site As String, ByVal password As String, ByVal keyword As String)
        ' TextBox1, TextBox10 and TextBox5 hold the site, the password and the keyword; other
        ' fields keep what the form shows.
        entry.TextBox1.Text = site
        entry.TextBox10.Text = password
        entry.TextBox5.Text = keyword
        ' One OK for the message 書込 shows; when a save is refused, the refusal message takes it
        ' instead.
        Answers.Enqueue("OK")
        entry.Button4.PerformClick()
    End Sub

    ''' <summary>Logs in after a restart, saves entries 1 and 2, and goes back to entry 1.</summary>
    Private Function TwoEntries(ByVal site1 As String, ByVal keyword1 As String, ByVal site2 As String, ByVal keyword2 As String) As Form3
        ' Button1 (上げる) moves to entry 2 before the second save and Button2 (下げる) returns, so the
        ' form shows entry 1.
        Dim entry As Form3 = LogIn(Restarted(), "anshin_pas")
        Save(entry, site1, "", keyword1)
        entry.Button1.PerformClick()
        Save(entry, site2, "", keyword2)
        entry.Button2.PerformClick()
        Return entry
    End Function

    Private Function Search(ByVal entry As Form3, ByVal words As String) As Form4
        ' Button5 opens Form4; no search is started, so each caller clicks a search button and
        ' queues the answer for its message.
        entry.Button5.PerformClick()
        Dim search1 As Form4 = Shown(Of Form4)().Single()
        search1.TextBox1.Text = words
        Return search1
    End Function

    ''' <summary>
    ''' Writes text as the older file holds it: each character's code plus shift, then a plus sign.
    ''' For example "ab" with shift 7 gives 97+7 and 98+7, that is "104+105+".
    ''' </summary>
    Private Function Encoded(ByVal text As String, ByVal shift As Integer) As String
        Encoded = ""
        For Each c As Char In text
            Encoded &= Asc(c) + shift & "+"
        Next
    End Function

    ''' <summary>
    ''' FileInfo.Length throws for a missing file, so the zero-length check also requires the first
    ''' start to create kioku5.dat.
    ''' </summary>
    Public Sub FirstStartWritesTheEncryptedDefaults()
        Answers.Enqueue("OK")
        Start()
        Same("ファイルがありません作成します。", Seen(0), "message")
        Check(New FileInfo("Encrypto.txt").Length > 30, "Encrypto.txt not written")
        Check(New FileInfo("mykye.dat").Length > 30, "mykye.dat not written")
        Same(0L, New FileInfo("kioku5.dat").Length, "plain file")
        Dim manage1 As Form2 = Shown(Of Form2)().Single()
        Same("このプログラムの名", manage1.TextBox1.Text, "question")
        Same("anshin_pas", manage1.TextBox2.Text, "answer")
    End Sub

    ''' <summary>
    ''' A count of 1 means the restart showed no message of its own; the one seen is the first
    ''' start's.
    ''' </summary>
    Public Sub LaterStartDecryptsTheDefaults()
        Dim start1 As Form1 = Restarted()
        Same(1, Seen.Count, "messages")
        Same(0L, New FileInfo("kioku5.dat").Length, "plain file")
        start1.MenuItem2.PerformClick()
        Dim manage1 As Form2 = Shown(Of Form2)().Single()
        Same("このプログラムの名", manage1.TextBox1.Text, "question")
        Same("anshin_pas", manage1.TextBox2.Text, "answer")
    End Sub

    Public Sub LogInNeedsThePassword()
        Dim start1 As Form1 = Restarted()
        Check(LogIn(start1, "anshin") Is Nothing, "a wrong password opened the entry form")
        ' Button2 (入れる) copies TextBox2 into TextBox1, so the next click logs in with it; one
        ' entry form also shows the wrong password opened none.
        start1.TextBox2.Text = "anshin_pas"
        start1.Button2.PerformClick()
        Same("anshin_pas", start1.TextBox1.Text, "入れる")
        start1.Button1.PerformClick()
        Same(1, Shown(Of Form3)().Count, "entry forms")
        Check(Not start1.Visible, "Form1 still shown")
    End Sub

    ''' <summary>チェック, ブラインド and ヘルプ of 入り口管理.</summary>
    Public Sub ManageChecksTheAnswer()
        ' A right answer also fills TextBox6 with the password, masked while CheckBox2 is checked.
        Dim manage1 As Form2 = Manage(Restarted(), "anshin")
        Same("ダメ", manage1.Label8.Text, "wrong answer")
        manage1.TextBox2.Text = "anshin_pas"
        manage1.Button2.PerformClick()
        Same("ＯＫ", manage1.Label8.Text, "right answer")
        Same("●非表示●", manage1.TextBox6.Text, "password after チェック")
        ' Checking first makes the uncheck a real change whatever the box's state was, since
        ' setting Checked to its current value raises no CheckedChanged.
        manage1.CheckBox2.Checked = True
        manage1.CheckBox2.Checked = False
        Same("anshin_pas", manage1.TextBox6.Text, "password shown again")
        manage1.CheckBox2.Checked = True
        Same("●非表示●", manage1.TextBox6.Text, "password hidden")
        manage1.Button3.PerformClick()
        Same(1, Shown(Of Form5)().Count, "tips")
    End Sub

    Public Sub ManageChangesQuestionAndPassword()
        Dim start1 As Form1 = Restarted()
        ' An entry saved under the old password shows afterwards that the change keeps entries
        ' readable.
        Save(LogIn(start1, "anshin_pas"), "bank", "Pw_1", "")
        start1 = Start()
        Dim manage1 As Form2 = Manage(start1, "anshin_pas")
        manage1.TextBox1.Text = "好きな色"
        manage1.TextBox2.Text = "blue"
        manage1.TextBox3.Text = "空の色"
        ' The new password in TextBox4 and its repeat in TextBox5 differ by one letter, so the
        ' first 書込 is refused.
        manage1.CheckBox3.Checked = True
        manage1.TextBox4.Text = "new_pass"
        manage1.TextBox5.Text = "new_pas"
        Answers.Enqueue("OK")
        manage1.Button1.PerformClick()
        Same("パスワードが一致していません", Seen.Last(), "mismatch")
        manage1.TextBox5.Text = "new_pass"
        ' Each refused attempt needs its own OK; a double quote in the hint is refused too.
        manage1.TextBox3.Text = "空の""色"""
        Answers.Enqueue("OK")
        manage1.Button1.PerformClick()
        Same("""は使えません。", Seen.Last(), "a double quote")
        manage1.TextBox3.Text = "空の色"
        Answers.Enqueue("OK")
        manage1.Button1.PerformClick()
        Same("書込完了", Seen.Last(), "change")
        start1 = Start()
        Check(LogIn(start1, "anshin_pas") Is Nothing, "the old password still opens")
        Dim entry As Form3 = LogIn(start1, "new_pass")
        Check(entry IsNot Nothing, "the new password does not open")
        ' Unchecking 隠しておく shows the stored password, which must be the one saved before the
        ' change.
        entry.CheckBox1.Checked = False
        Same("Pw_1", entry.TextBox10.Text, "entry password after the change")
        Same("好きな色", aimotoStr, "question")
        Same("空の色", hintoStr, "hint")
        Same("blue", aikotobaStr, "answer")
    End Sub

    ''' <summary>鍵を壊す with 鍵を壊すと削除 checked deletes; unchecked keeps and locks for a day.</summary>
    Public Sub BreakingTheKey()
        Dim start1 As Form1 = Restarted()
        Save(LogIn(start1, "anshin_pas"), "bank", "Pw_1", "")
        start1 = Start()
        Dim manage1 As Form2 = Manage(start1, "anshin_pas")
        ' With 鍵を壊すと削除 checked, 鍵を壊す (MenuItem2 of Form2) shows one message; the next start has no
        ' lock text and an empty entry 1.
        Check(manage1.CheckBox4.Checked, "鍵を壊すと削除 is checked at first")
        Answers.Enqueue("OK")
        manage1.MenuItem2.PerformClick()
        Same("鍵を破壊しました。", Seen.Last(), "message")
        start1 = Start()
        Same("", start1.TextBox2.Text, "lock after deleting")
        Dim entry As Form3 = LogIn(start1, "anshin_pas")
        Same("", entry.TextBox1.Text, "entry after deleting")
        Save(entry, "bank", "Pw_1", "")
        start1 = Start()
        manage1 = Manage(start1, "anshin_pas")
        ' Unchecked, 鍵を壊す shows two messages; the next start shows the lock text in TextBox2,
        ' refuses the password and still holds the entry.
        manage1.CheckBox4.Checked = False
        Answers.Enqueue("OK")
        Answers.Enqueue("OK")
        manage1.MenuItem2.PerformClick()
        start1 = Start()
        Same("ただいま鍵を壊しています。１日待って", start1.TextBox2.Text, "lock")
        Check(LogIn(start1, "anshin_pas") Is Nothing, "the locked key opens")
        Same("bank", dokoStr(1), "entry kept")
    End Sub

    ''' <summary>上げる, 下げる and ここ, within 1 to 500.</summary>
    Public Sub EntryFormMovesBetweenEntries()
        Dim entry As Form3 = LogIn(Restarted(), "anshin_pas")
        ' TextBox7 holds the entry number and Button6 (ここ) jumps to it.
        entry.TextBox7.Text = "37"
        entry.Button6.PerformClick()
        Save(entry, "shop", "", "")
        entry.Button1.PerformClick()
        Same("38", entry.TextBox7.Text, "上げる")
        Same("", entry.TextBox1.Text, "entry 38")
        entry.Button2.PerformClick()
        Same("shop", entry.TextBox1.Text, "下げる to 37")
        ' At 500 上げる and at 1 下げる leave the number unchanged.
        entry.TextBox7.Text = "500"
        entry.Button6.PerformClick()
        entry.Button1.PerformClick()
        Same("500", entry.TextBox7.Text, "上げる at 500")
        entry.TextBox7.Text = "1"
        entry.Button6.PerformClick()
        entry.Button2.PerformClick()
        Same("1", entry.TextBox7.Text, "下げる at 1")
        entry.TextBox7.Text = "x"
        Answers.Enqueue("OK")
        entry.Button6.PerformClick()
        Same("正の数値を入れてください", Seen.Last(), "no number")
        Same("1", entry.TextBox7.Text, "after no number")
    End Sub

    ''' <summary>
    ''' 書込 keeps the entry across a restart, refuses a password with a character outside the set or
    ''' text with a double quote, and leaves the plain file when encrypting fails; 隠しておく hides
    ''' the password.
    ''' </summary>
    Public Sub EntryFormSavesAnEntry()
        Dim entry As Form3 = LogIn(Restarted(), "anshin_pas")
        ' Button3 fills TextBox8 with the current date and time; kept to compare after the restart
        ' through CDate, so the date value is compared rather than the text.
        entry.Button3.PerformClick()
        Check(IsDate(entry.TextBox8.Text), "現在の日付と時間")
        Dim saved As String = entry.TextBox8.Text
        entry.TextBox9.Text = "me"
        entry.TextBox4.Text = "誕生日"
        entry.TextBox6.Text = "http://bank"
        Save(entry, "銀行", "Pw_1.x", "お金")
        Same("Pw_1.x", entry.TextBox10.Text, "password after 書込")
        entry.CheckBox1.Checked = True
        Same("●非公開●", entry.TextBox10.Text, "hidden")
        entry.CheckBox1.Checked = False
        Same("Pw_1.x", entry.TextBox10.Text, "shown")
        entry.Button1.PerformClick()
        ' On entry 2 a password with a character outside the set is refused and left in the box,
        ' then a memo with double quotes is refused, so entry 2 stays empty.
        Save(entry, "mail", "ab☆c", "")
        Same("パスワードに不適切な文字が使われています。", Seen.Last(), "character outside the set")
        Same("ab☆c", entry.TextBox10.Text, "password left to be mended")
        entry.TextBox6.Text = "PIN ""1234"""
        Save(entry, "mail", "abc", "")
        Same("""は使えません。", Seen.Last(), "a double quote")
        entry = LogIn(Start(), "anshin_pas")
        Same("", dokoStr(2), "entry saved with that password")
        Same("銀行", entry.TextBox1.Text, "site")
        Same("me", entry.TextBox9.Text, "id")
        Same("誕生日", entry.TextBox4.Text, "hint")
        Same("お金", entry.TextBox5.Text, "keyword")
        Same("http://bank", entry.TextBox6.Text, "memo")
        Same(CDate(saved), CDate(entry.TextBox8.Text), "date")
        Same("●非公開●", entry.TextBox10.Text, "password hidden after a restart")
        entry.CheckBox1.Checked = False
        Same("Pw_1.x", entry.TextBox10.Text, "password after a restart")
        ' When Encrypto.txt can't be written, the plain file keeps the entries.
        File.Delete("Encrypto.txt")
        ' A folder under that name makes writing Encrypto.txt fail; two messages follow, one
        ' answered here and one by Save's own OK.
        Directory.CreateDirectory("Encrypto.txt")
        Answers.Enqueue("OK")
        Save(entry, "銀行2", "", "")
        ' Write puts strings in double quotes, hence the quotes in the searched text.
        Check(File.ReadAllText("kioku5.dat").Contains("""銀行2"""), "plain file emptied when encrypting failed")
    End Sub

    ''' <summary>どこのパスワードで検索, with and without case; 検索 with no entry number starts at 1.</summary>
    Public Sub SearchBySiteName()
        Dim entry As Form3 = TwoEntries("Mail", "", "Bank (Tokyo)", "")
        entry.TextBox7.Text = ""
        ' "(tokyo" differs from "Bank (Tokyo)" only in case, so the case-kept search finds nothing
        ' and the case-ignored one finds entry 2.
        Dim search1 As Form4 = Search(entry, "(tokyo")
        search1.CheckBox2.Checked = True
        Answers.Enqueue("OK")
        search1.Button1.PerformClick()
        Same("検索終わりだよ", Seen.Last(), "case kept")
        search1.CheckBox2.Checked = False
        Answers.Enqueue("OK")
        search1.Button1.PerformClick()
        Same("見つかったよ。", Seen.Last(), "case ignored")
        Dim found As Form3 = Shown(Of Form3)().Single()
        Same("2", found.TextBox7.Text, "entry found")
        Same("Bank (Tokyo)", found.TextBox1.Text, "site found")
    End Sub

    ''' <summary>検索キーワードで検索: words split at either space, AND and OR, no keyword.</summary>
    Public Sub SearchByKeyword()
        Dim search1 As Form4 = Search(TwoEntries("card", "money card", "mail", "web mail c++"), "")
        Answers.Enqueue("OK")
        search1.Button2.PerformClick()
        Same("検索語がありません。", Seen.Last(), "no keyword")
        ' Split at the full-width space, the two words are in no single keyword, so AND finds
        ' none; under OR the search stops at entry 1, which has "money".
        search1.TextBox1.Text = "web　money"
        Answers.Enqueue("OK")
        search1.Button2.PerformClick()
        Same("検索終わりだよ", Seen.Last(), "AND of two words")
        search1.CheckBox1.Checked = False
        Same("ＯＲ", search1.CheckBox1.Text, "OR label")
        Answers.Enqueue("OK")
        search1.Button2.PerformClick()
        Same("見つかったよ。", Seen.Last(), "OR of two words")
        Same("card", Shown(Of Form3)().Single().TextBox1.Text, "entry with one of the words")
        ' Split at an ordinary space, c++ and web are both only in entry 2's keyword.
        search1 = Search(Shown(Of Form3)().Single(), "c++ web")
        Answers.Enqueue("OK")
        search1.Button2.PerformClick()
        Same("2", Shown(Of Form3)().Single().TextBox7.Text, "entry with both words")
    End Sub

    ''' <summary>前のファイル and 引継ぐ take over an old kioku4.dat.</summary>
    Public Sub TakingOverTheOldFile()
        Dim none As Date
        FileOpen(1, "kioku4.dat", OpenMode.Output)
        ' The header holds the old question, answer and password encoded with shift 7; of 200
        ' records only the first is filled, its password with shift 5. none is the default Date
        ' value.
        Write(1, True, 10, 7, "古い質問", Encoded("old", 7), "古いヒント", Encoded("old_pass", 7), none)
        For i As Integer = 1 To 200
            Write(1, 5, i, none, If(i = 1, "古いサイト", ""), "", If(i = 1, Encoded("Old_1", 5), ""), "", "", "")
        Next
        FileClose(1)
        Dim start1 As Form1 = Restarted()
        ' Yes confirms 引継ぐ (Button3) and OK answers the completion message.
        Check(start1.CheckBox4.Checked, "前のファイル is not offered")
        Answers.Enqueue("Yes")
        Answers.Enqueue("OK")
        start1.Button3.PerformClick()
        Same("書き換え終わりました", Seen.Last(), "message")
        ' The old password logs in and the first old record becomes entry 1 with its password
        ' decoded.
        Dim entry As Form3 = LogIn(start1, "old_pass")
        Check(entry IsNot Nothing, "the old password does not open")
        Same("古いサイト", entry.TextBox1.Text, "old entry")
        entry.CheckBox1.Checked = False
        Same("Old_1", entry.TextBox10.Text, "old entry's password")
    End Sub

    ''' <summary>旧データは残します writes the decrypted file, only with the password typed.</summary>
    Public Sub KeepingThePlainFile()
        Dim start1 As Form1 = Restarted()
        ' A wrong password typed leaves kioku5.dat empty; the box is unchecked before the retry so
        ' the second check is a change again.
        start1.TextBox1.Text = "anshin"
        start1.CheckBox1.Checked = True
        Same(0L, New FileInfo("kioku5.dat").Length, "written with a wrong password")
        start1.CheckBox1.Checked = False
        start1.TextBox1.Text = "anshin_pas"
        start1.CheckBox1.Checked = True
        Check(File.ReadAllText("kioku5.dat").Contains("""このプログラムの名"""), "decrypted file not written")
    End Sub
End Module
