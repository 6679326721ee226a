Partial Public Class Form1

    ''' <summary>
    ''' The base constructor runs before InitializeComponent, so every control on the form exists
    ''' before the Load handler below reads or sets CheckBox4, TextBox1 and TextBox2.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '
        ' Windows フォーム デザイナ サポートに必要です。
        '
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' One Form2 instance is created with this form and reused: both the menu item and the
    ''' first-run branch of Form1_Load call Show on this same object instead of creating a new one.
    ''' </summary>
    Dim Form2 As New anshin_pas.Form2

#Region "メニュー"
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Form2.Show()
    End Sub
#End Region
    ''' <summary>
    ''' Unlocks only when the typed text equals pasStr, which Form1_Load decodes or resets, and
    ''' krasyuInt is 0; Form1_Load sets krasyuInt to 1 while kowasuDtm lies in the future. On
    ''' success countInt is set, this form is hidden and a new Form3 is shown; a wrong entry does
    ''' nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fo3 As New anshin_pas.Form3
        If Me.TextBox1.Text = pasStr And krasyuInt = 0 Then
            countInt = 1
            Me.Hide()

            fo3.Show()
        End If
    End Sub
    Dim hikitugiBo As Boolean
    Dim aikotoba_wStr As String, pas_wStr As String
    Dim i As Integer
    Dim pa() As String
    Dim pa1() As String
    Dim pa2() As String, iiInt As Integer

