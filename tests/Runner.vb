''' <summary>
''' Runs every public method of the modules whose names end in "Tests", in the order they are
''' written, each on the main thread in its own empty current folder. Dialogs are answered by a
''' timer that ticks inside their modal loops, from the queue Answers that each test fills: a
''' String answers a message box (the name of a DialogResult) or a file dialog (the full path to
''' open, "" to cancel); an Action(Of Form) is run on any other modal form and must close it.
''' </summary>
Module Runner
    Public ReadOnly Answers As New Queue(Of Object)
    ''' <summary>The text of every message box shown during the test, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Dim unexpected As New List(Of String)
    Dim WithEvents watch As New Timer With {.Interval = 50}

    Sub Main()
        Dim passed As Integer = 0, failed As Integer = 0, home As String = Directory.GetCurrentDirectory()
        Dim tests = GetType(Runner).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).
            SelectMany(Function(t) t.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.DeclaredOnly)).
            OrderBy(Function(m) m.MetadataToken).ToList()
        watch.Start()
        For Each test In tests
            Dim name As String = test.DeclaringType.Name & "." & test.Name
            Dim folder As String = Path.Combine(Path.GetTempPath(), "tests_" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(folder)
            Directory.SetCurrentDirectory(folder)
            ' Mono's file dialog opens in the last folder it kept, an earlier test's folder that is
            ' gone by now, and then stops at a message of its own: it opens here instead.
            GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", folder})
            Answers.Clear()
            Seen.Clear()
            unexpected.Clear()
            Try
                test.Invoke(Nothing, Nothing)
                If unexpected.Count > 0 Then Throw New Exception("unexpected dialog: " & String.Join(" / ", unexpected))
                If Answers.Count > 0 Then Throw New Exception(Answers.Count & " answer(s) left for dialogs that never came")
                passed += 1
                Console.WriteLine("PASS " & name)
            Catch ex As Exception
                failed += 1
                Dim reason As Exception = If(TypeOf ex Is Reflection.TargetInvocationException, ex.InnerException, ex)
                Console.WriteLine("FAIL " & name & ": " & reason.Message)
                Console.WriteLine("messages seen: " & String.Join(" / ", Seen))
                Console.WriteLine(reason.StackTrace)
            Finally
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    f.Hide()
                Next
                CloseFiles()
                Directory.SetCurrentDirectory(home)
                Directory.Delete(folder, True)
            End Try
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Environment.Exit(If(failed = 0, 0, 1))
    End Sub

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watch.Tick
        ' Only the topmost modal form takes input.
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(m) m.Modal And m.Visible)
        If f IsNot Nothing Then Answer(f)
    End Sub

    Private Sub Answer(ByVal f As Form)
        Dim reply As Object = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        Select Case f.GetType().Name
            Case "MessageBoxForm"
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                Seen.Add(text)
                If TypeOf reply Is String Then
                    f.DialogResult = CType([Enum].Parse(GetType(DialogResult), CStr(reply)), DialogResult)
                    Exit Sub
                End If
                unexpected.Add(text)
            Case "DialogForm"
                If TypeOf reply Is String Then
                    If CStr(reply) = "" Then
                        f.DialogResult = DialogResult.Cancel
                    Else
                        Dim all = Descendants(f)
                        all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = CStr(reply)
                        all.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                    End If
                    Exit Sub
                End If
                unexpected.Add("file dialog " & f.Text)
            Case Else
                If TypeOf reply Is Action(Of Form) Then
                    CType(reply, Action(Of Form))(f)
                    Exit Sub
                End If
                unexpected.Add("form " & f.Text)
        End Select
        f.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Closes the files that a failed test left open under the programs' file numbers. The Visual
    ''' Basic run-time keeps them per assembly and refuses late-bound FileClose calls, so this goes
    ''' through its own per-assembly data.
    ''' </summary>
    Private Sub CloseFiles()
        Dim inside As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        Dim project As Object = GetType(CompilerServices.ProjectData).GetMethod("GetProjectData", inside).Invoke(Nothing, Nothing)
        For Each program In AppDomain.CurrentDomain.GetAssemblies().Where(Function(a) a.GetReferencedAssemblies().Any(Function(r) r.Name = "Microsoft.VisualBasic"))
            Dim data As Object = project.GetType().GetMethod("GetAssemblyData", inside).Invoke(project, {program})
            GetType(FileSystem).GetMethod("CloseAllFiles", inside, Nothing, {data.GetType()}, Nothing).Invoke(Nothing, {data})
        Next
    End Sub

    Private Function Descendants(ByVal c As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each child As Control In c.Controls
            all.Add(child)
            all.AddRange(Descendants(child))
        Next
        Return all
    End Function

    ''' <summary>Fails the test with the message what unless ok.</summary>
    Public Sub Check(ByVal ok As Boolean, ByVal what As String)
        If Not ok Then Throw New Exception(what)
    End Sub

    Public Sub Same(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        Check(Object.Equals(expected, actual), what & ": expected <" & Convert.ToString(expected) & "> but was <" & Convert.ToString(actual) & ">")
    End Sub

    ''' <summary>The visible open forms of type T, newest last.</summary>
    Public Function Shown(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().Where(Function(f) f.Visible).ToList()
    End Function
End Module
