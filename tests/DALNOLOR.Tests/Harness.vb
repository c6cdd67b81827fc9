Imports System.Threading
Imports System.Xml.Serialization
Imports ICSharpCode.SharpZipLib.Zip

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
    ''' <summary>The zip password zip_make2 (frmMain.ZipMake.vb) writes.</summary>
    Public Const ZipPassword As String = "<ZIP_PASSWORD>"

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

    ''' <summary>Fresh program folder with the studio (and otherStudio, a "name,code" line, when given) and the user settings frmregister saves; with dedicated, also what a passed dedicated-mode authentication leaves (frmregister: set_ini, then the restart).</summary>
    Public Sub StudioFolder(code As String, Optional dedicated As Boolean = False, Optional otherStudio As String = Nothing)
        FreshProgramFolder()
        If otherStudio Is Nothing Then WriteStudios("見本写真館," & code) Else WriteStudios("見本写真館," & code, otherStudio)
        Dim st As New DALNOLOR.appClass_New With {.StName = "見本写真館", .StCode = code, .emailAdress = "studio@example.com", .MacAdress = "00AA11BB22CC", .password = "", .FukuroNo = "0"}
        If dedicated Then
            st.UseCustmSP = True
            st.AuthCher = "cstm-test-key"
        End If
        Using fs As New FileStream(Path.Combine(AppDir, "db", "setting.xml"), FileMode.Create)
            Call New XmlSerializer(GetType(DALNOLOR.appClass_New)).Serialize(fs, st)
        End Using
    End Sub

    ''' <summary>StudioFolder (same arguments), then the start.</summary>
    Public Function StartAs(code As String, Optional dedicated As Boolean = False, Optional otherStudio As String = Nothing) As DALNOLOR.frmMain
        StudioFolder(code, dedicated, otherStudio)
        Return StartMain()
    End Function

    ''' <summary>Makes a new empty order folder under the temp folder (name, when given, is its last part).</summary>
    Public Function NewOrderFolder(Optional name As String = "") As String
        Dim d = Path.Combine(Path.GetTempPath(), "dalnolor_order_" & Guid.NewGuid().ToString("N").Substring(0, 8), name)
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Calls the form's event handler of that name with the form as sender.</summary>
    Public Sub CallHandler(f As Form, name As String, e As EventArgs)
        f.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(f, {f, e})
    End Sub

    ''' <summary>Drops the paths (FileDrop) through the form's DragEnter and DragDrop handlers.</summary>
    Public Sub Drop(f As Form, enterHandler As String, dropHandler As String, ParamArray paths As String())
        Dim data As New DataObject(DataFormats.FileDrop, paths)
        CallHandler(f, enterHandler, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None))
        CallHandler(f, dropHandler, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Application.DoEvents()
    End Sub

    ''' <summary>Shows the main window's tab page as a click on its tab does.</summary>
    Public Sub SelectTab(f As DALNOLOR.frmMain, page As TabPage)
        f.TabControl1.SelectedTab = page
        CallHandler(f, "TabControl1_Click", EventArgs.Empty)
        Application.DoEvents()
    End Sub

    ''' <summary>The texts of a list's entries.</summary>
    Public Function ComboItems(c As ComboBox) As String()
        Return c.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    ''' <summary>Chooses the list's entry; with reselect through no entry first, so its SelectedIndexChanged runs even where it was the chosen one.</summary>
    Public Sub Choose(cb As ComboBox, text As String, Optional reselect As Boolean = False)
        If reselect Then cb.SelectedIndex = -1
        cb.SelectedIndex = cb.FindStringExact(text)
        Assert.Equal(text, cb.Text)
    End Sub

    ''' <summary>
    ''' frmAlert 送信する (the studio it preselects), frmOption OK, FrmAction すぐに送信 (its default);
    ''' FrmWork is left to the program. When given, the dialogs opened go to opened and the message
    ''' boxes' texts to messages (Mono paints a message box's text, so it is read from the box's fields).
    ''' </summary>
    Public Function Answers(Optional messages As List(Of String) = Nothing, Optional opened As List(Of String) = Nothing) As Dictionary(Of String, Action(Of Form))
        Dim answer = Function(button As String) New Action(Of Form)(Sub(d)
                                                                        If opened IsNot Nothing Then opened.Add(d.GetType().Name)
                                                                        Click(d, button)
                                                                    End Sub)
        Dim replies As New Dictionary(Of String, Action(Of Form)) From {
            {"frmAlert", answer("Button1")},
            {"frmOption", answer("Button1")},
            {"FrmAction", answer("Button1")}}
        If messages IsNot Nothing Then
            replies("MessageBoxForm") = Sub(box)
                                            Dim texts = box.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                                                Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(box)))
                                            messages.Add(String.Join(" ", texts) & " " & box.Text)
                                            box.Close()
                                        End Sub
        End If
        Return replies
    End Function

    ''' <summary>The studio's newest zip in the lab's upload folder written since the given time, or Nothing.</summary>
    Public Function UploadedZip(code As String, since As DateTime) As String
        Return Directory.GetFiles(UploadDir, code & "_*.zip").Where(Function(p) File.GetLastWriteTime(p) >= since).OrderBy(Function(p) File.GetLastWriteTime(p)).LastOrDefault()
    End Function

    ''' <summary>The file entries of an order zip (ZipPassword), by entry name.</summary>
    Public Function ReadZip(zip As String) As Dictionary(Of String, Byte())
        Dim entries As New Dictionary(Of String, Byte())
        Using zf As New ZipFile(zip)
            zf.Password = ZipPassword
            For Each en As ZipEntry In zf
                If Not en.IsFile Then Continue For
                Using s = zf.GetInputStream(en), ms As New MemoryStream()
                    s.CopyTo(ms)
                    entries(en.Name) = ms.ToArray()
                End Using
            Next
        End Using
        Return entries
    End Function
End Module
