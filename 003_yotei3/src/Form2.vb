' Lets the user edit the schedule entries of one day, which live in the table strYMDDate: column 0
' holds a start date-time string, column 1 a text and column 2 a time written as HH:MM, with
' intYMDKAzu entries in use. Up to eight entries are on screen at once, each as a row of three
' boxes. Each box's loaded value is kept in strT1 to strT24 and each row's 1-based table index in
' intPozisyon, while intTugi and the ▼ and ▲ labels page through the day. subKakikomi is the one
' path that writes the table: it removes rows whose date box was cleared, updates or appends
' changed rows, sorts with subMoji, calls funDetaOut and reloads page 1. subHenkoCheku offers that
' write before paging and on close, and a day change in DateTimePicker2 runs it directly; the
' buttons and lists only fill boxes.
Option Explicit On

Public Class Form2
    ''' <summary>
    ''' Row k, counted 0 to 7, uses TextBox(2k+1) for the start date-time, TextBox(2k+2) for the
    ''' text and TextBox(17+k) for the time, and strTn holds what TextBoxn showed when its row was
    ''' last loaded or saved. Example: row 2 uses TextBox5, TextBox6 and TextBox19, with snapshots
    ''' strT5, strT6 and strT19. intPozisyon(k) is the 1-based index of row k's entry, so the entry
    ''' sits at strYMDDate(intPozisyon(k) - 1, …), and 0 means the row has no entry yet and a save
    ''' appends it. intMax caps intYMDKAzu.
    ''' </summary>
    Dim intPozisyon(8) As Integer, intMax As Integer = 365, strT1 As String, strT2 As String, strT3 As String, _
    strT4 As String, strT5 As String, strT6 As String, strT7 As String, strT8 As String, strT9 As String, strT10 As String, _
    strT11 As String, strT12 As String, strT13 As String, strT14 As String, strT15 As String, strT16 As String, _
    strT17 As String, strT18 As String, strT19 As String, strT20 As String, strT21 As String, strT22 As String, strT23 As String, strT24 As String
    ''' <summary>
    ''' intTugi counts the pages already filled to eight rows. Paging uses it to pick which of the
    ''' day's entries go on screen: entries intTugi*8+1 to intTugi*8+8. blnHenkou is set by
    ''' subHenkoCheku when any box differs from its snapshot.
    ''' </summary>
    Dim intTugi As Integer = 0, strMyMon As String, strMyDay As String, blnHenkou As Boolean
    ''' <summary>
    ''' Fills the list boxes and pickers, then shows the first page of the entries whose date equals
    ''' intMyYear, intMyMon and intMyDay.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer, intCount As Integer = 1
        sinttime = 300
        ' The hour lists hold 00 to 23 and the minute lists hold 00 to 55 in steps of 5, all as
        ' two digits, so a time picked from them always comes out zero-padded, such as 09:05. The
        ' fixed width is what lets subMoji sort by plain text.
        ComboBox1.Items.Add("00")
        ComboBox1.Items.Add("01")
        ComboBox1.Items.Add("02")
        ComboBox1.Items.Add("03")
        ComboBox1.Items.Add("04")
        ComboBox1.Items.Add("05")
        ComboBox1.Items.Add("06")
        ComboBox1.Items.Add("07")
        ComboBox1.Items.Add("08")
        ComboBox1.Items.Add("09")
        ComboBox1.Items.Add("10")
        ComboBox1.Items.Add("11")
        ComboBox1.Items.Add("12")
        ComboBox1.Items.Add("13")
        ComboBox1.Items.Add("14")
        ComboBox1.Items.Add("15")
        ComboBox1.Items.Add("16")
        ComboBox1.Items.Add("17")
        ComboBox1.Items.Add("18")
        ComboBox1.Items.Add("19")
        ComboBox1.Items.Add("20")
        ComboBox1.Items.Add("21")
        ComboBox1.Items.Add("22")
        ComboBox1.Items.Add("23")
        ComboBox2.Items.Add("00")
        ComboBox2.Items.Add("05")
        ComboBox2.Items.Add("10")
        ComboBox2.Items.Add("15")
        ComboBox2.Items.Add("20")
        ComboBox2.Items.Add("25")
        ComboBox2.Items.Add("30")
        ComboBox2.Items.Add("35")
        ComboBox2.Items.Add("40")
        ComboBox2.Items.Add("45")
        ComboBox2.Items.Add("50")
        ComboBox2.Items.Add("55")
        ComboBox3.Items.Add("00")
        ComboBox3.Items.Add("01")
        ComboBox3.Items.Add("02")
        ComboBox3.Items.Add("03")
        ComboBox3.Items.Add("04")
        ComboBox3.Items.Add("05")
        ComboBox3.Items.Add("06")
        ComboBox3.Items.Add("07")
        ComboBox3.Items.Add("08")
        ComboBox3.Items.Add("09")
        ComboBox3.Items.Add("10")
        ComboBox3.Items.Add("11")
        ComboBox3.Items.Add("12")
        ComboBox3.Items.Add("13")
        ComboBox3.Items.Add("14")
        ComboBox3.Items.Add("15")
        ComboBox3.Items.Add("16")
        ComboBox3.Items.Add("17")
        ComboBox3.Items.Add("18")
        ComboBox3.Items.Add("19")
        ComboBox3.Items.Add("20")
        ComboBox3.Items.Add("21")
        ComboBox3.Items.Add("22")
        ComboBox3.Items.Add("23")
        ComboBox4.Items.Add("00")
        ComboBox4.Items.Add("05")
        ComboBox4.Items.Add("10")
        ComboBox4.Items.Add("15")
        ComboBox4.Items.Add("20")
        ComboBox4.Items.Add("25")
        ComboBox4.Items.Add("30")
        ComboBox4.Items.Add("35")
        ComboBox4.Items.Add("40")
        ComboBox4.Items.Add("45")
        ComboBox4.Items.Add("50")
        ComboBox4.Items.Add("55")
        ' strItem(0) is added without the empty check that items 1 to 30 get, so it is always the
        ' first choice. If it is empty, picking it makes ComboBox5_SelectedIndexChanged clear the
        ' row's text box instead of appending.
        ComboBox5.Items.Add(strItem(0))
        For i = 1 To 30
            If Not strItem(i) = "" Then
                ComboBox5.Items.Add(strItem(i))
            End If
        Next i
        ' The custom format makes each picker's Text a 10-character zero-padded date. Button2
        ' joins DateTimePicker1's Text with the time, and subMoji's fixed 20-character date field
        ' relies on that width.
        DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker2.CustomFormat = "yyyy/MM/dd"
        DateTimePicker2.Format = DateTimePickerFormat.Custom
        ' Pads month and day to two digits so the text matches the picker format: month 5 gives
        ' "05", while month 11 stays "11".
        If intMyMon < 10 Then
            strMyMon = "0" & intMyMon
        Else
            strMyMon = intMyMon
        End If
        If intMyDay < 10 Then
            strMyDay = "0" & intMyDay
        Else
            strMyDay = intMyDay
        End If
        ' When setting DateTimePicker2.Text changes its value, DateTimePicker2_ValueChanged runs
        ' subKakikomi, which sorts, calls funDetaOut and fills page 1 before the loop below fills
        ' the same rows again.
        DateTimePicker1.Text = intMyYear & "/" & strMyMon & "/" & strMyDay
        DateTimePicker2.Text = intMyYear & "/" & strMyMon & "/" & strMyDay
        ' Walks the whole table in order and counts only the entries on the current day, putting
        ' the first eight into rows 0 to 7. intPozisyon keeps i + 1 rather than i so that 0 can
        ' still mean an empty row. On the eighth match ▼ appears, intTugi becomes 1 and the scan
        ' stops; with fewer matches intTugi stays 0 and the remaining rows stay empty.
        For i = 0 To intYMDKAzu - 1
            ' Year, Month and Day convert column 0, so every one of the intYMDKAzu entries must
            ' hold text that parses as a date, not only the entries of this day.
            If intMyYear = Year(strYMDDate(i, 0)) And intMyMon = Month(strYMDDate(i, 0)) And intMyDay = Microsoft.VisualBasic.Day(strYMDDate(i, 0)) Then
                Select Case intCount
                    ' Each case copies the values into both the boxes and the row's snapshots, so
                    ' subHenkoCheku sees an untouched row as unchanged.
                    Case 1
                        TextBox1.Text = strYMDDate(i, 0)
                        TextBox2.Text = strYMDDate(i, 1)
                        TextBox17.Text = strYMDDate(i, 2)
                        strT1 = strYMDDate(i, 0)
                        strT2 = strYMDDate(i, 1)
                        strT17 = strYMDDate(i, 2)
                        intPozisyon(0) = i + 1
                    Case 2
                        TextBox3.Text = strYMDDate(i, 0)
                        TextBox4.Text = strYMDDate(i, 1)
                        TextBox18.Text = strYMDDate(i, 2)
                        strT3 = strYMDDate(i, 0)
                        strT4 = strYMDDate(i, 1)
                        strT18 = strYMDDate(i, 2)
                        intPozisyon(1) = i + 1
                    Case 3
                        TextBox5.Text = strYMDDate(i, 0)
                        TextBox6.Text = strYMDDate(i, 1)
                        TextBox19.Text = strYMDDate(i, 2)
                        strT5 = strYMDDate(i, 0)
                        strT6 = strYMDDate(i, 1)
                        strT19 = strYMDDate(i, 2)
                        intPozisyon(2) = i + 1
                    Case 4
                        TextBox7.Text = strYMDDate(i, 0)
                        TextBox8.Text = strYMDDate(i, 1)
                        TextBox20.Text = strYMDDate(i, 2)
                        strT7 = strYMDDate(i, 0)
                        strT8 = strYMDDate(i, 1)
                        strT20 = strYMDDate(i, 2)
                        intPozisyon(3) = i + 1
                    Case 5
                        TextBox9.Text = strYMDDate(i, 0)
                        TextBox10.Text = strYMDDate(i, 1)
                        TextBox21.Text = strYMDDate(i, 2)
                        strT9 = strYMDDate(i, 0)
                        strT10 = strYMDDate(i, 1)
                        strT21 = strYMDDate(i, 2)
                        intPozisyon(4) = i + 1
                    Case 6
                        TextBox11.Text = strYMDDate(i, 0)
                        TextBox12.Text = strYMDDate(i, 1)
                        TextBox22.Text = strYMDDate(i, 2)
                        strT11 = strYMDDate(i, 0)
                        strT12 = strYMDDate(i, 1)
                        strT22 = strYMDDate(i, 2)
                        intPozisyon(5) = i + 1
                    Case 7
                        TextBox13.Text = strYMDDate(i, 0)
                        TextBox14.Text = strYMDDate(i, 1)
                        TextBox23.Text = strYMDDate(i, 2)
                        strT13 = strYMDDate(i, 0)
                        strT14 = strYMDDate(i, 1)
                        strT23 = strYMDDate(i, 2)
                        intPozisyon(6) = i + 1
                    Case 8
                        TextBox15.Text = strYMDDate(i, 0)
                        TextBox16.Text = strYMDDate(i, 1)
                        TextBox24.Text = strYMDDate(i, 2)
                        strT15 = strYMDDate(i, 0)
                        strT16 = strYMDDate(i, 1)
                        strT24 = strYMDDate(i, 2)
                        intPozisyon(7) = i + 1
                        Label12.Text = "▼"
                        intTugi = 1
                        Exit For
                End Select
                intCount += 1
            End If
        Next i
        ' Label4 shows the page number, counted from 1.
        Label4.Text = "1"
    End Sub
    ''' <summary>
    ''' Saves every row through subKakikomi without asking first.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        subKakikomi()
    End Sub
    ''' <summary>
    ''' Saves the eight rows in three passes: deletions, then updates and appends, then sort and
    ''' redisplay. Deletions run first and lower the positions of later rows, so the update pass
    ''' still writes to the right index. Afterwards every row is cleared and page 1 is reloaded,
    ''' because sorting moves entries and every stored position goes stale.
    ''' </summary>
    Private Sub subKakikomi()
        Dim i As Integer, intCount As Integer = 1
        ' A row is deleted only when its date box is now empty and its snapshot was not; clearing
        ' only the text or time box deletes nothing. VB compares an unset snapshot (Nothing) equal
        ' to "", so a row that never had an entry is skipped.
        If TextBox1.Text = "" And TextBox1.Text <> strT1 Then
            ' Removes entry intPozisyon(0) - 1 by copying each following entry one place down. The
            ' last step reads index intYMDKAzu, one past the last entry, so the table needs that
            ' spare slot. Example: with 10 entries and intPozisyon(0) = 4, indexes 3 to 9 take the
            ' values of indexes 4 to 10, and the count drops to 9.
            For i = intPozisyon(0) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT1 = TextBox1.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(0) = 0
            ' Rows are loaded in table order, so rows after row 0 point at higher indexes, and
            ' each is lowered by one to stay on its own entry. Rows at 0 stay 0 and are still
            ' appended. Example: rows 0 to 2 at positions 4, 6 and 9; deleting row 0 removes index
            ' 3, so row 1 becomes 5 and row 2 becomes 8.
            If intPozisyon(1) > 0 Then
                intPozisyon(1) = intPozisyon(1) - 1
            End If
            If intPozisyon(2) > 0 Then
                intPozisyon(2) = intPozisyon(2) - 1
            End If
            If intPozisyon(3) > 0 Then
                intPozisyon(3) = intPozisyon(3) - 1
            End If
            If intPozisyon(4) > 0 Then
                intPozisyon(4) = intPozisyon(4) - 1
            End If
            If intPozisyon(5) > 0 Then
                intPozisyon(5) = intPozisyon(5) - 1
            End If
            If intPozisyon(6) > 0 Then
                intPozisyon(6) = intPozisyon(6) - 1
            End If
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        ' Row 1 is deleted the same way, using a position that row 0's deletion may already have
        ' lowered. The blocks depend on running from row 0 upward, since each one lowers only the
        ' positions of the rows after it.
        If TextBox3.Text = "" And TextBox3.Text <> strT3 Then
            For i = intPozisyon(1) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT3 = TextBox3.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(1) = 0
            If intPozisyon(2) > 0 Then
                intPozisyon(2) = intPozisyon(2) - 1
            End If
            If intPozisyon(3) > 0 Then
                intPozisyon(3) = intPozisyon(3) - 1
            End If
            If intPozisyon(4) > 0 Then
                intPozisyon(4) = intPozisyon(4) - 1
            End If
            If intPozisyon(5) > 0 Then
                intPozisyon(5) = intPozisyon(5) - 1
            End If
            If intPozisyon(6) > 0 Then
                intPozisyon(6) = intPozisyon(6) - 1
            End If
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        If TextBox5.Text = "" And TextBox5.Text <> strT5 Then
            For i = intPozisyon(2) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT5 = TextBox5.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(2) = 0
            If intPozisyon(3) > 0 Then
                intPozisyon(3) = intPozisyon(3) - 1
            End If
            If intPozisyon(4) > 0 Then
                intPozisyon(4) = intPozisyon(4) - 1
            End If
            If intPozisyon(5) > 0 Then
                intPozisyon(5) = intPozisyon(5) - 1
            End If
            If intPozisyon(6) > 0 Then
                intPozisyon(6) = intPozisyon(6) - 1
            End If
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        If TextBox7.Text = "" And TextBox7.Text <> strT7 Then
            For i = intPozisyon(3) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT7 = TextBox7.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(3) = 0
            If intPozisyon(4) > 0 Then
                intPozisyon(4) = intPozisyon(4) - 1
            End If
            If intPozisyon(5) > 0 Then
                intPozisyon(5) = intPozisyon(5) - 1
            End If
            If intPozisyon(6) > 0 Then
                intPozisyon(6) = intPozisyon(6) - 1
            End If
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        If TextBox9.Text = "" And TextBox9.Text <> strT9 Then
            For i = intPozisyon(4) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT9 = TextBox9.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(4) = 0
            If intPozisyon(5) > 0 Then
                intPozisyon(5) = intPozisyon(5) - 1
            End If
            If intPozisyon(6) > 0 Then
                intPozisyon(6) = intPozisyon(6) - 1
            End If
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        If TextBox11.Text = "" And TextBox11.Text <> strT11 Then
            For i = intPozisyon(5) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT11 = TextBox11.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(5) = 0
            If intPozisyon(6) > 0 Then
                intPozisyon(6) = intPozisyon(6) - 1
            End If
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        If TextBox13.Text = "" And TextBox13.Text <> strT13 Then
            For i = intPozisyon(6) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT13 = TextBox13.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(6) = 0
            If intPozisyon(7) > 0 Then
                intPozisyon(7) = intPozisyon(7) - 1
            End If
        End If
        ' Row 7 is the last row, so no position is lowered after its entry is removed.
        If TextBox15.Text = "" And TextBox15.Text <> strT15 Then
            For i = intPozisyon(7) - 1 To intYMDKAzu - 1
                strYMDDate(i, 0) = strYMDDate(i + 1, 0)
                strYMDDate(i, 1) = strYMDDate(i + 1, 1)
                strYMDDate(i, 2) = strYMDDate(i + 1, 2)
            Next i
            strT15 = TextBox15.Text
            intYMDKAzu = intYMDKAzu - 1
            intPozisyon(7) = 0
        End If
        '内容が変わっていればひきうつし
        If IsDate(TextBox1.Text) And (TextBox1.Text <> strT1 Or TextBox2.Text <> strT2 Or TextBox17.Text <> strT17) Then
            ' Reached only when the date box holds date text and at least one of the row's three
            ' boxes differs from its snapshot. A row whose date box holds text that is not a date
            ' is neither written nor deleted, and it disappears when the rows are cleared below.
            ' Position 0 appends the row at index intYMDKAzu and records the new count as its
            ' position; any other position overwrites the row's own entry.
            If intPozisyon(0) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox1.Text
                strYMDDate(intYMDKAzu, 1) = TextBox2.Text
                strYMDDate(intYMDKAzu, 2) = TextBox17.Text
                intYMDKAzu += 1
                ' Only here can the count pass intMax, and then only by one. The message says
                ' nothing more can be recorded, and the count is put back to intMax, so the row
                ' just written at index intMax lies outside the counted entries. Example: at 365
                ' entries the row goes to index 365, the count becomes 366 and is set back to 365.
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(0) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(0) - 1, 0) = TextBox1.Text
                strYMDDate(intPozisyon(0) - 1, 1) = TextBox2.Text
                strYMDDate(intPozisyon(0) - 1, 2) = TextBox17.Text
            End If
            ' The snapshots take the saved values, so this row now compares as unchanged.
            strT1 = TextBox1.Text
            strT2 = TextBox2.Text
            strT17 = TextBox17.Text
        End If
        ' Rows 1 to 7 repeat row 0's update with their own boxes and positions. Appends from
        ' earlier rows have already raised intYMDKAzu, so each new row takes the next free index.
        If IsDate(TextBox3.Text) And (TextBox3.Text <> strT3 Or TextBox4.Text <> strT4 Or TextBox18.Text <> strT18) Then
            If intPozisyon(1) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox3.Text
                strYMDDate(intYMDKAzu, 1) = TextBox4.Text
                strYMDDate(intYMDKAzu, 2) = TextBox18.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(1) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(1) - 1, 0) = TextBox3.Text
                strYMDDate(intPozisyon(1) - 1, 1) = TextBox4.Text
                strYMDDate(intPozisyon(1) - 1, 2) = TextBox18.Text
            End If
            strT3 = TextBox3.Text
            strT4 = TextBox4.Text
            strT18 = TextBox18.Text
        End If
        If IsDate(TextBox5.Text) And (TextBox5.Text <> strT5 Or TextBox6.Text <> strT6 Or TextBox19.Text <> strT19) Then
            If intPozisyon(2) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox5.Text
                strYMDDate(intYMDKAzu, 1) = TextBox6.Text
                strYMDDate(intYMDKAzu, 2) = TextBox19.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(2) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(2) - 1, 0) = TextBox5.Text
                strYMDDate(intPozisyon(2) - 1, 1) = TextBox6.Text
                strYMDDate(intPozisyon(2) - 1, 2) = TextBox19.Text
            End If
            strT5 = TextBox5.Text
            strT6 = TextBox6.Text
            strT19 = TextBox19.Text
        End If
        If IsDate(TextBox7.Text) And (TextBox7.Text <> strT7 Or TextBox8.Text <> strT8 Or TextBox20.Text <> strT20) Then
            If intPozisyon(3) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox7.Text
                strYMDDate(intYMDKAzu, 1) = TextBox8.Text
                strYMDDate(intYMDKAzu, 2) = TextBox20.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(3) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(3) - 1, 0) = TextBox7.Text
                strYMDDate(intPozisyon(3) - 1, 1) = TextBox8.Text
                strYMDDate(intPozisyon(3) - 1, 2) = TextBox20.Text
            End If
            strT7 = TextBox7.Text
            strT8 = TextBox8.Text
            strT20 = TextBox20.Text
        End If
        If IsDate(TextBox9.Text) And (TextBox9.Text <> strT9 Or TextBox10.Text <> strT10 Or TextBox21.Text <> strT21) Then
            If intPozisyon(4) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox9.Text
                strYMDDate(intYMDKAzu, 1) = TextBox10.Text
                strYMDDate(intYMDKAzu, 2) = TextBox21.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(4) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(4) - 1, 0) = TextBox9.Text
                strYMDDate(intPozisyon(4) - 1, 1) = TextBox10.Text
                strYMDDate(intPozisyon(4) - 1, 2) = TextBox21.Text
            End If
            strT9 = TextBox9.Text
            strT10 = TextBox10.Text
            strT21 = TextBox21.Text
        End If
        If IsDate(TextBox11.Text) And (TextBox11.Text <> strT11 Or TextBox12.Text <> strT12 Or TextBox22.Text <> strT22) Then
            If intPozisyon(5) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox11.Text
                strYMDDate(intYMDKAzu, 1) = TextBox12.Text
                strYMDDate(intYMDKAzu, 2) = TextBox22.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(5) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(5) - 1, 0) = TextBox11.Text
                strYMDDate(intPozisyon(5) - 1, 1) = TextBox12.Text
                strYMDDate(intPozisyon(5) - 1, 2) = TextBox22.Text
            End If
            strT11 = TextBox11.Text
            strT12 = TextBox12.Text
            strT22 = TextBox22.Text
        End If
        If IsDate(TextBox13.Text) And (TextBox13.Text <> strT13 Or TextBox14.Text <> strT14 Or TextBox23.Text <> strT23) Then
            If intPozisyon(6) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox13.Text
                strYMDDate(intYMDKAzu, 1) = TextBox14.Text
                strYMDDate(intYMDKAzu, 2) = TextBox23.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(6) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(6) - 1, 0) = TextBox13.Text
                strYMDDate(intPozisyon(6) - 1, 1) = TextBox14.Text
                strYMDDate(intPozisyon(6) - 1, 2) = TextBox23.Text
            End If
            strT13 = TextBox13.Text
            strT14 = TextBox14.Text
            strT23 = TextBox23.Text
        End If
        ' Row 7's save is the last one; the snapshots are all reset below anyway when the rows are
        ' cleared.
        If IsDate(TextBox15.Text) And (TextBox15.Text <> strT15 Or TextBox16.Text <> strT16 Or TextBox24.Text <> strT24) Then
            If intPozisyon(7) = 0 Then
                strYMDDate(intYMDKAzu, 0) = TextBox15.Text
                strYMDDate(intYMDKAzu, 1) = TextBox16.Text
                strYMDDate(intYMDKAzu, 2) = TextBox24.Text
                intYMDKAzu += 1
                If intYMDKAzu > intMax Then
                    MsgBox("これ以上記録出来ません。")
                    intYMDKAzu = intMax
                End If
                intPozisyon(7) = intYMDKAzu
            Else
                strYMDDate(intPozisyon(7) - 1, 0) = TextBox15.Text
                strYMDDate(intPozisyon(7) - 1, 1) = TextBox16.Text
                strYMDDate(intPozisyon(7) - 1, 2) = TextBox24.Text
            End If
            strT15 = TextBox15.Text
            strT16 = TextBox16.Text
            strT24 = TextBox24.Text
        End If
        '日付順に並べ替え
        Call subMoji()
        ' funDetaOut runs after subMoji, so the table is already sorted when it is called.
        ' blnHenkou is cleared because every change on screen has now been written.
        Call funDetaOut()
        blnHenkou = False
        '表示の初期化
        TextBox1.Text = ""
        ' Every box, snapshot and position is reset, because subMoji has reordered the table and
        ' the old positions no longer point at the same entries.
        TextBox2.Text = ""
        TextBox17.Text = ""
        strT1 = ""
        strT2 = ""
        strT17 = ""
        intPozisyon(0) = 0
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox18.Text = ""
        strT3 = ""
        strT4 = ""
        strT18 = ""
        intPozisyon(1) = 0
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox19.Text = ""
        strT5 = ""
        strT6 = ""
        strT19 = ""
        intPozisyon(2) = 0
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox20.Text = ""
        strT7 = ""
        strT8 = ""
        strT20 = ""
        intPozisyon(3) = 0
        TextBox9.Text = ""
        TextBox10.Text = ""
        TextBox21.Text = ""
        strT9 = ""
        strT10 = ""
        strT21 = ""
        intPozisyon(4) = 0
        TextBox11.Text = ""
        TextBox12.Text = ""
        TextBox22.Text = ""
        strT11 = ""
        strT12 = ""
        strT22 = ""
        intPozisyon(5) = 0
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox23.Text = ""
        strT13 = ""
        strT14 = ""
        strT23 = ""
        intPozisyon(6) = 0
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox24.Text = ""
        strT15 = ""
        strT16 = ""
        strT24 = ""
        intPozisyon(7) = 0
        ' Paging restarts at page 1: ▼ and ▲ are hidden, intTugi is 0 and the page label reads 1.
        ' The loop below shows ▼ again if the day has eight or more entries.
        Label12.Text = ""
        intTugi = 0
        Label1.Text = ""
        Label4.Text = "1"
        '画面表示
        For i = 0 To intYMDKAzu - 1
            ' Uses the same day filter as Form2_Load, but its cases are intTugi * 8 + 1 to intTugi
            ' * 8 + 8, so the same loop can show any page. Here intTugi is 0, so the day's entries
            ' 1 to 8 are shown. Select Case tests its computed case values in order against
            ' intCount.
            If intMyYear = Year(strYMDDate(i, 0)) And intMyMon = Month(strYMDDate(i, 0)) And intMyDay = Microsoft.VisualBasic.Day(strYMDDate(i, 0)) Then
                Select Case intCount
                    Case intTugi * 8 + 1
                        TextBox1.Text = strYMDDate(i, 0)
                        TextBox2.Text = strYMDDate(i, 1)
                        TextBox17.Text = strYMDDate(i, 2)
                        strT1 = strYMDDate(i, 0)
                        strT2 = strYMDDate(i, 1)
                        strT17 = strYMDDate(i, 2)
                        intPozisyon(0) = i + 1
                    Case intTugi * 8 + 2
                        TextBox3.Text = strYMDDate(i, 0)
                        TextBox4.Text = strYMDDate(i, 1)
                        TextBox18.Text = strYMDDate(i, 2)
                        strT3 = strYMDDate(i, 0)
                        strT4 = strYMDDate(i, 1)
                        strT18 = strYMDDate(i, 2)
                        intPozisyon(1) = i + 1
                    Case intTugi * 8 + 3
                        TextBox5.Text = strYMDDate(i, 0)
                        TextBox6.Text = strYMDDate(i, 1)
                        TextBox19.Text = strYMDDate(i, 2)
                        strT5 = strYMDDate(i, 0)
                        strT6 = strYMDDate(i, 1)
                        strT19 = strYMDDate(i, 2)
                        intPozisyon(2) = i + 1
                    Case intTugi * 8 + 4
                        TextBox7.Text = strYMDDate(i, 0)
                        TextBox8.Text = strYMDDate(i, 1)
                        TextBox20.Text = strYMDDate(i, 2)
                        strT7 = strYMDDate(i, 0)
                        strT8 = strYMDDate(i, 1)
                        strT20 = strYMDDate(i, 2)
                        intPozisyon(3) = i + 1
                    Case intTugi * 8 + 5
                        TextBox9.Text = strYMDDate(i, 0)
                        TextBox10.Text = strYMDDate(i, 1)
                        TextBox21.Text = strYMDDate(i, 2)
                        strT9 = strYMDDate(i, 0)
                        strT10 = strYMDDate(i, 1)
                        strT21 = strYMDDate(i, 2)
                        intPozisyon(4) = i + 1
                    Case intTugi * 8 + 6
                        TextBox11.Text = strYMDDate(i, 0)
                        TextBox12.Text = strYMDDate(i, 1)
                        TextBox22.Text = strYMDDate(i, 2)
                        strT11 = strYMDDate(i, 0)
                        strT12 = strYMDDate(i, 1)
                        strT22 = strYMDDate(i, 2)
                        intPozisyon(5) = i + 1
                    Case intTugi * 8 + 7
                        TextBox13.Text = strYMDDate(i, 0)
                        TextBox14.Text = strYMDDate(i, 1)
                        TextBox23.Text = strYMDDate(i, 2)
                        strT13 = strYMDDate(i, 0)
                        strT14 = strYMDDate(i, 1)
                        strT23 = strYMDDate(i, 2)
                        intPozisyon(6) = i + 1
                    Case intTugi * 8 + 8
                        TextBox15.Text = strYMDDate(i, 0)
                        TextBox16.Text = strYMDDate(i, 1)
                        TextBox24.Text = strYMDDate(i, 2)
                        strT15 = strYMDDate(i, 0)
                        strT16 = strYMDDate(i, 1)
                        strT24 = strYMDDate(i, 2)
                        intPozisyon(7) = i + 1
                        ' Filling the eighth row means another page may follow, so ▼ is shown,
                        ' this page counts as full in intTugi, and the scan stops.
                        Label12.Text = "▼"
                        intTugi += 1
                        Exit For
                End Select
                intCount += 1
            End If
        Next i
    End Sub
    ''' <summary>
    ''' For each checked row button, writes the DateTimePicker1 date and the ComboBox1:ComboBox2
    ''' time, plus ":00", into the row's date box, and ComboBox3:ComboBox4 into its time box. The
    ''' table itself is untouched until subKakikomi runs. With hour 09 and minute 30 the date box
    ''' gets the date and " 09:30:00", 19 characters in all, which fits subMoji's 20-character
    ''' field; the time box gets 5 characters, within its 6.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If RadioButton1.Checked Then
            TextBox1.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox17.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton2.Checked Then
            TextBox3.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox18.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton3.Checked Then
            TextBox5.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox19.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton4.Checked Then
            TextBox7.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox20.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton5.Checked Then
            TextBox9.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox21.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton6.Checked Then
            TextBox11.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox22.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton7.Checked Then
            TextBox13.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox23.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton8.Checked Then
            TextBox15.Text = DateTimePicker1.Text & " " & ComboBox1.Text & ":" & ComboBox2.Text & ":00"
            TextBox24.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
    End Sub
    ''' <summary>
    ''' Moves to the next page of the day. subHenkoCheku runs first: if the user declines to save,
    ''' blnHenkou is left True and the click is dropped, so the edits stay on screen. If the user
    ''' accepts, subKakikomi has already reloaded page 1, and the move goes on from the intTugi that
    ''' reload left.
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        Dim i As Integer, intCount As Integer = 1
        ' Whenever ▼ shows, intTugi is at least 1, because ▼ and the increase of intTugi are
        ' always set together.
        If intTugi <> 0 And Label12.Text <> "" Then
            Call subHenkoCheku()
            If blnHenkou Then
                blnHenkou = False
                Exit Sub
            End If
            ' Any page after the first makes ▲ available. ▼ stays hidden unless the new page fills
            ' all eight rows.
            Label12.Text = ""
            Label1.Text = "▲"
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox17.Text = ""
            strT1 = ""
            strT2 = ""
            strT17 = ""
            intPozisyon(0) = 0
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox18.Text = ""
            strT3 = ""
            strT4 = ""
            strT18 = ""
            intPozisyon(1) = 0
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox19.Text = ""
            strT5 = ""
            strT6 = ""
            strT19 = ""
            intPozisyon(2) = 0
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox20.Text = ""
            strT7 = ""
            strT8 = ""
            strT20 = ""
            intPozisyon(3) = 0
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox21.Text = ""
            strT9 = ""
            strT10 = ""
            strT21 = ""
            intPozisyon(4) = 0
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox22.Text = ""
            strT11 = ""
            strT12 = ""
            strT22 = ""
            intPozisyon(5) = 0
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox23.Text = ""
            strT13 = ""
            strT14 = ""
            strT23 = ""
            intPozisyon(6) = 0
            TextBox15.Text = ""
            TextBox16.Text = ""
            TextBox24.Text = ""
            strT15 = ""
            strT16 = ""
            strT24 = ""
            intPozisyon(7) = 0
            ' intTugi counts the full pages before the one about to load, so intTugi + 1 is the
            ' new page number. Example: from a full page 1, intTugi is 1, the label shows 2 and
            ' the day's entries 9 to 16 are loaded; if the sixteenth is found, intTugi becomes 2.
            Label4.Text = intTugi + 1
            ' Each page load scans from the start of the table and counts the day's entries again,
            ' so the rows always follow the table's current sorted order.
            For i = 0 To intYMDKAzu - 1
                If intMyYear = Year(strYMDDate(i, 0)) And intMyMon = Month(strYMDDate(i, 0)) And intMyDay = Microsoft.VisualBasic.Day(strYMDDate(i, 0)) Then
                    Select Case intCount
                        ' Case intTugi * 8 + 1 is row 0 of the page; on page 2 (intTugi 1) the
                        ' day's ninth entry goes here.
                        Case intTugi * 8 + 1
                            TextBox1.Text = strYMDDate(i, 0)
                            TextBox2.Text = strYMDDate(i, 1)
                            TextBox17.Text = strYMDDate(i, 2)
                            strT1 = strYMDDate(i, 0)
                            strT2 = strYMDDate(i, 1)
                            strT17 = strYMDDate(i, 2)
                            intPozisyon(0) = i + 1
                        Case intTugi * 8 + 2
                            TextBox3.Text = strYMDDate(i, 0)
                            TextBox4.Text = strYMDDate(i, 1)
                            TextBox18.Text = strYMDDate(i, 2)
                            strT3 = strYMDDate(i, 0)
                            strT4 = strYMDDate(i, 1)
                            strT18 = strYMDDate(i, 2)
                            intPozisyon(1) = i + 1
                        Case intTugi * 8 + 3
                            TextBox5.Text = strYMDDate(i, 0)
                            TextBox6.Text = strYMDDate(i, 1)
                            TextBox19.Text = strYMDDate(i, 2)
                            strT5 = strYMDDate(i, 0)
                            strT6 = strYMDDate(i, 1)
                            strT19 = strYMDDate(i, 2)
                            intPozisyon(2) = i + 1
                        Case intTugi * 8 + 4
                            TextBox7.Text = strYMDDate(i, 0)
                            TextBox8.Text = strYMDDate(i, 1)
                            TextBox20.Text = strYMDDate(i, 2)
                            strT7 = strYMDDate(i, 0)
                            strT8 = strYMDDate(i, 1)
                            strT20 = strYMDDate(i, 2)
                            intPozisyon(3) = i + 1
                        Case intTugi * 8 + 5
                            TextBox9.Text = strYMDDate(i, 0)
                            TextBox10.Text = strYMDDate(i, 1)
                            TextBox21.Text = strYMDDate(i, 2)
                            strT9 = strYMDDate(i, 0)
                            strT10 = strYMDDate(i, 1)
                            strT21 = strYMDDate(i, 2)
                            intPozisyon(4) = i + 1
                        Case intTugi * 8 + 6
                            TextBox11.Text = strYMDDate(i, 0)
                            TextBox12.Text = strYMDDate(i, 1)
                            TextBox22.Text = strYMDDate(i, 2)
                            strT11 = strYMDDate(i, 0)
                            strT12 = strYMDDate(i, 1)
                            strT22 = strYMDDate(i, 2)
                            intPozisyon(5) = i + 1
                        Case intTugi * 8 + 7
                            TextBox13.Text = strYMDDate(i, 0)
                            TextBox14.Text = strYMDDate(i, 1)
                            TextBox23.Text = strYMDDate(i, 2)
                            strT13 = strYMDDate(i, 0)
                            strT14 = strYMDDate(i, 1)
                            strT23 = strYMDDate(i, 2)
                            intPozisyon(6) = i + 1
                        Case intTugi * 8 + 8
                            TextBox15.Text = strYMDDate(i, 0)
                            TextBox16.Text = strYMDDate(i, 1)
                            TextBox24.Text = strYMDDate(i, 2)
                            strT15 = strYMDDate(i, 0)
                            strT16 = strYMDDate(i, 1)
                            strT24 = strYMDDate(i, 2)
                            intPozisyon(7) = i + 1
                            Label12.Text = "▼"
                            intTugi += 1
                            Exit For
                    End Select
                    intCount += 1
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Goes back one page. intTugi equals the page number on a full page (▼ shown) but is one less
    ''' on a partial last page. So it is lowered twice or once to reach the start of the page
    ''' before; that page is full, and loading it adds 1 back.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim i As Integer, intCount As Integer = 1
        If intTugi > 0 And Label1.Text <> "" Then
            ' Unsaved edits block the move exactly as in Label12_Click.
            Call subHenkoCheku()
            If blnHenkou Then
                blnHenkou = False
                Exit Sub
            End If
            ' Example with 20 entries on the day. On page 3 (entries 17 to 20, no ▼) intTugi is 2
            ' and drops to 1, the label shows 2, and entries 9 to 16 load, bringing intTugi back
            ' to 2. From there, with ▼ shown, it drops twice to 0, the label shows 1 and entries 1
            ' to 8 load, ending at 1. The intTugi > 1 guard covers a save that has just reloaded a
            ' full page 1: intTugi drops only to 0, and page 1 loads again.
            If Label12.Text <> "" And intTugi > 1 Then
                intTugi -= 1
            End If
            intTugi -= 1
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox17.Text = ""
            strT1 = ""
            strT2 = ""
            strT17 = ""
            intPozisyon(0) = 0
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox18.Text = ""
            strT3 = ""
            strT4 = ""
            strT18 = ""
            intPozisyon(1) = 0
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox19.Text = ""
            strT5 = ""
            strT6 = ""
            strT19 = ""
            intPozisyon(2) = 0
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox20.Text = ""
            strT7 = ""
            strT8 = ""
            strT20 = ""
            intPozisyon(3) = 0
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox21.Text = ""
            strT9 = ""
            strT10 = ""
            strT21 = ""
            intPozisyon(4) = 0
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox22.Text = ""
            strT11 = ""
            strT12 = ""
            strT22 = ""
            intPozisyon(5) = 0
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox23.Text = ""
            strT13 = ""
            strT14 = ""
            strT23 = ""
            intPozisyon(6) = 0
            TextBox15.Text = ""
            TextBox16.Text = ""
            TextBox24.Text = ""
            strT15 = ""
            strT16 = ""
            strT24 = ""
            intPozisyon(7) = 0
            ' After the decrements intTugi counts the full pages before the target page, so
            ' intTugi + 1 is its number.
            Label4.Text = intTugi + 1
            For i = 0 To intYMDKAzu - 1
                If intMyYear = Year(strYMDDate(i, 0)) And intMyMon = Month(strYMDDate(i, 0)) And intMyDay = Microsoft.VisualBasic.Day(strYMDDate(i, 0)) Then
                    Select Case intCount
                        Case intTugi * 8 + 1
                            TextBox1.Text = strYMDDate(i, 0)
                            TextBox2.Text = strYMDDate(i, 1)
                            TextBox17.Text = strYMDDate(i, 2)
                            strT1 = strYMDDate(i, 0)
                            strT2 = strYMDDate(i, 1)
                            strT17 = strYMDDate(i, 2)
                            intPozisyon(0) = i + 1
                        Case intTugi * 8 + 2
                            TextBox3.Text = strYMDDate(i, 0)
                            TextBox4.Text = strYMDDate(i, 1)
                            TextBox18.Text = strYMDDate(i, 2)
                            strT3 = strYMDDate(i, 0)
                            strT4 = strYMDDate(i, 1)
                            strT18 = strYMDDate(i, 2)
                            intPozisyon(1) = i + 1
                        Case intTugi * 8 + 3
                            TextBox5.Text = strYMDDate(i, 0)
                            TextBox6.Text = strYMDDate(i, 1)
                            TextBox19.Text = strYMDDate(i, 2)
                            strT5 = strYMDDate(i, 0)
                            strT6 = strYMDDate(i, 1)
                            strT19 = strYMDDate(i, 2)
                            intPozisyon(2) = i + 1
                        Case intTugi * 8 + 4
                            TextBox7.Text = strYMDDate(i, 0)
                            TextBox8.Text = strYMDDate(i, 1)
                            TextBox20.Text = strYMDDate(i, 2)
                            strT7 = strYMDDate(i, 0)
                            strT8 = strYMDDate(i, 1)
                            strT20 = strYMDDate(i, 2)
                            intPozisyon(3) = i + 1
                        Case intTugi * 8 + 5
                            TextBox9.Text = strYMDDate(i, 0)
                            TextBox10.Text = strYMDDate(i, 1)
                            TextBox21.Text = strYMDDate(i, 2)
                            strT9 = strYMDDate(i, 0)
                            strT10 = strYMDDate(i, 1)
                            strT21 = strYMDDate(i, 2)
                            intPozisyon(4) = i + 1
                        Case intTugi * 8 + 6
                            TextBox11.Text = strYMDDate(i, 0)
                            TextBox12.Text = strYMDDate(i, 1)
                            TextBox22.Text = strYMDDate(i, 2)
                            strT11 = strYMDDate(i, 0)
                            strT12 = strYMDDate(i, 1)
                            strT22 = strYMDDate(i, 2)
                            intPozisyon(5) = i + 1
                        Case intTugi * 8 + 7
                            TextBox13.Text = strYMDDate(i, 0)
                            TextBox14.Text = strYMDDate(i, 1)
                            TextBox23.Text = strYMDDate(i, 2)
                            strT13 = strYMDDate(i, 0)
                            strT14 = strYMDDate(i, 1)
                            strT23 = strYMDDate(i, 2)
                            intPozisyon(6) = i + 1
                        Case intTugi * 8 + 8
                            TextBox15.Text = strYMDDate(i, 0)
                            TextBox16.Text = strYMDDate(i, 1)
                            TextBox24.Text = strYMDDate(i, 2)
                            strT15 = strYMDDate(i, 0)
                            strT16 = strYMDDate(i, 1)
                            strT24 = strYMDDate(i, 2)
                            intPozisyon(7) = i + 1
                            Label12.Text = "▼"
                            intTugi += 1
                            Exit For
                    End Select
                    intCount += 1
                End If
            Next i
        End If
        ' ▲ is hidden exactly when intTugi is 1, the state left after page 1 has been shown full.
        If intTugi = 1 Then
            Label1.Text = ""
        Else
            Label1.Text = "▲"
        End If
    End Sub
    ''' <summary>
    ''' Sets blnHenkou when any of the 24 boxes differs from its snapshot, stopping at the first
    ''' difference, then asks whether to write the changes. OK runs subKakikomi and clears the flag,
    ''' while Cancel leaves it True for the caller. Nothing here sets it False when nothing changed,
    ''' so callers clear it after reading it. Boxes of empty rows compare equal, because VB treats
    ''' an unset snapshot (Nothing) and "" as the same string.
    ''' </summary>
    Private Sub subHenkoCheku()
        If TextBox1.Text <> strT1 Then
            blnHenkou = True
        ElseIf TextBox2.Text <> strT2 Then
            blnHenkou = True
        ElseIf TextBox3.Text <> strT3 Then
            blnHenkou = True
        ElseIf TextBox4.Text <> strT4 Then
            blnHenkou = True
        ElseIf TextBox5.Text <> strT5 Then
            blnHenkou = True
        ElseIf TextBox6.Text <> strT6 Then
            blnHenkou = True
        ElseIf TextBox7.Text <> strT7 Then
            blnHenkou = True
        ElseIf TextBox8.Text <> strT8 Then
            blnHenkou = True
        ElseIf TextBox9.Text <> strT9 Then
            blnHenkou = True
        ElseIf TextBox10.Text <> strT10 Then
            blnHenkou = True
        ElseIf TextBox11.Text <> strT11 Then
            blnHenkou = True
        ElseIf TextBox12.Text <> strT12 Then
            blnHenkou = True
        ElseIf TextBox13.Text <> strT13 Then
            blnHenkou = True
        ElseIf TextBox14.Text <> strT14 Then
            blnHenkou = True
        ElseIf TextBox15.Text <> strT15 Then
            blnHenkou = True
        ElseIf TextBox16.Text <> strT16 Then
            blnHenkou = True
        ElseIf TextBox17.Text <> strT17 Then
            blnHenkou = True
        ElseIf TextBox18.Text <> strT18 Then
            blnHenkou = True
        ElseIf TextBox19.Text <> strT19 Then
            blnHenkou = True
        ElseIf TextBox20.Text <> strT20 Then
            blnHenkou = True
        ElseIf TextBox21.Text <> strT21 Then
            blnHenkou = True
        ElseIf TextBox22.Text <> strT22 Then
            blnHenkou = True
        ElseIf TextBox23.Text <> strT23 Then
            blnHenkou = True
        ElseIf TextBox24.Text <> strT24 Then
            blnHenkou = True
        End If
        If blnHenkou Then
            ' The prompt asks whether to write the changes. Accepting saves every row, which also
            ' sorts the table and resets the view to page 1.
            If MsgBox("変更書き込みをしますか。", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                subKakikomi()
                blnHenkou = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Offers the same save when the form closes; Closed comes after the form has closed, so the
    ''' answer cannot keep it open.
    ''' </summary>
    Private Sub Form2_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        subHenkoCheku()
    End Sub
    ''' <summary>
    ''' Sorts the entries by turning each into one string: column 0 padded with spaces to 20
    ''' characters, column 2 padded to 6, then column 1. Array.Sort orders these strings, and the
    ''' second loop cuts them back into the three columns. Because a start written as yyyy/MM/dd
    ''' HH:mm:ss is zero-padded, text order matches time order, with ties broken by the time column
    ''' and then by the text.
    ''' </summary>
    Private Sub subMoji()
        ' With no entries the array gets upper bound -1, which VB makes an empty array, and both
        ' loops do nothing.
        Dim strTemp(intYMDKAzu - 1) As String, strTemp2 As String, strTemp3 As String, strTemp4 As String, strTemp5 As String
        Dim i As Integer
        '文字列にして並べる。
        i = 0
        For i = 0 To intYMDKAzu - 1
            strTemp3 = strYMDDate(i, 0)
            ' Padding only lengthens a field, so column 0 must be at most 20 characters and column
            ' 2 at most 6 for the cut below to find each field. The boxes filled by Button2 and
            ' Button3 give 19 and 5 characters. Len of an unset string is 0, so such a field
            ' becomes all spaces and is trimmed back to "".
            Do Until Microsoft.VisualBasic.Len(strTemp3) >= 20
                strTemp3 &= " "
            Loop
            strTemp4 = strYMDDate(i, 2)
            Do Until Microsoft.VisualBasic.Len(strTemp4) >= 6
                strTemp4 &= " "
            Loop
            strTemp(i) = strTemp3 & strTemp4 & strYMDDate(i, 1)
        Next i
        ' The strings compare as text, so a start typed without leading zeros sorts by its
        ' characters rather than its time: " 9:05" comes after "10:00", because "1" sorts before "
        ' ".
        Array.Sort(strTemp)
        '日付のところを並べる。
        For i = 0 To intYMDKAzu - 1
            strTemp2 = strTemp(i)
            ' Characters 1 to 20 give column 0 and characters 21 to 26 give column 2, both trimmed
            ' of their padding. The text from character 27 on is kept exactly, trailing spaces
            ' included. Example: a 19-character start gets one space and a 5-character time gets
            ' one space, so the text always begins at character 27.
            strTemp3 = Microsoft.VisualBasic.Mid(strTemp2, 1, 20)
            strTemp3 = Microsoft.VisualBasic.Trim(strTemp3)
            strTemp4 = Microsoft.VisualBasic.Mid(strTemp2, 21, 6)
            strTemp4 = Microsoft.VisualBasic.Trim(strTemp4)
            strTemp5 = Microsoft.VisualBasic.Mid(strTemp2, 27)
            strYMDDate(i, 0) = strTemp3
            strYMDDate(i, 2) = strTemp4
            strYMDDate(i, 1) = strTemp5
        Next i
    End Sub
    ''' <summary>
    ''' Appends the chosen phrase to the text box of each checked row, so several picks build up one
    ''' longer text, while an empty choice clears that box instead. SelectedIndexChanged fires only
    ''' when the index changes, so picking the same phrase twice in a row appends it only once.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If RadioButton1.Checked Then
            If ComboBox5.Text = "" Then
                TextBox2.Text = ""
            Else
                TextBox2.Text = TextBox2.Text & ComboBox5.Text
            End If
        End If
        If RadioButton2.Checked Then
            If ComboBox5.Text = "" Then
                TextBox4.Text = ""
            Else
                TextBox4.Text = TextBox4.Text & ComboBox5.Text
            End If
        End If
        If RadioButton3.Checked Then
            If ComboBox5.Text = "" Then
                TextBox6.Text = ""
            Else
                TextBox6.Text = TextBox6.Text & ComboBox5.Text
            End If
        End If
        If RadioButton4.Checked Then
            If ComboBox5.Text = "" Then
                TextBox8.Text = ""
            Else
                TextBox8.Text = TextBox8.Text & ComboBox5.Text
            End If
        End If
        If RadioButton5.Checked Then
            If ComboBox5.Text = "" Then
                TextBox10.Text = ""
            Else
                TextBox10.Text = TextBox10.Text & ComboBox5.Text
            End If
        End If
        If RadioButton6.Checked Then
            If ComboBox5.Text = "" Then
                TextBox12.Text = ""
            Else
                TextBox12.Text = TextBox12.Text & ComboBox5.Text
            End If
        End If
        If RadioButton7.Checked Then
            If ComboBox5.Text = "" Then
                TextBox14.Text = ""
            Else
                TextBox14.Text = TextBox14.Text & ComboBox5.Text
            End If
        End If
        If RadioButton8.Checked Then
            If ComboBox5.Text = "" Then
                TextBox16.Text = ""
            Else
                TextBox16.Text = TextBox16.Text & ComboBox5.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens Form3 modally, so this form waits until Form3 closes. The rows are neither saved nor
    ''' reloaded around the call.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim frmHyoji As New Form3
        frmHyoji.ShowDialog()
    End Sub
    ''' <summary>
    ''' Works like Button2 but sets only the time box of each checked row from ComboBox3 and
    ''' ComboBox4, leaving the start date-time as it is.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If RadioButton1.Checked Then
            TextBox17.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton2.Checked Then
            TextBox18.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton3.Checked Then
            TextBox19.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton4.Checked Then
            TextBox20.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton5.Checked Then
            TextBox21.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton6.Checked Then
            TextBox22.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton7.Checked Then
            TextBox23.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
        If RadioButton8.Checked Then
            TextBox24.Text = ComboBox3.Text & ":" & ComboBox4.Text
        End If
    End Sub
    ''' <summary>
    ''' Clicking any of a row's three boxes checks that row's radio button, which is how Button2,
    ''' Button3 and ComboBox5 know which row to fill.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        RadioButton1.Checked = True
    End Sub
    Private Sub TextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        RadioButton1.Checked = True
    End Sub
    Private Sub TextBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.Click
        RadioButton1.Checked = True
    End Sub
    Private Sub TextBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Click
        RadioButton2.Checked = True
    End Sub
    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click
        RadioButton2.Checked = True
    End Sub
    Private Sub TextBox18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.Click
        RadioButton2.Checked = True
    End Sub
    Private Sub TextBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Click
        RadioButton3.Checked = True
    End Sub
    Private Sub TextBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Click
        RadioButton3.Checked = True
    End Sub
    Private Sub TextBox19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.Click
        RadioButton3.Checked = True
    End Sub
    Private Sub TextBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.Click
        RadioButton4.Checked = True
    End Sub
    Private Sub TextBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.Click
        RadioButton4.Checked = True
    End Sub
    Private Sub TextBox20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.Click
        RadioButton4.Checked = True
    End Sub
    Private Sub TextBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.Click
        RadioButton5.Checked = True
    End Sub
    Private Sub TextBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.Click
        RadioButton5.Checked = True
    End Sub
    Private Sub TextBox21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.Click
        RadioButton5.Checked = True
    End Sub
    Private Sub TextBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.Click
        RadioButton6.Checked = True
    End Sub
    Private Sub TextBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.Click
        RadioButton6.Checked = True
    End Sub
    Private Sub TextBox22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.Click
        RadioButton6.Checked = True
    End Sub
    Private Sub TextBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.Click
        RadioButton7.Checked = True
    End Sub
    Private Sub TextBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.Click
        RadioButton7.Checked = True
    End Sub
    Private Sub TextBox23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.Click
        RadioButton7.Checked = True
    End Sub
    Private Sub TextBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.Click
        RadioButton8.Checked = True
    End Sub
    Private Sub TextBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.Click
        RadioButton8.Checked = True
    End Sub
    Private Sub TextBox24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.Click
        RadioButton8.Checked = True
    End Sub
    ''' <summary>
    ''' Switches the form to the picked day. intMyYear, intMyMon and intMyDay are set before
    ''' subKakikomi, so its reload shows the new day's first page. The rows still on screen are
    ''' saved without asking, each under the date its own box holds. DateTimePicker1 is synced so
    ''' Button2 builds new entries on the new day.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        intMyYear = Year(DateTimePicker2.Text)
        intMyMon = Month(DateTimePicker2.Text)
        intMyDay = Microsoft.VisualBasic.Day(DateTimePicker2.Text)
        DateTimePicker1.Text = DateTimePicker2.Text
        subKakikomi()
    End Sub
    ''' <summary>
    ''' Returns at once, so changing DateTimePicker1 alone saves and reloads nothing; Button2 reads
    ''' its Text only when pressed.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Exit Sub
    End Sub
End Class