#Region "kioku"
    ''' <summary>
    ''' Startup sequence: make sure mykye.dat and kioku5.dat exist, then write a default kioku5.dat
    ''' with 500 empty records if needed, then call fukugouka when Encrypto.txt exists and
    ''' kioku5.dat is short, then load every record into the shared arrays, and finally apply the
    ''' kowasuDtm lock or reset. Files of 30 bytes or less count as holding no data.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A fresh random key and IV are generated on every start and kept in the shared bytKey and
        ' bytIV for other code.
        Dim myrij As New System.Security.Cryptography.RijndaelManaged
        myrij.GenerateKey()
        myrij.GenerateIV()
        bytKey = myrij.Key
        bytIV = myrij.IV

        Dim pa() As String, pa1() As String
        Dim pa2() As String, ipas As Integer, aikotoba_wStr As String, pas_wStr As String, kiokuInfo As IO.FileInfo
        Dim myInt As Integer, myhantei As Integer
        Dim mykeyInfo As IO.FileInfo
        kiokuInfo = New IO.FileInfo("kioku5.dat")
        myInt = 0
        dokoStr(0) = ""

        Dim pasuInt As Integer
        aikotoba_wStr = ""
        pas_wStr = ""


        ' Dir returns "" when the file is missing, and opening it for Output creates it with a
        ' length of zero.
        If Dir("mykye.dat") = "" Then
            FileOpen(5, "mykye.dat", OpenMode.Output)
            FileClose(5)
        End If
        mykeyInfo = New IO.FileInfo("mykye.dat")
        myInt = mykeyInfo.Length
        myhantei = 0
        ' Creation and defaults are considered only while mykye.dat is under 30 bytes. Otherwise
        ' this whole block is skipped and kioku5.dat is used as it stands.
        If myInt < 30 Then
            If Dir("kioku5.dat") = "" Then
                FileOpen(5, "kioku5.dat", OpenMode.Output)
                FileClose(5)
            End If
            kiokuInfo = New IO.FileInfo("kioku5.dat")
            myInt = kiokuInfo.Length

            ' Only a length above 30 sets myhantei. A kioku5.dat of exactly 30 bytes therefore
            ' takes the first-run path and is rewritten.
            If myInt > 30 Then
                angouka()
                myhantei = 1

            End If
            If myhantei = 0 Then

                MsgBox("ファイルがありません作成します。")

                intstatoset = 1

                kowasuBln = True
                aimotoStr = "このプログラムの名"

                aikotobaStr = "anshin_pas"
                hintoStr = "実行ファイルの名前です"
                pasStr = "anshin_pas"

                ' Int(Rnd() * 100) gives 0 to 99, and the retry Int(Rnd() * 99) + 1 gives 1 to 99,
                ' so kakushiInt always ends between 1 and 99.
                kakushiInt = Int(Rnd() * 100)
                If kakushiInt = 0 Then
                    kakushiInt = Int(Rnd() * 99) + 1

                End If
                kowasuDtm = Nothing


                ' Each character becomes its Asc code plus iriguchiheniInt, followed by "+".
                ' Because + binds tighter than &, the sum is taken first. With an offset of 3,
                ' "ab" gives "100+101+".
                nagasaInt = Len(aikotobaStr)
                tempoStr = ""
                Do Until nagasaInt = pasuInt
                    pasuInt = pasuInt + 1
                    ichiStr = Mid(aikotobaStr, pasuInt, 1)
                    tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
                Loop
                aikotoba_wStr = tempoStr


                ' pasuInt is reset here because the previous loop left it equal to the length of
                ' aikotobaStr.
                nagasaInt = Len(pasStr)
                tempoStr = ""
                pasuInt = 0
                Do Until nagasaInt = pasuInt
                    pasuInt = pasuInt + 1
                    ichiStr = Mid(pasStr, pasuInt, 1)
                    tempoStr = tempoStr & Asc(ichiStr) + iriguchiheniInt & "+"
                Loop
                pas_wStr = tempoStr
                iInt = 1
                ' File layout: a header of nine values in this exact order, then 500 records of
                ' nine fields each. Write emits delimited values that the Input calls below read
                ' back in the same order.
                FileOpen(1, "kioku5.dat", OpenMode.Output)

                ' The version tag in dokoStr(0) is the ninth header value. The probe read below
                ' tells the two header layouts apart by whether this field is present.
                dokoStr(0) = "ver 1_06"

                Write(1, kowasuBln)
                Write(1, kakushiInt)
                Write(1, iriguchiheniInt)
                Write(1, aimotoStr)
                Write(1, aikotoba_wStr)
                Write(1, hintoStr)
                Write(1, pas_wStr)
                Write(1, kowasuDtm)
                Write(1, dokoStr(0))


                ' Slots 1 to 500 are filled. kazuInt starts at 500 and serves as the per-record
                ' offset that is subtracted when paswStr is decoded.
                pasuInt = 1
                Do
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

                    iInt = iInt + 1
                    pasuInt = pasuInt + 1
                Loop Until (pasuInt > 500)

                FileClose(1)
                ' angouka is called only after FileClose, so it sees the complete file.
                angouka()
                Form2.Show()

            Else
                ' These defaults stand only if kioku5.dat is no longer above 30 bytes when it is
                ' read below. Otherwise every value here is replaced by the file's header.
                kowasuBln = True
                aimotoStr = "このプログラムの名前"

                aikotobaStr = "anshin_pas"
                hintoStr = "実行ファイルの名前です"
                pasStr = "anshin_pas"

                kakushiInt = Int(Rnd() * 100)
                If kakushiInt = 0 Then
                    kakushiInt = Int(Rnd() * 99) + 1
                End If
                kowasuDtm = Nothing

            End If
        End If
        ' A new FileInfo is built each time so that the length reflects whatever angouka,
        ' fukugouka or the writes above did to the file.
        kiokuInfo = New IO.FileInfo("kioku5.dat")
        myInt = kiokuInfo.Length

        If Dir("Encrypto.txt") <> "" And myInt < 30 Then
            fukugouka()
        End If

        kiokuInfo = New IO.FileInfo("kioku5.dat")
        myInt = kiokuInfo.Length

        If myInt > 30 Then
            Dim tikan As Integer
            tikan = 0

            ' Probe read: the header is read with the version field, plus the first three fields
            ' of record 1. If any Input throws, tikan becomes 1 and the older header without
            ' dokoStr(0) is assumed. Finally closes file 5 in both cases.
            Try
                FileOpen(5, "kioku5.dat", OpenMode.Input)
                Input(5, kowasuBln)
                Input(5, kakushiInt)
                Input(5, iriguchiheniInt)

                Input(5, aimotoStr)

                Input(5, aikotoba_wStr)

                Input(5, hintoStr)

                Input(5, pas_wStr)
                Input(5, kowasuDtm)
                Input(5, dokoStr(0))
                Input(5, kazuInt(1))
                Input(5, noInt(1))
                Input(5, hizukeDtm(1))

                tikan = 0
            Catch
                tikan = 1
                MsgBox("古い方です。")
            Finally
                FileClose(5)
            End Try

            ' Both branches reopen the file from the start and leave file 1 positioned at record
            ' 1. In the older layout dokoStr(0) stays "".
            If tikan = 1 Then
                iInt = 1
                dokoStr(0) = ""
                FileOpen(1, "kioku5.dat", OpenMode.Input)
                Input(1, kowasuBln)
                Input(1, kakushiInt)
                Input(1, iriguchiheniInt)

                Input(1, aimotoStr)

                Input(1, aikotoba_wStr)

                Input(1, hintoStr)

                Input(1, pas_wStr)
                Input(1, kowasuDtm)
            Else
                iInt = 1

                dokoStr(0) = "ver 1_6"

                FileOpen(1, "kioku5.dat", OpenMode.Input)
                Input(1, kowasuBln)
                Input(1, kakushiInt)

                Input(1, iriguchiheniInt)

                Input(1, aimotoStr)

                Input(1, aikotoba_wStr)

                Input(1, hintoStr)

                Input(1, pas_wStr)
                Input(1, kowasuDtm)
                Input(1, dokoStr(0))

            End If

            iInt = 1
            pasuInt = 1
            Do
                Input(1, kazuInt(iInt))
                Input(1, noInt(iInt))
                Input(1, hizukeDtm(iInt))

                Input(1, dokoStr(iInt))
                Input(1, idStr(iInt))
                Input(1, paswStr(iInt))
                Input(1, obeStr(iInt))
                Input(1, kenskukeyStr(iInt))
                Input(1, memoStr(iInt))

                ' Decoding reverses the encoding with the record's own kazuInt. With kazuInt 500,
                ' "597+598+" splits to {"597","598",""}. UBound is 2, so the loop stops before the
                ' trailing empty item and yields "ab". An empty paswStr splits to {""}, so the
                ' result is "".
                pa = Split(paswStr(iInt), "+")
                redpaswStr(iInt) = ""
                ipas = 0
                Do Until UBound(pa) = ipas
                    redpaswStr(iInt) = redpaswStr(iInt) & Chr(pa(ipas) - kazuInt(iInt))
                    ipas = ipas + 1
                Loop
                iInt = iInt + 1

                pasuInt = pasuInt + 1
            Loop Until (pasuInt > 500)
            FileClose(1)

            ' When deta5 is 1, kioku5.dat is truncated to zero length right after loading, which
            ' leaves the records only in memory.
            If deta5 = 1 Then
                FileOpen(2, "kioku5.dat", OpenMode.Output)
                FileClose(2)
            End If



            ' The passphrase and password use the header's iriguchiheniInt as their offset, not a
            ' per-record kazuInt.
            pa1 = Split(aikotoba_wStr, "+")
            aikotobaStr = ""
            ipas = 0
            Do Until UBound(pa1) = ipas
                aikotobaStr = aikotobaStr & Chr(pa1(ipas) - iriguchiheniInt)
                ipas = ipas + 1
            Loop
            pa2 = Split(pas_wStr, "+")
            pasStr = ""
            ipas = 0
            Do Until UBound(pa2) = ipas
                pasStr = pasStr & Chr(pa2(ipas) - iriguchiheniInt)
                ipas = ipas + 1
            Loop
        End If
        ' CheckBox4 is offered only when kioku4.dat exists and record 1 has no doko, id or
        ' password. Otherwise it is unchecked and disabled, and no code shown here enables it
        ' again.
        If Dir("kioku4.dat") <> "" And dokoStr(1) = "" And idStr(1) = "" And paswStr(1) = "" Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
            CheckBox4.Enabled = False
        End If

        ' A Date compared with Nothing is compared with its default value, so this branch runs
        ' only when a date was stored. A future date locks Button1. A past date resets the
        ' credentials in memory only, since nothing is written here.
        If kowasuDtm <> Nothing Then
            If kowasuDtm > Now Then
                krasyuInt = 1
                TextBox1.PasswordChar = ""
                TextBox2.Text = "ただいま鍵を壊しています。１日待って"

            Else
                aimotoStr = "このプログラムの名"

                aikotobaStr = "anshin_pas"
                hintoStr = "実行ファイルの名前です"
                pasStr = "anshin_pas"
                kowasuDtm = Nothing
                krasyuInt = 0
                TextBox1.PasswordChar = ""
                TextBox1.Text = "初期化されました。パスを変更してください。"
                kowasuBln = True
            End If
        End If


    End Sub
#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = TextBox2.Text
    End Sub

    ''' <summary>
    ''' CheckedChanged fires only on a real change, so setting Checked to False inside the handler
    ''' does not recurse. Unchecking disables the box for good.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then

        Else
            CheckBox4.Checked = False
            CheckBox4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Imports kioku4.dat into kioku5.dat. It reads the older header without a version field and
    ''' 200 records, then writes the newer header and 500 records. Slots 201 to 500 keep whatever
    ''' Form1_Load put in memory.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim pa() As String, pa1() As String, pa2() As String, ipas As Integer
        Dim eeAikotobaStr As String = ""
        Dim eePasStr As String = ""
        Dim pasuInt As Integer
        If CheckBox4.Checked = True Then

            ' Only Yes continues. No, Cancel and closing the dialog, which returns Cancel, all
            ' abort before any file is touched.
            Select Case MsgBox("読み込みを上書きで読み込みますがよろしいですか。", _
            MsgBoxStyle.Information + MsgBoxStyle.YesNoCancel, "確認")
                Case MsgBoxResult.Cancel

                    MsgBox("中止")
                    Exit Sub
                Case MsgBoxResult.No
                    MsgBox("中止")
                    Exit Sub
            End Select

            iInt = 1

            FileOpen(1, "kioku4.dat", OpenMode.Input)
            Input(1, kowasuBln)
            Input(1, kakushiInt)

            Input(1, iriguchiheniInt)

            Input(1, aimotoStr)

            Input(1, eeAikotobaStr)

            Input(1, hintoStr)

            Input(1, eePasStr)
            Input(1, kowasuDtm)

            pasuInt = 1
            Do
                Input(1, kazuInt(iInt))
                Input(1, noInt(iInt))
                Input(1, hizukeDtm(iInt))

                Input(1, dokoStr(iInt))
                Input(1, idStr(iInt))
                Input(1, paswStr(iInt))
                Input(1, obeStr(iInt))
                Input(1, kenskukeyStr(iInt))
                Input(1, memoStr(iInt))


                pa = Split(paswStr(iInt), "+")
                redpaswStr(iInt) = ""
                ipas = 0
                Do Until UBound(pa) = ipas
                    redpaswStr(iInt) = redpaswStr(iInt) & Chr(pa(ipas) - kazuInt(iInt))
                    ipas = ipas + 1
                Loop
                iInt = iInt + 1

                pasuInt = pasuInt + 1
            Loop Until (pasuInt > 200)

            FileClose(1)

            iInt = 1
            kowasuBln = True
            FileOpen(1, "kioku5.dat", OpenMode.Output)

            Write(1, kowasuBln)
            Write(1, kakushiInt)
            Write(1, iriguchiheniInt)
            Write(1, aimotoStr)
            Write(1, eeAikotobaStr)
            Write(1, hintoStr)
            Write(1, eePasStr)


            Write(1, kowasuDtm)
            dokoStr(0) = "ver 1_06"

            Write(1, dokoStr(0))
            pasuInt = 1
            Do
                ' Offsets of 200 or more drop by 200 in memory and in the file, so 500 becomes
                ' 300. paswStr is written exactly as it was read.
                If kazuInt(iInt) >= 200 Then

                    kazuInt(iInt) -= 200
                End If
                Write(1, kazuInt(iInt))

                ' Records are renumbered to their slot index, whatever noInt held before.
                noInt(iInt) = iInt

                Write(1, noInt(iInt))
                Write(1, hizukeDtm(iInt))

                ' The = comparison is true for both Nothing and "", so an unset slot becomes a
                ' real empty string before Write.
                If dokoStr(iInt) = vbNullString Then
                    dokoStr(iInt) = ""
                End If

                Write(1, dokoStr(iInt))
                If idStr(iInt) = vbNullString Then
                    idStr(iInt) = ""
                End If

                Write(1, idStr(iInt))

                If paswStr(iInt) = vbNullString Then
                    paswStr(iInt) = ""
                End If
                Write(1, paswStr(iInt))

                If obeStr(iInt) = vbNullString Then
                    obeStr(iInt) = ""
                End If
                Write(1, obeStr(iInt))

                If kenskukeyStr(iInt) = vbNullString Then
                    kenskukeyStr(iInt) = ""
                End If
                Write(1, kenskukeyStr(iInt))

                If memoStr(iInt) = vbNullString Then
                    memoStr(iInt) = ""
                End If
                Write(1, memoStr(iInt))
                iInt = iInt + 1
                ' This rebuilds aikotobaStr and pasStr from the imported header, using the same
                ' offset scheme as Form1_Load. Each of the 500 passes produces the same result.
                pa1 = Split(eeAikotobaStr, "+")
                aikotobaStr = ""
                ipas = 0
                Do Until UBound(pa1) = ipas
                    aikotobaStr = aikotobaStr & Chr(pa1(ipas) - iriguchiheniInt)
                    ipas = ipas + 1
                Loop
                pa2 = Split(eePasStr, "+")
                pasStr = ""
                ipas = 0
                Do Until UBound(pa2) = ipas
                    pasStr = pasStr & Chr(pa2(ipas) - iriguchiheniInt)
                    ipas = ipas + 1
                Loop

                pasuInt = pasuInt + 1
            Loop Until (pasuInt > 500)

            FileClose(1)

            ' The same truncation as at the end of loading, controlled by deta5.
            If deta5 = 1 Then
                FileOpen(2, "kioku5.dat", OpenMode.Output)
                FileClose(2)
            End If

            MsgBox("書き換え終わりました")
        End If
    End Sub

    ''' <summary>
    ''' On close, kioku5.dat is emptied only when intmytest is 0 and deta5 is 1.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        If intmytest = 0 Then
            If deta5 = 1 Then
                FileOpen(2, "kioku5.dat", OpenMode.Output)
                FileClose(2)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Either way deta5 ends at 1. It is 0 only while fukugouka runs, and fukugouka runs only when
    ''' the box is checked and TextBox1 matches pasStr.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            deta5 = 1
        Else
            deta5 = 0
            If pasStr = TextBox1.Text Then
                fukugouka()
            End If
            deta5 = 1

        End If

    End Sub
End Class
