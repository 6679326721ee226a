''' <summary>
''' Creates a desktop shortcut to a chosen executable, optionally copies a shortcut into the user's
''' Startup folder, and removes shortcuts from that folder. Button1 asks whether to make a shortcut
''' first and then runs the startup-registration steps. Those steps also run when the user answers
''' "no" to the first prompt. The fields carry state from the shortcut step into the registration
''' step: fnameis holds the .lnk name and stCurrentDir holds the folder of the chosen executable.
''' Button2 lets the user pick a file in the Startup folder and delete it after a confirmation.
''' </summary>
Public Class Form1
    Dim myname As String = ""
    Dim mynames As String()
    Dim strExe As String = "sutato_seto.exe"
    Dim fnameis As String
    Dim msbox As MsgBoxResult
    ''' <summary>
    ''' Starts as the process working directory. It is replaced by the chosen executable's folder
    ''' and then used as the shortcut's working directory and as the folder for the spare copy.
    ''' </summary>
    Dim stCurrentDir As String = IO.Directory.GetCurrentDirectory()
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This is set before the Yes/No choice, so the registration path still has a name when
        ' shortcut creation is skipped. If TextBox1 is empty, the name is just ".lnk".
        fnameis = TextBox1.Text + ".lnk"
        msbox = MsgBox("アイコン作成yes・スタート登録no", MsgBoxStyle.YesNo)
        If msbox = MsgBoxResult.Yes Then
            'アイコンを作成したい実行ファイルの取得
            OpenFileDialog1.Filter = "exe|*.exe"
            'はじめのファイル名を指定する
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.InitialDirectory = stCurrentDir
            myname = ""
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                myname = OpenFileDialog1.FileName

            End If
            ' A cancelled dialog leaves myname empty.
            If myname = "" Then
                Exit Sub
            End If
            '実行するファイルのパス
            strExe = myname

            ' For "C:\Tools\app.exe", Split gives {"C:", "Tools", "app.exe"}. UBound is 2, so
            ' myname becomes "app.exe".
            mynames = myname.Split("\")


            myname = mynames(UBound(mynames))

            ' Resizing to UBound elements drops the last element, leaving {"C:", "Tools"}. Join
            ' then rebuilds "C:\Tools".
            Array.Resize(mynames, UBound(mynames))

            Dim folderPath As String = String.Join("\", mynames)
            MessageBox.Show(folderPath)
            stCurrentDir = folderPath
            MessageBox.Show(myname)
            If (TextBox1.Text) <> "" Then
                fnameis = TextBox1.Text + ".lnk"
            Else
                ' With an empty text box, the name becomes "app.exe Short Cut.lnk".
                fnameis = myname + " Short Cut" + ".lnk"
            End If
            MessageBox.Show(fnameis)

            'アイコンとパスを作成して
            Dim LnkPath As String
            ' The desktop is located through the special folder rather than a fixed path.
            LnkPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), fnameis)

            'アイコンの作成
            Dim t As Type = Type.GetTypeFromCLSID(New Guid("72C24DD5-D70A-438B-8A42-98424B88AFB8"))
            ' The object is late-bound, so CreateShortcut, TargetPath, WorkingDirectory and Save
            ' are reached by name through InvokeMember. Nothing is written to disk until Save
            ' runs.
            Dim shell As Object = Activator.CreateInstance(t)

            Dim shortcut As Object
            shortcut = t.InvokeMember("CreateShortcut", _
                System.Reflection.BindingFlags.InvokeMethod, _
                Nothing, shell, New Object() {LnkPath})

            t.InvokeMember("TargetPath", _
                Reflection.BindingFlags.SetProperty, Nothing, shortcut, New Object() {strExe})
            t.InvokeMember("WorkingDirectory", _
                Reflection.BindingFlags.SetProperty, Nothing, shortcut, New Object() {stCurrentDir})

            t.InvokeMember("Save", _
                Reflection.BindingFlags.InvokeMethod, Nothing, shortcut, Nothing)


            ' Both COM references are released after Save, with the shortcut released before the
            ' shell object that created it.
            Runtime.InteropServices.Marshal.FinalReleaseComObject(shortcut)
            Runtime.InteropServices.Marshal.FinalReleaseComObject(shell)
            msbox = MsgBox("ショートカットアイコン作成終わりす。", MsgBoxStyle.YesNo)
            ' Yes closes the form. No continues into startup registration.
            If msbox = MsgBoxResult.Yes Then
                Close()
                Exit Sub
            End If

        End If


        msbox = MsgBox("自動起動に登録しますか?", MsgBoxStyle.YesNo)

        If msbox = MsgBoxResult.No Then
            Exit Sub
        End If
        'リンクファイルを作成するファイル
        Dim username As String
        Dim filename As String
        Dim linkfilename As String

        username = Environment.UserName ' デスクトップ用
        ' The copy below takes the picked shortcut instead, wherever the desktop is.
        filename = "C:\Users\" + username + "\Desktop\" + fnameis
        ' The startup entry reuses fnameis, so it keeps that name even if a differently named
        ' shortcut is picked below.
        linkfilename = "C:\Users\" + username + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup\" + fnameis

        'デスクトップをデフォルトディレクトリにしてダイアログを開く
        '[ファイルの種類]に表示される選択肢を指定する
        OpenFileDialog1.Filter = "lnk|*.lnk"

        'はじめのファイル名を指定する
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = "C:\Users\" + username + "\Desktop"

        'ダイアログを表示する
        myname = ""
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            myname = OpenFileDialog1.FileName
            ' filename changes only when a file is picked. File.Copy then overwrites any startup
            ' entry with the same name.
            filename = myname
        End If
        ' A cancelled dialog leaves myname empty, and nothing is copied.
        If myname = "" Then
            Exit Sub
        End If

        ' 自動起動用ファイルlinkfilenameにコピーする
        System.IO.File.Copy(filename, linkfilename, True)

        '  操作しているフォルダをコピーします

        Dim sparefilename As String
        ' If the shortcut step ran, this is the executable's folder. Otherwise it is the directory
        ' the process started in.
        sparefilename = (stCurrentDir + "\" + fnameis)

        msbox = MsgBox("実行したディレクトリにアイコンの控えを登録しますか?", MsgBoxStyle.YesNo)
        If msbox = MsgBoxResult.Yes Then
            MessageBox.Show(filename + " を " + sparefilename)
            FileCopy(filename, sparefilename)
        End If
        myname = ""

        '[ファイルの種類]に表示される選択肢を指定する
        OpenFileDialog1.Filter = "lnk|*.lnk"
        'はじめのファイル名を指定する
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = "C:\Users\" + username + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup"
        ' The selection is cleared straight away, so this dialog only shows the Startup folder's
        ' contents.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            myname = OpenFileDialog1.FileName
            myname = ""
        End If
        MessageBox.Show("PCを再起動すると有効になります。")
        msbox = MsgBox("終了します。", MsgBoxStyle.YesNo)
        If msbox = MsgBoxResult.Yes Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes a shortcut chosen from the current user's Startup folder.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim username As String
        username = Environment.UserName ' デスクトップ用
        MessageBox.Show(IO.Directory.GetCurrentDirectory())

        myname = ""

        '[ファイルの種類]に表示される選択肢を指定する
        OpenFileDialog1.Filter = "lnk|*.lnk"
        'はじめのファイル名を指定する
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = "C:\Users\" + username + "\AppData\Roaming\Microsoft\Windows\Start Menu\Programs\Startup"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            myname = OpenFileDialog1.FileName

        End If
        ' A cancelled dialog leaves myname empty and ends the handler before anything is deleted.
        If myname = "" Then
            Exit Sub
        End If
        Try
            If myname <> "" Then
                msbox = MsgBox(myname + "削除しますか。", MsgBoxStyle.YesNo)

                If msbox = MsgBoxResult.Yes Then
                    ' Kill deletes the file. If it throws, the Catch reports the file as one that
                    ' cannot be removed while its app is running, and the exit prompt still
                    ' follows.
                    Kill(myname)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(myname + "動いているアプリは消せません。")
        End Try
        msbox = MsgBox("終了しますか。", MsgBoxStyle.YesNo)

        If msbox = MsgBoxResult.Yes Then
            Close()
        End If

    End Sub

End Class
