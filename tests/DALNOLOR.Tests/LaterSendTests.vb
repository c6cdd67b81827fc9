Imports System.Reflection
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Orders saved for later and sent by Form7 (オーダーを全て送信), the log files sent to the lab
''' (ログファイルの送信) and the lab's deliveries offered at the start (Inisial_downlod_list, frmDwnload).
''' </summary>
<Collection("ui")>
Public Class LaterSendTests
    ''' <summary>
    ''' Root of the lab's FTP tree on disk; the log test looks in ntordrsw/log under it and the
    ''' delivery test in dwnld/log.
    ''' </summary>
    Private Shared ReadOnly FtpRoot As String = Path.Combine(LabRoot, "ftp")

    <Fact>
    Public Sub Form7SendsTheSavedZipsAndTakesThemOutOfTheTempFolder()
        ' A time-of-day stamp down to the millisecond keeps this run's zip names apart from any
        ' zips an earlier run left behind.
        Dim tag = "LATER" & DateTime.Now.ToString("HHmmssfff")
        Dim temp = Path.Combine(AppDir, "TempFolder_pr2")
        Ui(Sub()
               FreshProgramFolder()
               Dim f = StartMain()
               ' The studio chooses its temporary folder (テンポラリーフォルダ設定), where 保存/まとめて送信 keep the zips.
               Directory.CreateDirectory(temp)
               ' The folder dialog opened by the menu item is answered with temp, so the program
               ' keeps its saved zips there from now on.
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {{"DialogForm", ChooseFolder(temp)}},
                           Sub() f.TennporariToolStripMenuItem.PerformClick())
               Dim zips = {Path.Combine(temp, tag & "_1.zip"), Path.Combine(temp, tag & "_2.zip")}
               MakeZip(zips(0), "PrintReport.txt", "order one")
               MakeZip(zips(1), "PrintReport.txt", "order two, a little longer")
               ' The sizes are noted before the sends, so the uploaded copies can be compared byte
               ' count for byte count after the zips are gone from temp.
               Dim sizes = zips.Select(Function(z) New FileInfo(z).Length).ToArray()

               ' -1 makes the Count assertion fail if the Form7 handler never ran.
               Dim listed As Integer = -1
               Dim sendAll = Sub()
                                 WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                                                 {"Form7", Sub(w)
                                                               ' Form7 is cast so its list and controls can be
                                                               ' read; ListBox1 should list both saved zips at this
                                                               ' point.
                                                               Dim d = CType(w, DALNOLOR.Form7)
                                                               listed = d.ListBox1.Items.Count
                                                               d.CheckBox1.Checked = True
                                                               ' Posted, so the answers to the dialogs it opens can run.
                                                               d.BeginInvoke(New Action(Sub() d.cmdPut.PerformClick()))
                                                           End Sub},
                                                 {"MessageBoxForm", AnswerYes("DALNOLOR")}},
                                             Sub() f.オーダーを全て送信ToolStripMenuItem.PerformClick())
                             End Sub
               ' A send the lab refuses (wrong password) leaves the zips where they are.
               Dim password = DALNOLOR.My.MySettings.Default.FtpPassword
               ' The setting is written through the indexer for the duration of one send only; the
               ' Finally block puts the real password back, so the second send and later tests log
               ' in normally.
               DALNOLOR.My.MySettings.Default("FtpPassword") = "wrong-password"
               Try
                   sendAll()
               Finally
                   DALNOLOR.My.MySettings.Default("FtpPassword") = password
               End Try
               ' Both zips must still be in temp, because only a successful upload may take them
               ' out.
               Assert.True(zips.All(Function(z) File.Exists(z)), "a failed send keeps the zips")
               ' Each send files its log under the second it ended in (yyMMdd_HHmmss_MPut.log.enc).
               Threading.Thread.Sleep(1100)
               ' The Sleep above gives this send a later second than the failed one, so its log
               ' file gets its own name.
               sendAll()
               Assert.Equal(2, listed)
               For i = 0 To 1
                   Dim z = zips(i)
                   ' Each zip is expected in the upload folder under its own file name.
                   Dim up = Path.Combine(UploadDir, Path.GetFileName(z))
                   Assert.True(File.Exists(up), "on the FTP server: " & up)
                   ' Equal lengths show the whole file arrived, not a truncated one.
                   Assert.Equal(sizes(i), New FileInfo(up).Length)
                   Assert.False(File.Exists(z), "left the temp folder: " & z)
                   ' No file carrying the upload_ prefix may be left beside it once the upload has
                   ' finished.
                   Assert.False(File.Exists(Path.Combine(UploadDir, "upload_" & Path.GetFileName(z))))
               Next
               ' At least one send log is found; the test does not tell the failed send's log from
               ' this one.
               Assert.NotEmpty(Directory.GetFiles(Path.Combine(AppDir, "log"), "*_MPut.log.enc"))
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub LogFilesAreZippedAndArriveInTheLabLogFolder()
        ' The log file's name is unique per run and ends in .log, so it can be recognised among
        ' the entries of the zip that arrives at the lab.
        Dim tag = "laterlog" & DateTime.Now.ToString("HHmmssfff") & ".log"
        Dim logDir = Path.Combine(FtpRoot, "ntordrsw/log")
        ' The two-second margin lets a zip written in the same second the test began still count
        ' as this run's.
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               FreshProgramFolder()
               Dim f = StartMain()
               Dim mine = Path.Combine(AppDir, "log", tag)
               ' A log file planted in the program's log folder stands for a log left by an
               ' earlier send.
               File.WriteAllText(mine, "a log line of an earlier send")
               WithDialogs(New Dictionary(Of String, Action(Of Form)),
                           Sub() f.ログファイルの送信ToolStripMenuItem1.PerformClick())
               ' The lab's log folder may hold zips from earlier runs, so only zips written since
               ' the start that hold this run's file count.
               Dim arrived = Directory.GetFiles(logDir, "*_log.zip").Where(Function(p) File.GetLastWriteTime(p) >= started AndAlso
                                                                              ZipNames(p).Contains(tag)).ToList()
               ' Exactly one such zip proves the log was sent once and not twice.
               Assert.Single(arrived)
               Assert.False(File.Exists(mine), "sent log files are removed")
               ' The zip built in the program folder for the upload must not be left there.
               Assert.Empty(Directory.GetFiles(AppDir, "*_log.zip"))
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub NewDeliveryIsOfferedDownloadedRecordedAndNotOfferedAgain()
        Dim started = DateTime.Now.AddSeconds(-2)
        Dim dl = Path.Combine(AppDir, "temp", "delivered")
        Ui(Sub()
               FreshProgramFolder()
               ' WriteStudios gets one studio as "name,code"; the test expects choosing it to
               ' yield 123456 as the studio code.
               WriteStudios("見本写真館,123456")
               Dim f = StartMain()
               ' Choosing the studio sets gStCode, which names the lab's download log checked
               ' below (123456_*.log).
               f.cmbStName.SelectedIndex = 0
               Assert.Equal("123456", DALNOLOR.Global_Module.gStCode)
               CloseMain()

               Directory.CreateDirectory(dl)
               Dim offered As New List(Of String)
               ' The flag starts True, so the assertion fails if the posted clicks never ran.
               Dim abortedOnClose As Boolean = True
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                               {"MessageBoxForm", AnswerYes("ダウンロード")},
                               {"frmDwnload", Sub(w)
                                                  Dim d = CType(w, DALNOLOR.frmDwnload)
                                                  For i = 0 To d.CheckedListBox1.Items.Count - 1
                                                      ' Each offered item is recorded with "+" when it
                                                      ' comes checked and "-" when not;
                                                      ' "delivery_0001.zip+" means the one delivery was
                                                      ' offered already checked.
                                                      offered.Add(CStr(d.CheckedListBox1.Items(i)) & If(d.CheckedListBox1.GetItemChecked(i), "+", "-"))
                                                  Next
                                                  d.CheckBox1.Checked = True
                                                  ' The folder browser's path is set ahead of time so
                                                  ' the download lands in dl, and the DialogForm
                                                  ' answer below covers the folder dialog if it opens
                                                  ' anyway.
                                                  d.FolderBrowserDialog1.SelectedPath = dl
                                                  ' Posting the clicks lets frmDwnload finish showing
                                                  ' first, so the dialogs Button1 opens are answered
                                                  ' in turn; Aborted is read right after Button2
                                                  ' closes the window.
                                                  d.BeginInvoke(New Action(Sub()
                                                                               d.Button1.PerformClick()
                                                                               d.Button2.PerformClick()
                                                                               abortedOnClose = DALNOLOR.Global_Module.Aborted
                                                                           End Sub))
                                              End Sub},
                               {"DialogForm", ChooseFolder(dl)}},
                           Sub() StartMain())
               Assert.Equal({"delivery_0001.zip+"}, offered.ToArray())
               Assert.False(abortedOnClose, "閉じる after the download is no cancel")
               Assert.True(File.Exists(Path.Combine(dl, "readme.txt")), "delivery unzipped")
               Assert.False(File.Exists(Path.Combine(dl, "delivery_0001.zip")), "zip removed after unzip")
               ' Fixd.dat lists deliveries already fetched; that entry is what keeps the second
               ' start from offering this zip again.
               Assert.Contains("delivery_0001.zip", File.ReadAllLines(Path.Combine(AppDir, "log", "Fixd.dat")))
               ' The lab gets a download log named after the studio code, written since the test
               ' began.
               Assert.Contains(Directory.GetFiles(Path.Combine(FtpRoot, "dwnld/log"), "123456_*.log"), Function(p) File.GetLastWriteTime(p) >= started)
               CloseMain()

               Dim again As New List(Of String)
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                               {"frmDwnload", Sub(w)
                                                  again.Add("frmDwnload")
                                                  w.Close()
                                              End Sub}},
                           Sub() StartMain(), again)
               ' Neither a download prompt nor the delivery window may appear on the second start.
               Assert.DoesNotContain(again, Function(m) m.Contains("ダウンロード") OrElse m = "frmDwnload")
               CloseMain()
           End Sub)
    End Sub

    ''' <summary>Answers a folder dialog (Mono's FolderBrowserDialog form) with the given folder.</summary>
    Private Shared Function ChooseFolder(dir As String) As Action(Of Form)
        Return Sub(w)
                   ' The folder dialog's form holds the FolderBrowserDialog component in a private
                   ' field named owner; reflection reaches it so the answer goes where the program
                   ' reads SelectedPath.
                   Dim owner = w.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w)
                   CType(owner, FolderBrowserDialog).SelectedPath = dir
                   ' Setting DialogResult on a modal form closes it with OK.
                   w.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Clicks Yes on a message box with the given caption; closes any other.</summary>
    Private Shared Function AnswerYes(caption As String) As Action(Of Form)
        Return Sub(w)
                   ' The ampersand of a keyboard mnemonic is removed first, so "&Yes" matches
                   ' "Yes"; a Japanese box is matched by "はい".
                   Dim yes = w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes" OrElse b.Text.Contains("はい"))
                   ' Any box with another caption, or with no Yes button, is closed, which stops
                   ' an unexpected message from blocking the test.
                   If w.Text = caption AndAlso yes IsNot Nothing Then yes.PerformClick() Else w.Close()
               End Sub
    End Function

    Private Shared Sub MakeZip(file As String, entry As String, content As String)
        ' Disposing the ZipOutputStream at the end of the Using block writes the zip's closing
        ' records and closes the file, so the zip is complete before it is read or sent.
        Using zs As New ZipOutputStream(IO.File.Create(file))
            zs.PutNextEntry(New ZipEntry(entry))
            Dim b = Text.Encoding.UTF8.GetBytes(content)
            zs.Write(b, 0, b.Length)
        End Using
    End Sub

    Private Shared Function ZipNames(file As String) As List(Of String)
        Using z As New ZipFile(file)
            ' Entry names are reduced to their file names, so a log stored as "folder/x.log" still
            ' matches x.log.
            Return z.Cast(Of ZipEntry)().Select(Function(e) Path.GetFileName(e.Name)).ToList()
        End Using
    End Function
End Class
