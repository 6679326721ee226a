Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

Module Module1
    Public iInt As Integer = 1
    Public countInt As Integer = 1
    Public nagasaInt As Integer
    Public tempoStr As String
    Public ichiStr As String
    Public kensakobasyo1Int As Integer = 1
    Public kensakobasyo2Int As Integer = 1
    Public andchekuBln As Boolean = True
    Public kubetuBln As Boolean = False
    Public kakushiInt As Integer = 10
    Public disptext1Str As String
    Public kowasuBln As Boolean = False
    Public kowasuDtm As DateTime
    Public krasyuInt As Integer = 0
    Public iriguchiheniInt As Integer
    Public aimotoStr As String
    Public aikotobaStr As String
    Public basyoInt As Integer
    Public bytCryptData() As Byte
    ''' <summary>
    ''' Each array is declared with upper bound 501, so it holds 502 elements, indexes 0 through
    ''' 501.
    ''' </summary>
    Public kazuInt(501) As Integer
    Public noInt(501) As Integer
    Public hizukeDtm(501) As DateTime
    Public dokoStr(501) As String
    Public idStr(501) As String
    Public paswStr(501) As String
    Public obeStr(501) As String
    Public kenskukeyStr(501) As String
    Public memoStr(501) As String
    Public redpaswStr(501) As String
    Public hintoStr As String
    Public pasStr As String
    ''' <summary>
    ''' In the code shown, angouka empties the plaintext file after a successful encryption only
    ''' when this value equals 1.
    ''' </summary>
    Public deta5 As Integer = 1
    Public intmytest As Integer = 0
    Public intstatoset As Integer = 0


    ''' <summary>
    ''' The key and IV are shared by both routines. angouka reads them as they stand, and fukugouka
    ''' overwrites them element by element from mykye.dat. Both must already be allocated with
    ''' lengths Rijndael accepts: a key of 16, 24 or 32 bytes, and an IV of 16 bytes for the default
    ''' block size.
    ''' </summary>
    Public bytKey() As Byte
    Public bytIV() As Byte
    Public iw As String = ""
    ''' <summary>
    ''' FileName and decryptoFilePath name the same plaintext file, so decryption restores the file
    ''' that encryption read. encryptoFilePath receives the ciphertext. All three paths are relative
    ''' to the current directory.
    ''' </summary>
    Private FileName As String = "kioku5.dat"
    Private encryptoFilePath As String = "Encrypto.txt"
    Private decryptoFilePath As String = "kioku5.dat"
    '----------------------------------------------------------------------------
    '暗号化処理
    'ファイル大量一括行N対策if文記入済み
    'フォーム１、フォーム１２、フォーム１５、

    '秘密キー、初期化ベクタの値をランダム変換して暗号化を行うバージョン
    '---------------------------------------------------------------------------

    '一般にRijndael(ライジンダール)アルゴリズムでの処理時に使用する
    '秘密キー、初期化ベクタはメモリ内に存在する間、暗号化されていないため、
    '実行中に値を読み取られる可能性が高い。
    '実行中に秘密キー、初期化ベクタを読み取られないようにする対策として、
    '秘密キー、初期化ベクタを暗号化しておく方法がある。

    Public Sub angouka()

        Dim i As Integer = 0
        Dim strKey As String = ""
        Dim strIV As String = ""
        Dim rnd As New Random
        Dim dm As String = "A"
        Dim ss As Integer = rnd.Next(6)

        '秘密キー値を文字列に変換(ランダム化)
        For i = 0 To bytKey.Length - 1
            ss = rnd.Next(6)
            If ss = 0 Then
                dm = "A"
            ElseIf ss = 1 Then
                dm = "B"
            ElseIf ss = 2 Then
                dm = "C"
            ElseIf ss = 3 Then
                dm = "D"
            ElseIf ss = 4 Then
                dm = "E"
            ElseIf ss = 5 Then
                dm = "F"
            Else
                dm = "A"
            End If
            If i = bytKey.Length - 1 Then dm = ""
            strKey = strKey & bytKey(i) & dm
        Next i

        '初期化ベクタ値を文字列に変換(ランダム化)
        For i = 0 To bytIV.Length - 1
            ss = rnd.Next(6)
            If ss = 0 Then
                dm = "A"
            ElseIf ss = 1 Then
                dm = "B"
            ElseIf ss = 2 Then
                dm = "C"
            ElseIf ss = 3 Then
                dm = "D"
            ElseIf ss = 4 Then
                dm = "E"
            ElseIf ss = 5 Then
                dm = "F"
            Else
                dm = "A"
            End If
            If i = bytIV.Length - 1 Then dm = ""
            strIV = strIV & bytIV(i) & dm
        Next i

        '秘密キー、初期化ベクタの値が保存されているファイルに書き込む
        FileOpen(2, "mykye.dat", OpenMode.Output)
        Write(2, strKey)
        Write(2, strIV)
        FileClose(2)

        Dim rgndl As RijndaelManaged
        Dim fs As FileStream = Nothing
        Dim cs As CryptoStream = Nothing
        Dim sr As StreamReader = Nothing
        Dim sw As StreamWriter = Nothing
        rgndl = New RijndaelManaged

        'ファイルの暗号化
        Try

            'ファイルストリームを作成する
            '暗号化されたデータを書き込むFileStream
            fs = New FileStream(encryptoFilePath, FileMode.Create)
            '暗号化するためのCryptoStream
            cs = New CryptoStream(fs, rgndl.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
            '暗号化されたデータを書き込むためのStreamWriter
            sw = New StreamWriter(cs, System.Text.Encoding.Default)
            '暗号化する内容を読み込むためのStreamReader
            sr = New StreamReader(FileName, System.Text.Encoding.Default)
            'ファイルへ書き込む
            sw.Write(sr.ReadToEnd())

            '閉じる
            sr.Close()
            ' Closing the writer also closes the CryptoStream beneath it, which writes the final
            ' padded block before the file stream is released.
            sw.Close()
            fs.Close()
            cs.Close()
        Catch ex As Exception
            ' Any failure, including a key or IV length that CreateEncryptor rejects, ends the
            ' routine here, before the plaintext file is emptied below.
            If Not sr Is Nothing Then sr.Close()
            If Not fs Is Nothing Then fs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            '暗号化できなかったので、平文のファイルは消さない
            Exit Sub
        End Try
        ' Opening for Output and closing at once empties the plaintext file, leaving only the
        ' encrypted copy.
        If deta5 = 1 Then
            FileOpen(2, "kioku5.dat", OpenMode.Output)
            FileClose(2)
        End If

    End Sub

    '---------------------------------------------------------------------------------------------------
    '復号化処理
    'ファイル大量一括行N対策if文記入済み
    '秘密キー、初期化ベクタの値をランダム変換して暗号化を行うバージョン
    '---------------------------------------------------------------------------------------------------
    Public Sub fukugouka()
        Dim i As Integer = 0
        Dim strKey As String = ""
        Dim strIV As String = ""

        ' Without the key file no key can be rebuilt, so the routine stops before touching the
        ' plaintext file.
        If Dir("mykye.dat", FileAttribute.Normal) = "" Then
            MessageBox.Show("暗号化、復号化する際には、同一の値の秘密キー、初期化ベクタを使用のデータがありません。")
            Exit Sub
        End If

        FileOpen(2, "mykye.dat", OpenMode.Input)
        Input(2, strKey)
        Input(2, strIV)
        FileClose(2)


        ' 復号化したファイル:デフォルトの文字コード
        If Dir(decryptoFilePath, FileAttribute.Normal) <> "" Then
            FileOpen(21, decryptoFilePath, OpenMode.Output)
            FileClose(21)
        End If
        ' Turning every separator letter into a space reverses angouka's encoding. For example,
        ' "12C200A7" becomes "12 200 7", which splits into 12, 200 and 7. Each token must be a
        ' number from 0 to 255 for CByte, and the token count must not exceed the array's length.
        strKey = System.Text.RegularExpressions.Regex.Replace(strKey, "[ABCDEF]", " ")
        strIV = System.Text.RegularExpressions.Regex.Replace(strIV, "[ABCDEF]", " ")
        Dim splitItem() As String = Split(strKey, " ", -1, CompareMethod.Text)

        For i = 0 To splitItem.Length - 1
            bytKey(i) = CByte(splitItem(i))
        Next i

        Dim splitItem2() As String = Split(strIV, " ", -1, CompareMethod.Text)
        For i = 0 To splitItem2.Length - 1
            bytIV(i) = CByte(splitItem2(i))
        Next i
        Dim fs As FileStream = Nothing
        Dim rgndl As RijndaelManaged
        Dim cs As CryptoStream = Nothing
        Dim sr As StreamReader = Nothing
        rgndl = New RijndaelManaged

        'ファイルを復号化する
        Try
            '暗号化されたデータを読み込むFileStream
            fs = New FileStream(encryptoFilePath, FileMode.Open)
            '復号化するためのCryptoStream
            cs = New CryptoStream(fs, rgndl.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Read)
            '暗号化されたデータを読み込むためのStreamReader
            sr = New StreamReader(cs, System.Text.Encoding.Default)
            '復号化したファイル:Inputで読むのと同じFileOpenで書く
            FileOpen(21, decryptoFilePath, OpenMode.Append)

            '読み込みと書き込み
            Print(21, sr.ReadToEnd())

            '閉じる
            sr.Close()
            FileClose(21)
            fs.Close()
            cs.Close()

        Catch ex As Exception
            ' File number 21 is closed even on failure, so that later FileOpen calls can use it
            ' again.
            FileClose(21)
            If Not fs Is Nothing Then fs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
End Module
