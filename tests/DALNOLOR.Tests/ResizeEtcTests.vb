Imports System.Xml.Serialization
Imports System.Xml.Linq
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' The リサイズ tab (a folder sent as a resize order, or resized only) and the その他 tab (a folder sent
''' as it is), driven through frmMain as a studio would: drop the folder, choose, click.
''' </summary>
<Collection("ui")>
Public Class ResizeEtcTests

    <Fact>
    Public Sub ResizeOrderUploadsBothImagesAtTheChosenSizeWithReport()
        ' Each test here uses its own studio code, and UploadedZip is asked by code and start
        ' time, so a zip sent by another test is not picked up.
        Dim code = "913013"
        Dim src = NewOrderFolder("rsz_send")
        ' One landscape and one portrait image. At 2L (1500px) the short side becomes 1500 and the
        ' long side scales with it: 3000 × 1500 / 2000 = 2250. This gives the 2250×1500 and
        ' 1500×2250 the size checks expect.
        MakeJpeg(Path.Combine(src, "a.jpg"), 3000, 2000)
        MakeJpeg(Path.Combine(src, "b.jpg"), 2000, 3000)
        ' Two seconds back because the lab log's timestamps hold whole seconds. A report stamped
        ' in the same second as the start must still count as coming after it.
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim f = StartAs(code)
               ChooseResize(f, src)
               Dim messages As New List(Of String)
               ' The dialog texts are collected so that a missing upload can be explained by what
               ' the program showed.
               WithDialogs(Answers(), Sub() f.btnRszSend.PerformClick(), messages)
               ' The assertions run after CloseMain, so a failing check does not leave frmMain
               ' open for the next ui test.
               CloseMain()
               Dim zip = UploadedZip(code, started)
               Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
               ' ReadZip maps entry names to their bytes, so each image is checked by decoding its
               ' own bytes rather than by its name alone.
               Dim entries = ReadZip(zip)
               Assert.Contains("a.jpg", entries.Keys)
               Assert.Contains("b.jpg", entries.Keys)
               Assert.Equal(New Drawing.Size(2250, 1500), JpegSize(entries("a.jpg")))
               Assert.Equal(New Drawing.Size(1500, 2250), JpegSize(entries("b.jpg")))
               ' Code page 932 is Shift_JIS. The report is decoded with it so its lines can be
               ' matched as text.
               Dim report = Text.Encoding.GetEncoding(932).GetString(entries("PrintReport.txt"))
               Assert.Contains("R2L,GN,ON,SG", report)
               ' The upload alone is not enough: the lab's log must also record the zip check for
               ' this zip since the start.
               Assert.True(LabHeard(zip, "Info<-#->ZIP検査完了", started), "the zip check passed and was reported to the lab")
           End Sub)
    End Sub

    <Fact>
    Public Sub ResizeOnlyWritesTheResizedImagesToTheChosenFolderAndUploadsNothing()
        Dim code = "913014"
        Dim src = NewOrderFolder("rsz_only")
        MakeJpeg(Path.Combine(src, "c.jpg"), 3000, 2000)
        ' The subfolder checks that resize-only keeps the folder tree under the output folder,
        ' with d.jpg expected at sub/d.jpg.
        Directory.CreateDirectory(Path.Combine(src, "sub"))
        MakeJpeg(Path.Combine(src, "sub", "d.jpg"), 2000, 3000)
        ' A separate output folder, so the resized copies can never be confused with the source
        ' images.
        Dim outDir = NewOrderFolder("out")
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim f = StartAs(code)
               ChooseResize(f, src)
               Dim replies = Answers()
               ' The output folder dialog: the studio picks outDir and presses OK.
               replies.Add("DialogForm", Sub(d)
                                             ' SelectedPath is set before DialogResult, because
                                             ' setting DialogResult ends the modal dialog and the
                                             ' path must already be in place when it returns.
                                             f.FolderBrowserDialog1.SelectedPath = outDir
                                             d.DialogResult = DialogResult.OK
                                         End Sub)
               WithDialogs(replies, Sub() f.btnRszROnly.PerformClick())
               CloseMain()
           End Sub)
        ' The resized tree lands in a folder named after the source folder with _mini added,
        ' inside the chosen folder: rsz_only becomes outDir/rsz_only_mini.
        Dim mini = Path.Combine(outDir, "rsz_only_mini")
        ' Image.FromFile keeps the file open until the image is disposed, hence the Using around
        ' each check.
        Using img = Drawing.Image.FromFile(Path.Combine(mini, "c.jpg"))
            Assert.Equal(New Drawing.Size(2250, 1500), img.Size)
        End Using
        Using img = Drawing.Image.FromFile(Path.Combine(mini, "sub", "d.jpg"))
            Assert.Equal(New Drawing.Size(1500, 2250), img.Size)
        End Using
        ' Resize-only must send nothing, so there is no zip for this code since the start.
        Assert.Null(UploadedZip(code, started))
    End Sub

    <Fact>
    Public Sub OtherOrderUploadsTheFolderTreeWithReportAndChecksumAndClearsTheMemo()
        Dim code = "914014"
        Dim src = NewOrderFolder("etc_send")
        ' This memo.txt is an ordinary file of the dropped folder and must arrive in the zip. The
        ' memo typed into txtEtc_Memo below must arrive in the report instead.
        File.WriteAllText(Path.Combine(src, "memo.txt"), "表紙の色は青")
        Directory.CreateDirectory(Path.Combine(src, "inner"))
        ' The image sits in a subfolder, so its entry path inner/e.jpg shows that the tree is
        ' kept.
        MakeJpeg(Path.Combine(src, "inner", "e.jpg"), 640, 480)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim f = StartAs(code)
               SelectTab(f, f.TabPage2)
               Drop(f, "lstEtcMain_DragEnter1", "lstEtcMain_DragDrop1", src)
               f.txtEtc_Memo.Text = "そのまま焼いてください"
               f.ETC_CheckBox18.Checked = True
               Dim messages As New List(Of String)
               WithDialogs(Answers(), Sub() f.btnEtcSend.PerformClick(), messages)
               ' Read before CloseMain, while the form is still in use. An empty memo shows that
               ' the send cleared it.
               Dim memoAfter = f.txtEtc_Memo.Text
               CloseMain()
               Assert.Equal("", memoAfter)
               Dim zip = UploadedZip(code, started)
               Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
               Dim entries = ReadZip(zip)
               ' Exactly four entries are expected: the two folder files plus CheckSum.txt and
               ' PrintReport.txt added by the send, with / as the separator. Ordinal order fixes
               ' the array: uppercase C and P sort before lowercase i and m.
               Assert.Equal({"CheckSum.txt", "PrintReport.txt", "inner/e.jpg", "memo.txt"},
                            entries.Keys.OrderBy(Function(k) k, StringComparer.Ordinal).ToArray())
               ' Byte equality shows the その他 send stores the image unchanged, unlike the resize
               ' tab, which re-encodes at the chosen size.
               Assert.Equal(File.ReadAllBytes(Path.Combine(src, "inner", "e.jpg")), entries("inner/e.jpg"))
               ' The typed memo must appear in the Shift_JIS report.
               Assert.Contains("そのまま焼いてください", Text.Encoding.GetEncoding(932).GetString(entries("PrintReport.txt")))
               Assert.True(LabHeard(zip, "Info<-#->ZIP検査完了", started), "the zip check passed and was reported to the lab")
           End Sub)
    End Sub

    <Fact>
    Public Sub ResizeSendTheLabRefusesShowsTheFailureAndNoCompletion()
        ' No code variable is needed: a refused login uploads nothing, so only the messages are
        ' checked.
        Dim src = NewOrderFolder("rsz_refused")
        MakeJpeg(Path.Combine(src, "f.jpg"), 600, 400)
        Dim messages As New List(Of String)
        Ui(Sub()
               Dim f = StartAs("913015")
               ChooseResize(f, src)
               ' The lab refuses the login.
               f.Ftp1.Session.Password = "wrong-password"
               ' Answers(messages) both answers the dialogs and records their texts, which are
               ' checked after Ui returns.
               WithDialogs(Answers(messages), Sub() f.btnRszSend.PerformClick())
               CloseMain()
           End Sub)
        ' The failure message must appear and the completion message must not, so a send that
        ' fails at login never also reports success.
        Assert.Contains(messages, Function(m) m.Contains("FTPの送信に失敗しました。"))
        Assert.DoesNotContain(messages, Function(m) m.Contains("送信完了"))
    End Sub

    <Fact>
    Public Sub OtherOrderInsideAPrintFolderIsUploaded()
        Dim code = "914015"
        ' The order folder sits one level inside another folder, print_orders. The nested folder
        ' must be sent just like a top-level one.
        Dim src = Path.Combine(NewOrderFolder("print_orders"), "etc_send")
        Directory.CreateDirectory(src)
        File.WriteAllText(Path.Combine(src, "memo.txt"), "そのまま")
        MakeJpeg(Path.Combine(src, "g.jpg"), 640, 480)
        Dim started = DateTime.Now.AddSeconds(-2)
        Dim messages As New List(Of String)
        Ui(Sub()
               Dim f = StartAs(code)
               SelectTab(f, f.TabPage2)
               Drop(f, "lstEtcMain_DragEnter1", "lstEtcMain_DragDrop1", src)
               WithDialogs(Answers(), Sub() f.btnEtcSend.PerformClick(), messages)
               CloseMain()
           End Sub)
        Dim zip = UploadedZip(code, started)
        Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
        Assert.Contains("memo.txt", ReadZip(zip).Keys)
        Assert.Contains("g.jpg", ReadZip(zip).Keys)
    End Sub

    <Fact>
    Public Sub OtherOrderWithAFileThatCannotBeReadStopsAtTheZipAndUploadsNothing()
        Dim code = "914016"
        Dim src = NewOrderFolder("etc_unreadable")
        File.WriteAllText(Path.Combine(src, "memo.txt"), "そのまま")
        ' A link whose file is gone: it is listed with the folder but cannot be read into the archive.
        Process.Start("ln", "-s /nonexistent/lost.jpg """ & Path.Combine(src, "lost.jpg") & """").WaitForExit()
        Dim started = DateTime.Now.AddSeconds(-2)
        Dim messages As New List(Of String)
        Ui(Sub()
               Dim f = StartAs(code)
               SelectTab(f, f.TabPage2)
               Drop(f, "lstEtcMain_DragEnter1", "lstEtcMain_DragDrop1", src)
               WithDialogs(Answers(messages), Sub() f.btnEtcSend.PerformClick())
               ' Closing the main form after the failed send may raise dialogs of its own, so it
               ' is wrapped too, with answers but nothing recorded.
               WithDialogs(Answers(), Sub() CloseMain())
           End Sub)
        ' The unreadable link must stop the send while the zip is being built, and then no zip
        ' reaches the lab.
        Assert.Contains(messages, Function(m) m.Contains("ZIPファイル生成中にエラーが発生しました"))
        Assert.Null(UploadedZip(code, started))
    End Sub

    ' ---- helpers ----

    ''' <summary>
    ''' The test host's My.Settings: Mono's settings provider reads the entry program's config, not the
    ''' test domain's, so the stand-in addresses of the test config are put in as the program reads them.
    ''' </summary>
    Private Shared Sub UseTestConfigSettings()
        ' Each setting element's value is copied into My.Settings under its name attribute. A
        ' setting without a name attribute or a value element throws here.
        For Each el In XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Descendants("setting")
            DALNOLOR.My.MySettings.Default(el.Attribute("name").Value) = el.Element("value").Value
        Next
    End Sub

    ''' <summary>Fresh program folder with one studio and the user settings frmregister saves, then the start.</summary>
    Private Shared Function StartAs(code As String) As DALNOLOR.frmMain
        ' The settings go in before StartMain, so the form starts with the test config's addresses
        ' rather than the runner's.
        UseTestConfigSettings()
        StudioFolder(code)
        ' FTP_send writes MPut.log next to the exe and encrypts it under Application.StartupPath, one
        ' folder when the program runs; under the test runner StartupPath is the runner's folder, so
        ' its log\ is linked to the program's.
        Directory.CreateDirectory(Path.Combine(AppDir, "log"))
        Dim runnerLog = Path.Combine(Application.StartupPath, "log")
        ' The link is made only when the runner's folder differs from AppDir; otherwise log\ is
        ' already the program's own folder.
        If Path.GetFullPath(Application.StartupPath) <> Path.GetFullPath(AppDir) Then
            ' The flags mean: -s makes a symbolic link, -f replaces a link left by an earlier
            ' start, and -n treats an existing link to a folder as the link itself instead of
            ' entering it. Both paths are quoted in case they contain spaces.
            Process.Start("ln", "-sfn """ & Path.Combine(AppDir, "log") & """ """ & runnerLog & """").WaitForExit()
        End If
        Return StartMain()
    End Function

    ''' <summary>リサイズ tab: データリサイズ, 2L (1500px), トリミングなし, 製本なし, 光沢, the folder dropped.</summary>
    Private Shared Sub ChooseResize(f As DALNOLOR.frmMain, folder As String)
        ' The tab comes first so its combos are live, and the folder is dropped last so it arrives
        ' with every option already chosen.
        SelectTab(f, f.TabPage3)
        Choose(f.cmbRszCategory, "データリサイズ", True)
        Choose(f.cmbRszSize, "2L (1500px)", True)
        Choose(f.cmbRszOption, "トリミングなし", True)
        Choose(f.cmbRszOption2, "製本なし", True)
        Choose(f.cmbRszSurface, "光沢", True)
        ' Drop is given the list's enter and drop handler names, in the order a real drag calls
        ' them.
        Drop(f, "lstpic_DragEnter1", "lstpic_DragDrop", folder)
    End Sub

    ''' <summary>True when the lab web server's log holds, since the given time, a report naming the zip with the text.</summary>
    Private Shared Function LabHeard(zip As String, said As String, since As DateTime) As Boolean
        Dim log = Path.Combine(LabRoot, "server", "winapp.log")
        ' The log names the zip without its extension, so …/X.zip is looked for as FileName<-#->X.
        Dim name = Path.GetFileNameWithoutExtension(zip)
        ' Lines are read as UTF-8. The 19-character yyyy/MM/dd HH:mm:ss prefix is parsed only for
        ' lines that already hold both texts, because AndAlso stops early. Such a line without
        ' that prefix would throw.
        Return File.Exists(log) AndAlso File.ReadAllLines(log, Text.Encoding.UTF8).Any(
            Function(l) l.Contains("FileName<-#->" & name) AndAlso l.Contains(said) AndAlso
                        DateTime.ParseExact(l.Substring(0, 19), "yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) >= since)
    End Function

    Private Shared Function JpegSize(bytes As Byte()) As Drawing.Size
        ' The stream and the image share one Using, because an image read from a stream needs that
        ' stream for as long as the image is used.
        Using ms As New MemoryStream(bytes), img = Drawing.Image.FromStream(ms)
            Return img.Size
        End Using
    End Function
End Class
