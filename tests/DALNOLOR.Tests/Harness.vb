Imports System.Threading

''' <summary>
''' Runs the program's forms for the tests: one UI thread for the whole run, a fresh program folder
''' (the test bin folder, where DALNOLOR.exe lies) with the lab's made-up databases as the installer
''' would leave them, and answers to the modal dialogs a job opens.
''' The stand-in servers are started by .ci/run (stubs/servers.sh) under LabRoot.
''' </summary>
Public Module Harness
    Public ReadOnly LabRoot As String = "/tmp/dalnolor-lab"
    Public ReadOnly AppDir As String = Path.GetDirectoryName(GetType(DALNOLOR.frmMain).Assembly.Location)
    Public ReadOnly UploadDir As String = Path.Combine(LabRoot, "ftp/ntordrsw/upload")

    Private uiThread As Thread
    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)

    ''' <summary>Runs body on the UI thread and rethrows what it threw.</summary>
    Public Sub Ui(body As Action)
        SyncLock work
            If uiThread Is Nothing Then
                UseTestConfigSettings()
                uiThread = New Thread(Sub()
                                          For Each a In work.GetConsumingEnumerable()
                                              a()
                                          Next
                                      End Sub)
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.IsBackground = True
                uiThread.Start()
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         err = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(4)) Then Throw New TimeoutException("UI work did not finish")
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>
    ''' Mono's settings provider reads the entry program's config (the test runner's), not the test
    ''' config that carries stubs/app.config: the program's settings are set from the latter, so no
    ''' test reaches the addresses the code names.
    ''' </summary>
    Private Sub UseTestConfigSettings()
        Dim doc = XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        For Each el In doc.Descendants("DALNOLOR.My.MySettings").Elements("setting")
            DALNOLOR.My.MySettings.Default(el.Attribute("name").Value) = el.Element("value").Value
        Next
        If Not DALNOLOR.My.MySettings.Default.LabWebUrl.StartsWith("http://127.0.0.1") Then Throw New InvalidOperationException("stand-in settings not applied")
    End Sub

    ''' <summary>Pumps messages until cond holds or the time is up.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If cond() Then Return True
            Thread.Sleep(20)
        Loop While sw.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    ''' <summary>Empties the program's own folders and lays the lab's databases next to the exe.</summary>
    Public Sub FreshProgramFolder()
        For Each d In {"db", "log", "csv", "temp", "TempFolder_pr2"}
            Dim p = Path.Combine(AppDir, d)
            If Directory.Exists(p) Then Directory.Delete(p, True)
        Next
        For Each f In {"db_print_new.mdb", "ALBUM_DB.mdb", "FENVINIX_MASTER.db"}
            File.Copy(Path.Combine(LabRoot, "data", f), Path.Combine(AppDir, f), True)
        Next
        Directory.CreateDirectory(Path.Combine(AppDir, "db"))
        File.Copy(Path.Combine(LabRoot, "data", "ALBUM_DB.mdb"), Path.Combine(AppDir, "db", "NullDB.mdb"), True)
    End Sub

    ''' <summary>Writes the studio list (Shift_JIS "name,code" lines) as frmoffset saves it.</summary>
    Public Sub WriteStudios(ParamArray lines As String())
        Directory.CreateDirectory(Path.Combine(AppDir, "db"))
        File.WriteAllText(Path.Combine(AppDir, "db", "studio.csv"), String.Join(vbCrLf, lines) & vbCrLf, Text.Encoding.GetEncoding(932))
    End Sub

    ''' <summary>The program's main window as its start shows it (My.Forms.frmMain).</summary>
    Public Function StartMain() As DALNOLOR.frmMain
        NewProcessGlobals()
        Dim f = DALNOLOR.My.MyProject.Forms.frmMain
        f.Show()
        WaitFor(Function() f.Visible, 10)
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Each start is a new process for the program: its module globals go back to what the process
    ''' begins with (defaults, then the module's own initializers).
    ''' </summary>
    Private Sub NewProcessGlobals()
        Dim t = GetType(DALNOLOR.Global_Module)
        For Each fi In t.GetFields(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            If Not fi.IsLiteral AndAlso Not fi.IsInitOnly Then fi.SetValue(Nothing, If(fi.FieldType.IsValueType, Activator.CreateInstance(fi.FieldType), Nothing))
        Next
        If t.TypeInitializer IsNot Nothing Then t.TypeInitializer.Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>Closes the main window through its FormClosing, answering its questions with No.</summary>
    Public Sub CloseMain()
        Dim f = DALNOLOR.My.MyProject.Forms.frmMain
        If f.IsDisposed Then Return
        f.Close()
        WaitFor(Function() f.IsDisposed OrElse Not f.Visible, 10)
        DALNOLOR.My.MyProject.Forms.frmMain = Nothing
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs opened while body runs: for each open form whose type name is a key
    ''' of answers, the answer runs once on it. Message boxes are closed with their default button.
    ''' </summary>
    Public Sub WithDialogs(answers As Dictionary(Of String, Action(Of Form)), body As Action, Optional messages As List(Of String) = Nothing)
        Dim seen As New HashSet(Of Form)
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If seen.Contains(f) OrElse Not f.Visible Then Continue For
                                   Dim name = f.GetType().Name
                                   If answers.ContainsKey(name) Then
                                       seen.Add(f)
                                       answers(name)(f)
                                   ElseIf name = "MessageBoxForm" Then
                                       seen.Add(f)
                                       If messages IsNot Nothing Then messages.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)) & " " & f.Text)
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            body()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    ''' <summary>Clicks a named button of a dialog.</summary>
    Public Sub Click(f As Form, buttonName As String)
        CType(f.Controls.Find(buttonName, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>Makes a JPEG of the given size.</summary>
    Public Sub MakeJpeg(file As String, w As Integer, h As Integer)
        Using b As New Drawing.Bitmap(w, h)
            Using g = Drawing.Graphics.FromImage(b)
                g.Clear(Drawing.Color.FromArgb(w Mod 255, h Mod 255, 120))
                g.FillEllipse(Drawing.Brushes.White, 0, 0, w \ 2, h \ 2)
            End Using
            b.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub
End Module
