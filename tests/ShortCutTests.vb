''' <summary>
''' Short_Cut's Startup jobs, driven through Form1's buttons. The Windows paths that Form1 builds
''' land under the current folder through MONO_IOMAP=all. Making the desktop shortcut (answer Yes
''' first) needs Windows Script Host and is not tested.
''' </summary>
Module ShortCutTests
    Dim desktop As String = "C:/Users/" & Environment.UserName & "/Desktop"
    Dim startup As String = "C:/Users/" & Environment.UserName & "/AppData/Roaming/Microsoft/Windows/Start Menu/Programs/Startup"

    Private Function NewForm() As Short_Cut.Form1
        Directory.CreateDirectory(desktop)
        Directory.CreateDirectory(startup)
        Dim f As New Short_Cut.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The picked .lnk goes into Startup and, as a spare, into the program's folder, both named
    ''' from the text box. Cancelled picks after スタートアップ kept a link copy nothing.
    ''' </summary>
    Public Sub StartupRegistrationCopiesTheLink()
        Dim f As Short_Cut.Form1 = NewForm()
        File.WriteAllText(desktop & "/app.lnk", "link")
        File.WriteAllText(startup & "/old.lnk", "old")
        f.TextBox1.Text = "tool"
        Dim old As String = Path.GetFullPath(startup & "/old.lnk")
        For Each reply As String In {"OK", old, "No", "No", "No", "Yes", "", "OK", old, "No", "No", "Yes", ""}
            Answers.Enqueue(reply)
        Next
        f.Button2.PerformClick()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        f.Button1.PerformClick()
        Check(Not File.Exists(startup & "/tool.lnk"), "a cancelled pick registered a link")
        For Each reply As String In {"No", "Yes", Path.GetFullPath(desktop & "/app.lnk"), "Yes", "OK", "", "OK", "No"}
            Answers.Enqueue(reply)
        Next
        f.Button1.PerformClick()
        Same("link", File.ReadAllText(startup & "/tool.lnk"), "Startup copy")
        Same("link", File.ReadAllText("tool.lnk"), "spare copy")
        Same("PCを再起動すると有効になります。", Seen(Seen.Count - 2), "restart note")
    End Sub

    ''' <summary>No keeps the picked .lnk, Yes deletes it.</summary>
    Public Sub StartupRemovalDeletesOnlyWhenConfirmed()
        Dim f As Short_Cut.Form1 = NewForm()
        File.WriteAllText(startup & "/tool.lnk", "link")
        For Each reply As String In {"OK", Path.GetFullPath(startup & "/tool.lnk"), "No", "No", "OK", Path.GetFullPath(startup & "/tool.lnk"), "Yes", "No"}
            Answers.Enqueue(reply)
        Next
        f.Button2.PerformClick()
        Check(File.Exists(startup & "/tool.lnk"), "No deleted the link")
        f.Button2.PerformClick()
        Check(Not File.Exists(startup & "/tool.lnk"), "Yes kept the link")
    End Sub
End Module
