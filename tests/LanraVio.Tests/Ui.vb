Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one STA thread, the way the program runs on its own UI thread: the
''' default form instances of My.Forms belong to the thread that made them. Modal boxes that come
''' up are answered by a Windows Forms timer on that thread.
''' </summary>
Public Module Ui
    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    ''' <summary>The test output folder, which holds LanraVio.exe and the files shipped beside it.</summary>
    Public ReadOnly AppDir As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>The checkout, five levels above: tests/LanraVio.Tests/bin/Debug/net48.</summary>
    Public ReadOnly RepoDir As String = IO.Path.GetFullPath(IO.Path.Combine(AppDir, "..", "..", "..", "..", ".."))
    Private ReadOnly Worker As Thread = StartWorker()

    <DllImport("__Internal", EntryPoint:="mono_runtime_set_main_args")>
    Private Function SetMainArgs(argc As Integer, argv As String()) As Integer
    End Function

    Private Function StartWorker() As Thread
        ' Application.StartupPath is the folder of the command line's first word: make it the
        ' program's own, and work in it, as when LanraVio.exe is started from its output folder.
        SetMainArgs(1, {IO.Path.Combine(AppDir, "LanraVio.exe")})
        Environment.CurrentDirectory = AppDir
        ' A run that failed may have left the database changed: start from the shipped one.
        RestoreData()
        Dim t As New Thread(Sub()
                                For Each job In Jobs.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>Puts the shipped database back beside the program.</summary>
    Public Sub RestoreData()
        For Each f In IO.Directory.GetFiles(IO.Path.Combine(RepoDir, "src", "XMLDB"))
            IO.File.Copy(f, IO.Path.Combine(AppDir, "XMLDB", IO.Path.GetFileName(f)), True)
        Next
    End Sub

    ''' <summary>
    ''' Runs body on the UI thread and rethrows what it throws. A modal box that nothing answers
    ''' within 10 seconds is closed and fails the test, so later tests still run.
    ''' </summary>
    Public Sub OnUi(body As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Jobs.Add(Sub()
                         Dim since As New Dictionary(Of Form, Date)
                         Dim watchdog As New System.Windows.Forms.Timer With {.Interval = 1000}
                         AddHandler watchdog.Tick, Sub()
                                                       For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                                           If Not since.ContainsKey(f) Then since(f) = Date.Now
                                                           If Date.Now - since(f) < TimeSpan.FromSeconds(10) Then Continue For
                                                           err = New Exception("Unanswered box: " & BoxText(f))
                                                           f.DialogResult = DialogResult.Cancel
                                                       Next
                                                   End Sub
                         watchdog.Start()
                         Try
                             body()
                             Application.DoEvents()
                         Catch ex As Exception
                             If err Is Nothing Then err = ex
                         Finally
                             watchdog.Dispose()
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("UI thread did not finish")
        End Using
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>The message of a message box, else the texts of a form and its controls.</summary>
    Private Function BoxText(f As Form) As String
        Return If(Field(f, "msgbox_text"), String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text).Prepend(f.Text))).ToString()
    End Function

    ''' <summary>
    ''' Runs body while each modal box that opens gets the reply in turn (the last reply repeats):
    ''' a DialogResult, or an Action(Of Form) that works the box and closes it. A file or folder
    ''' dialog first gets the path given, and OK on a file dialog presses its button. Returns the
    ''' texts the boxes showed (the folder a file dialog opened in).
    ''' </summary>
    Public Function Answering(body As Action, path As String, ParamArray replies() As Object) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim err As Exception = Nothing
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If Not f.Modal OrElse Not f.Visible OrElse Not handled.Add(f) Then Continue For
                                    Dim dialog = DialogOf(f)
                                    If TypeOf dialog Is FileDialog Then DirectCast(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                                    If TypeOf dialog Is FolderBrowserDialog Then DirectCast(dialog, FolderBrowserDialog).SelectedPath = path
                                    seen.Add(If(TypeOf dialog Is FileDialog, DirectCast(dialog, FileDialog).InitialDirectory, BoxText(f)))
                                    Dim reply = replies(Math.Min(seen.Count, replies.Length) - 1)
                                    ' Posted to the box's own loop, so the boxes it opens in turn get answered too.
                                    f.BeginInvoke(Sub()
                                                      Try
                                                          If TypeOf reply Is Action(Of Form) Then
                                                              DirectCast(reply, Action(Of Form))(f)
                                                          ElseIf TypeOf dialog Is FileDialog AndAlso CType(reply, DialogResult) = DialogResult.OK Then
                                                              DirectCast(Field(dialog, "openSaveButton"), Button).PerformClick()
                                                          Else
                                                              f.DialogResult = CType(reply, DialogResult)
                                                          End If
                                                      Catch ex As Exception
                                                          err = ex
                                                          f.Close()
                                                      End Try
                                                  End Sub)
                                Next
                            End Sub
        tm.Start()
        Try
            body()
        Finally
            tm.Dispose()
        End Try
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
        Return seen
    End Function

    ''' <summary>The file or folder dialog behind a modal form, if it is one.</summary>
    Public Function DialogOf(f As Form) As CommonDialog
        Return TryCast(Field(f, "owner"), CommonDialog)
    End Function

    ''' <summary>Raises a control's event through its protected On... method, as the window system does.</summary>
    Public Sub Raise(c As Control, method As String, args As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args})
    End Sub

    ''' <summary>Drags a file onto a drop label and lets it go there, as Explorer does.</summary>
    Public Sub Drop(target As Control, file As String)
        Assert.True(target.AllowDrop, target.Name)
        Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        Raise(target, "OnDragEnter", args)
        Assert.Equal(DragDropEffects.Copy, args.Effect)
        Raise(target, "OnDragDrop", args)
    End Sub

    ''' <summary>Presses a shortcut key on a form (a key-down message to its window).</summary>
    Public Sub Press(f As Form, keys As Keys)
        Dim m = Message.Create(f.Handle, &H100, New IntPtr(keys And Keys.KeyCode), IntPtr.Zero)
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {m, keys})
    End Sub

    ''' <summary>A folder of the test's own files, made empty.</summary>
    Public Function TempDir(name As String) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "lanravio-" & name)
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Writes an image file of one colour, its left half in the second colour if given (bmp or png by its name).</summary>
    Public Function Img(dir As String, name As String, w As Integer, h As Integer, c As Color, Optional left As Color? = Nothing) As String
        Dim path = IO.Path.Combine(dir, name)
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b)
            g.Clear(c)
            If left.HasValue Then g.FillRectangle(New SolidBrush(left.Value), 0, 0, w \ 2, h)
            b.Save(path, If(name.ToLower.EndsWith("bmp"), Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png))
        End Using
        Return path
    End Function

    Public ReadOnly White As Integer = Color.White.ToArgb(), Black As Integer = Color.Black.ToArgb()

    ''' <summary>The colour (ARGB) of one pixel of a picture box's image.</summary>
    Public Function Px(pic As PictureBox, x As Integer, y As Integer) As Integer
        Return DirectCast(pic.Image, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    Private Main As LanraVio.FormMain
    Public ReadOnly Settings As String = IO.Path.Combine(AppDir, "XMLDB", "AppSetting.xml")

    ''' <summary>
    ''' Closes the main window left by an earlier test (answering its question, which saves the
    ''' settings), drops the settings file unless kept, and shows a new default instance, started in
    ''' the program's folder or in workDir. Returns the texts of the boxes its start showed.
    ''' </summary>
    Public Function OpenMain(Optional ByRef seen As List(Of String) = Nothing, Optional keepSettings As Boolean = False, Optional workDir As String = Nothing) As LanraVio.FormMain
        If Main IsNot Nothing AndAlso Not Main.IsDisposed Then Answering(Sub() Main.Close(), Nothing, DialogResult.OK)
        If Not keepSettings Then IO.File.Delete(Settings)
        Main = LanraVio.My.MyProject.Forms.FormMain
        Environment.CurrentDirectory = If(workDir, AppDir)
        Try
            seen = Answering(Sub() Main.Show(), Nothing, DialogResult.OK)
        Finally
            Environment.CurrentDirectory = AppDir
        End Try
        Return Main
    End Function

    Private Function Field(o As Object, name As String) As Object
        Dim t = o.GetType()
        Do While t IsNot Nothing
            Dim fi = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If fi IsNot Nothing Then Return fi.GetValue(o)
            t = t.BaseType
        Loop
        Return Nothing
    End Function
End Module
