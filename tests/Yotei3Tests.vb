Imports yotei3
''' <summary>
''' yotei3's jobs, each from the real start: Module1.Main in the test's folder. The check runs once
''' Form2 is shown; then Form2 is closed, which ends Main.
''' </summary>
Module Yotei3Tests

    ''' <summary>
    ''' Module1.Main runs until Form2 closes, so a timer polling every 50 ms runs the check inside
    ''' Main's message loop once a Form2 is visible, stopping first so the check runs once.
    ''' </summary>
    Private Sub Start(ByVal check As Action(Of Form2))
        Dim failure As Exception = Nothing
        Dim wait As New Timer With {.Interval = 50}
        AddHandler wait.Tick,
            Sub()
                Dim shown1 As Form2 = Shown(Of Form2)().FirstOrDefault()
                If shown1 Is Nothing Then Exit Sub
                wait.Stop()
                ' The exception is kept rather than thrown inside the tick and rethrown after Main
                ' returns; Form2 closes either way so Main ends.
                Try
                    check(shown1)
                Catch ex As Exception
                    failure = ex
                End Try
                shown1.Close()
            End Sub
        ' Emptying the shared count and arrays makes the start show only this folder's files, not
        ' an earlier test's table.
        intYMDKAzu = 0
        Array.Clear(strYMDDate, 0, strYMDDate.Length)
        Array.Clear(strItem, 0, strItem.Length)
        wait.Start()
        Module1.Main()
        wait.Dispose()
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>Writes yotei.dat through funDetaOut, one row a {date, description, duration}.</summary>
    Private Sub Table(ByVal ParamArray rows As String()())
        ' funDetaOut writes intYMDKAzu rows from strYMDDate, columns 0 to 2.
        intYMDKAzu = rows.Length
        For i As Integer = 0 To rows.Length - 1
            strYMDDate(i, 0) = rows(i)(0)
            strYMDDate(i, 1) = rows(i)(1)
            strYMDDate(i, 2) = rows(i)(2)
        Next
        funDetaOut()
    End Sub

    ''' <summary>Today at the time given, as セット writes it.</summary>
    Private Function At(ByVal time As String, Optional ByVal days As Integer = 0) As String
        ' At("09:30:00", 1) gives tomorrow as yyyy/MM/dd then " 09:30:00"; in Format the slash is
        ' the culture's date separator.
        Return Format(Today.AddDays(days), "yyyy/MM/dd") & " " & time
    End Function

    Private Function Box(ByVal f As Form2, ByVal number As Integer) As TextBox
        Return CType(f.Controls("TextBox" & number), TextBox)
    End Function

    ''' <summary>The date boxes of the eight rows, top to bottom.</summary>
    Private Function Dates(ByVal f As Form2) As String
        ' k gives 2k-1, the odd TextBoxes 1 to 15; empty rows stay as empty fields, so two rows
        ' give a|b then six bars.
        Return String.Join("|", Enumerable.Range(1, 8).Select(Function(k) Box(f, 2 * k - 1).Text))
    End Function

    Private Sub Click(ByVal c As Control)
        ' TextBox and Label have no PerformClick, so the protected OnClick raises their Click
        ' handlers.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Today's entries in time order, eight a page; no phrase file gives one empty phrase.</summary>
    Public Sub StartShowsTodaysFirstPage()
        Dim rows As New List(Of String())
        ' Rows go in from 17:00 down so the page is in time order only if the start sorts them; of
        ' ten rows today, page 1 shows 8:00 to 15:00 and tomorrow's row none.
        For hour As Integer = 17 To 8 Step -1
            rows.Add({At(hour.ToString("00") & ":00:00"), "job " & hour, "01:00"})
        Next
        rows.Add({At("07:00:00", 1), "tomorrow", "00:30"})
        Table(rows.ToArray())
        Start(Sub(f)
                  Same(String.Join("|", Enumerable.Range(8, 8).Select(Function(h) At(h.ToString("00") & ":00:00"))), Dates(f), "page 1")
                  Same("job 8", f.TextBox2.Text, "description")
                  Same("01:00", f.TextBox17.Text, "duration")
                  Same("1", f.Label4.Text, "page number")
                  Same("▼", f.Label12.Text, "next page marker")
                  Same(1, f.ComboBox5.Items.Count, "phrases")
                  Same("", f.ComboBox5.Items(0), "empty phrase")
              End Sub)
        Check(File.ReadAllText("yotei.dat").Contains("""tomorrow"""), "the start lost yotei.dat")
    End Sub

    ''' <summary>Clicking a box selects its row; セット writes date, time and duration, ← the duration.</summary>
    Public Sub SetWritesTheSelectedRow()
        Start(Sub(f)
                  ' TextBox18 is row 2's duration box, so clicking it selects RadioButton2;
                  ' ComboBox1 and 2 give hour and minute, ComboBox3 and 4 the duration.
                  Click(f.TextBox18)
                  Check(f.RadioButton2.Checked, "row 2 not selected")
                  f.ComboBox1.Text = "09"
                  f.ComboBox2.Text = "30"
                  f.ComboBox3.Text = "01"
                  f.ComboBox4.Text = "15"
                  f.Button2.PerformClick()
                  Same(At("09:30:00"), f.TextBox3.Text, "date box")
                  Same("01:15", f.TextBox18.Text, "duration")
                  f.ComboBox3.Text = "02"
                  ' Changing the hour before ← shows that ← writes only the duration.
                  f.ComboBox1.Text = "10"
                  f.Button3.PerformClick()
                  Same("02:15", f.TextBox18.Text, "duration after ←")
                  Same(At("09:30:00"), f.TextBox3.Text, "date box after ←")
                  ' Both boxes are emptied before the form closes; no answer is queued for a save
                  ' prompt.
                  f.TextBox3.Text = ""
                  f.TextBox18.Text = ""
              End Sub)
    End Sub

    ''' <summary>予定書き込み adds, updates and deletes rows, and the next start reads them back.</summary>
    Public Sub WritingAddsUpdatesAndDeletes()
        Table({At("08:00:00"), "old", "01:00"}, {At("12:00:00"), "lunch", "01:00"})
        Start(Sub(f)
                  ' Emptying row 1's date drops 08:00, TextBox4 changes row 2 and row 3 adds
                  ' 07:00; the written rows come back in time order.
                  f.TextBox1.Text = ""
                  f.TextBox4.Text = "long lunch"
                  f.TextBox5.Text = At("07:00:00")
                  f.TextBox6.Text = "new"
                  f.Button1.PerformClick()
                  Same(At("07:00:00") & "|" & At("12:00:00") & "||||||", Dates(f), "rows after the write")
              End Sub)
        Start(Sub(f)
                  Same(At("07:00:00") & "|" & At("12:00:00") & "||||||", Dates(f), "rows after a restart")
                  Same("new", f.TextBox2.Text, "added row")
                  Same("long lunch", f.TextBox4.Text, "updated row")
              End Sub)
    End Sub

    Public Sub WritingStopsAt365Entries()
        ' All 365 rows fall from tomorrow on, so today's page starts empty; filling row 1's date
        ' asks for a 366th entry, refused.
        Table(Enumerable.Range(1, 365).Select(Function(d) New String() {At("09:00:00", d), "", ""}).ToArray())
        Start(Sub(f)
                  f.TextBox1.Text = At("09:00:00")
                  Answers.Enqueue("OK")
                  f.Button1.PerformClick()
                  Same("これ以上記録出来ません。", Seen.Last(), "message")
                  Same(365, intYMDKAzu, "entries")
                  f.TextBox1.Text = ""
              End Sub)
    End Sub

    ''' <summary>▼ and ▲, asking first about a changed box: Cancel stays, OK saves and goes on.</summary>
    Public Sub PagingAsksAboutChanges()
        ' Nine rows make two pages; after Cancel, OK saves the change and shows the ninth row
        ' alone on page 2.
        Table(Enumerable.Range(1, 9).Select(Function(h) New String() {At(h.ToString("00") & ":00:00"), "job " & h, ""}).ToArray())
        Start(Sub(f)
                  f.TextBox2.Text = "changed"
                  Answers.Enqueue("Cancel")
                  Click(f.Label12)
                  Same("変更書き込みをしますか。", Seen.Last(), "prompt")
                  Same("1", f.Label4.Text, "page after Cancel")
                  Answers.Enqueue("OK")
                  Click(f.Label12)
                  Same("2", f.Label4.Text, "page after OK")
                  Same(At("09:00:00") & "|||||||", Dates(f), "page 2")
                  Same("▲", f.Label1.Text, "previous page marker")
                  Click(f.Label1)
                  Same("1", f.Label4.Text, "page after ▲")
                  Same("changed", f.TextBox2.Text, "saved change")
              End Sub)
    End Sub

    ''' <summary>作業日 shows another day.</summary>
    Public Sub WorkingDayShowsAnotherDay()
        Table({At("08:00:00"), "today", ""}, {At("10:00:00", 1), "tomorrow", ""})
        Start(Sub(f)
                  f.DateTimePicker2.Value = Today.AddDays(1)
                  Same(At("10:00:00", 1) & "|||||||", Dates(f), "tomorrow's rows")
                  Same("tomorrow", f.TextBox2.Text, "tomorrow's description")
              End Sub)
    End Sub

    Public Sub ClosingAsksToSave()
        Table({At("08:00:00"), "before", ""})
        ' Queued before Start because the prompt comes while Form2 closes, after the check.
        Answers.Enqueue("OK")
        Start(Sub(f) f.TextBox2.Text = "after")
        Same("変更書き込みをしますか。", Seen.Last(), "prompt")
        Check(File.ReadAllText("yotei.dat").Contains("""after"""), "change not saved")
    End Sub

    ''' <summary>予定セット sets the phrases that ComboBox5 offers from the next start.</summary>
    Public Sub PhraseListFeedsTheDescriptions()
        Start(Sub(f)
                  Answers.Enqueue(New Action(Of Form)(
                      Sub(phrases)
                          Dim lines As TextBox = phrases.Controls.OfType(Of TextBox)().Single()
                          Same(30, lines.Lines.Length - 1, "lines shown")
                          lines.Text = vbCrLf & "会議" & vbCrLf & "昼食"
                          phrases.Controls.OfType(Of Button)().Single().PerformClick()
                          phrases.Close()
                      End Sub))
                  f.MenuItem2.PerformClick()
              End Sub)
        Start(Sub(f)
                  ' The empty lines after 昼食 add no phrases.
                  Same("|会議|昼食", String.Join("|", f.ComboBox5.Items.Cast(Of String)()), "phrases")
                  ' With row 2's description box selected, each chosen phrase is appended and the
                  ' empty first phrase clears it.
                  Click(f.TextBox4)
                  f.ComboBox5.SelectedIndex = 1
                  f.ComboBox5.SelectedIndex = 2
                  Same("会議昼食", f.TextBox4.Text, "phrases appended")
                  f.ComboBox5.SelectedIndex = 0
                  Same("", f.TextBox4.Text, "the empty phrase clears")
              End Sub)
    End Sub
End Module
