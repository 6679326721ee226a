''' <summary>
''' Keeps the appointment table and phrase list that every form shares, loads both from files at
''' startup and writes the table back to disk. Main reads yotei.dat as a count line followed by one
''' record per entry, reads yoteiset.dat as 31 phrases, sets the current date and then runs Form2.
''' funDetaOut writes yotei.dat in the same layout, so Main can read it back.
''' </summary>
Module Module1

    ''' <summary>
    ''' 367 rows by 3 columns. Only rows 0 to intYMDKAzu-1 hold entries. On disk each row's fields
    ''' go in column order 0, 2, 1.
    ''' </summary>
    Public strYMDDate(366, 2) As String

    Public intMyYear As Integer
    Public intMyMon As Integer
    Public intMyDay As Integer

    ''' <summary>
    ''' Number of rows in use. With 0, funDetaOut writes only the count line and Main reads no
    ''' records.
    ''' </summary>
    Public intYMDKAzu As Integer = 0

    ''' <summary>
    ''' Has 32 slots, but Main fills only indices 0 to 30.
    ''' </summary>
    Public strItem(31) As String
    Public kyouInt As Integer

    Public sinttime As Integer

    Public bbc1 As Integer
    Public btc1 As Integer
    Public bwt1 As String

    Public bbc2 As Integer
    Public btc2 As Integer
    Public bwt2 As String
    Public bbc3 As Integer
    Public btc3 As Integer
    Public bwt3 As String
    Public bbc4 As Integer
    Public btc4 As Integer
    Public bwt4 As String
    Public bbc5 As Integer
    Public btc5 As Integer
    Public bwt5 As String
    Public bbc6 As Integer
    Public btc6 As Integer
    Public bwt6 As String
    Public bbc7 As Integer
    Public btc7 As Integer
    Public bwt7 As String
    Public bbc8 As Integer
    Public btc8 As Integer
    Public bwt8 As String

    '******************************************************
    '*                     色
    '******************************************************
    Public Bac1 As Integer = -1
    Public Bac2 As Integer = -65536
    Public Bac3 As Integer = -16711936
    Public Bac4 As Integer = -16776961
    Public Bac5 As Integer = -256
    Public Bac6 As Integer = -65281
    Public Bac7 As Integer = -16711681
    Public Bac8 As Integer = -8421505
    Public Bac9 As Integer = -32897
    Public Bac10 As Integer = -32769
    Public Bac11 As Integer = -8454017
    Public Bac12 As Integer = -16744577
    Public Bac13 As Integer = -8454144
    Public Bac14 As Integer = -16744704
    Public Bac15 As Integer = -16777089
    Public Bac16 As Integer = -16777216
    '******************************************************
    Public btt1 As String = "1"
    Public btt2 As String = "2"
    Public btt3 As String = "3"
    Public btt4 As String = "4"
    Public btt5 As String = "5"
    Public btt6 As String = "6"
    Public btt7 As String = "7"
    Public btt8 As String = "8"
    '******************************************************
    '*               ファイルデータアウトプット
    '******************************************************
    Public Function funDetaOut() As String
        Dim i As Integer
        i = 0
        ' Output mode replaces any existing yotei.dat. File number 1 is also used by Main, so each
        ' file must be closed before the next one is opened.
        FileOpen(1, "yotei.dat", OpenMode.Output)
        'データ数
        WriteLine(1, intYMDKAzu)
        'データの内容
        For i = 0 To intYMDKAzu - 1
            ' Write puts out quoted, comma-separated fields and WriteLine ends the record. Main's
            ' Input calls must read the fields in this same 0, 2, 1 order.
            Write(1, strYMDDate(i, 0))
            Write(1, strYMDDate(i, 2))
            WriteLine(1, strYMDDate(i, 1))
        Next i
        'ファイルを閉じる
        FileClose(1)
    End Function

    '******************************************************
    '*                     スタート
    '******************************************************
    ''' <summary>
    ''' Reads yotei.dat in the order funDetaOut writes it, and the phrase list that Form3 writes,
    ''' before Form2 is made, because Form2_Load already saves the table through subKakikomi.
    ''' </summary>
    Public Sub Main()
        Dim i As Integer
        'データの読み込み
        If Dir("yotei.dat") <> "" Then
            FileOpen(1, "yotei.dat", OpenMode.Input)
            Input(1, intYMDKAzu)
            For i = 0 To intYMDKAzu - 1
                Input(1, strYMDDate(i, 0))
                Input(1, strYMDDate(i, 2))
                Input(1, strYMDDate(i, 1))
            Next i
            FileClose(1)
        End If
        '予定セットの読み込み　無ければ空の１件
        strItem(0) = ""
        ' Without this file, slot 0 holds an empty string and slots 1 to 30 stay Nothing.
        If Dir("yoteiset.dat") <> "" Then
            FileOpen(1, "yoteiset.dat", OpenMode.Input)
            For i = 0 To 30
                Input(1, strItem(i))
            Next i
            FileClose(1)
        End If
        intMyYear = Year(Now)
        intMyMon = Month(Now)
        intMyDay = Microsoft.VisualBasic.Day(Now)
        ' Application.Run blocks until Form2 closes, and that ends the program.
        Application.Run(New Form2)
    End Sub

End Module
