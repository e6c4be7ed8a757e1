Imports System.Reflection
Imports System.Threading

' One UI thread serves every test, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one long-lived UI thread (the programs' default form instances belong to the
''' thread that made them) and answers the message boxes the programs show, recording each one.
''' </summary>
Public Module Ui
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly ready As New ManualResetEventSlim()
    Private owner As Control
    Private WithEvents answerer As System.Windows.Forms.Timer

    ''' <summary>Starts the UI thread on first use (not in the type initializer, which it would wait for).</summary>
    Private Sub Start()
        ' Before anything reads the registry: a fresh copy of the seed, as the start command uses.
        Dim registry = Path.Combine(Path.GetTempPath(), "dust-registry-" & Guid.NewGuid().ToString("N"))
        CopyFolder(Path.Combine(RepoRoot(), "stubs", "registry"), registry)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", registry)
        Dim thread As New Thread(
            Sub()
                owner = New Control()
                owner.CreateControl()
                Dim handle = owner.Handle
                answerer = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                ready.Set()
                Application.Run()
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.Wait()
    End Sub

    Public Function RepoRoot() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "README.md"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return dir
    End Function

    Private Sub CopyFolder(source As String, target As String)
        Directory.CreateDirectory(target)
        For Each f In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d In Directory.GetDirectories(source)
            CopyFolder(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    Public Sub Run(action As Action)
        If owner Is Nothing Then Start()
        Dim failure As Exception = Nothing
        owner.Invoke(Sub()
                         Try
                             action()
                             Settle()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub)
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    ''' <summary>
    ''' Waits for the pictures that PictureBox.ImageLocation loads in the background (Mono loads them
    ''' with one WebClient a box, which refuses a second load while one is under way), as a user's
    ''' next click comes after them.
    ''' </summary>
    Private Sub Settle()
        Dim client = GetType(PictureBox).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).FirstOrDefault(Function(f) f.FieldType Is GetType(Net.WebClient))
        If client Is Nothing Then Return
        Dim boxes = Application.OpenForms.Cast(Of Form).SelectMany(Function(f) AllControls(f)).OfType(Of PictureBox)().ToList()
        Dim waited = 0
        Do While waited < 5000 AndAlso boxes.Any(Function(b) client.GetValue(b) IsNot Nothing AndAlso CType(client.GetValue(b), Net.WebClient).IsBusy)
            Application.DoEvents()
            Thread.Sleep(10)
            waited += 10
        Loop
        Application.DoEvents()
    End Sub

    Private Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Closes an open message box with the next queued answer, or No.</summary>
    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If form.GetType().Name = "MessageBoxForm" AndAlso form.Visible Then
                Dim text = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(form.Text & "|" & If(text Is Nothing, "", text.GetValue(form)))
                form.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.No)
            End If
        Next
    End Sub

    ''' <summary>Raises a protected event method such as OnClick on a control.</summary>
    Public Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub
End Module
