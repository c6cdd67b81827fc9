Imports System.Xml.Serialization
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' The アルバム tab: the album database downloaded from the lab (アルバム用データベースを取得: the album
''' CSV of the lab web server through Get_AST_DB, Remake_CSV and GetCSV_DATA into ALBUM_DB.mdb, the
''' tables refilled), the album choices cascading from ALBUM_DBDataSet, and an album order sent (Button1).
''' The albums are those of the stand-in CSV (stubs/LabData/DataFiles.vb).
''' </summary>
<Collection("ui")>
Public Class AlbumTests

    <Fact>
    Public Sub AlbumDatabaseDownloadListsTheLabsAlbumsAndRowsComeBackThroughFill()
        Ui(Sub()
               Try
                   Dim f = StartAs("915001")
                   ' StartAs lays a fresh program folder, so the size table starts with no rows;
                   ' checking zero here is what lets the later row check show that the download
                   ' itself stored them.
                   Assert.Equal(0, Table(f, "dbo_CSV_DATA_ALBUM_AL_SIZE").Rows.Count)
                   SelectTab(f, f.TabPage5)
                   f.アルバム用データベースを取得ToolStripMenuItem.PerformClick()
                   ' Sorting before the comparison keeps the check independent of the order in
                   ' which the combo was filled; the array must hold exactly these two names.
                   Assert.Equal({"PHOTOBOOK_P", "PHOTOBOOK_S"}, f.ComboBox6.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
                   ' Remake_CSV/GetCSV_DATA stored the rows in ALBUM_DB.mdb; the Load of the next start fills them back.
                   CloseMain()
                   ' StartMain, unlike StartAs, keeps the program folder and the ALBUM_DB.mdb the
                   ' fetch wrote to; StartAs would run FreshProgramFolder and copy the lab's
                   ' database back over it.
                   f = StartMain()
                   ' The filter value is wrapped in commas on both sides, so only rows whose
                   ' ALBM_NM is stored in that comma-wrapped form match; a bare PHOTOBOOK_P would
                   ' select nothing and the next assertion would compare against an empty array.
                   Dim sizes = Table(f, "dbo_CSV_DATA_ALBUM_AL_SIZE").Select("ALBM_NM = ',PHOTOBOOK_P,'")
                   Assert.Equal({"A4", "SQ20"}, sizes.Select(Function(r) CStr(r("SZ_NM"))).OrderBy(Function(s) s).ToArray())
               Finally
                   ' On the passing path the window opened by the second start is still open here,
                   ' so this is where it gets closed.
                   CloseIfOpen()
               End Try
           End Sub)
    End Sub

    ''' <summary>
    ''' The dialog answers record the type name of each dialog they click into opened, so an empty
    ''' opened list shows the refusal came before frmAlert, frmOption or FrmAction ever appeared.
    ''' </summary>
    <Fact>
    Public Sub AlbumSendWithNoAlbumChosenIsRefusedBeforeAnyDialog()
        Dim src = NewOrderFolder("album_order")
        MakeJpeg(Path.Combine(src, "p01.jpg"), 800, 600)
        Ui(Sub()
               Try
                   Dim f = StartAs("915004")
                   SelectTab(f, f.TabPage5)
                   Dim data As New DataObject(DataFormats.FileDrop, {src})
                   ' DragEnter is called first with Copy allowed and no effect set, then DragDrop
                   ' with Copy as the effect, the order a real drag takes.
                   CallHandler(f, "ListBox1_DragEnter1", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None))
                   CallHandler(f, "ListBox1_DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   Dim messages As New List(Of String)
                   Dim opened As New List(Of String)
                   ' Because messages is passed to Answers, message boxes are answered by reading
                   ' their private string fields, so the refusal text lands in messages.
                   WithDialogs(Answers(messages, opened), Sub() f.Button1.PerformClick())
                   Assert.Contains(messages, Function(m) m.Contains("先にアルバムの種類をお選び下さい。"))
                   Assert.Empty(opened)
               Finally
                   CloseIfOpen()
               End Try
           End Sub)
    End Sub

    ''' <summary>
    ''' Each album choice refills ComboBox7; checking both presence and absence makes a list that
    ''' kept the previous album's sizes fail. StartsWith is used because an entry's text may
    ''' continue past the size name.
    ''' </summary>
    <Fact>
    Public Sub ChosenAlbumListsOnlyItsOwnSizes()
        Ui(Sub()
               Try
                   Dim f = StartWithAlbums("915002")
                   Choose(f.ComboBox6, "PHOTOBOOK_S")
                   Dim sizes = ComboItems(f.ComboBox7)
                   Assert.Contains(sizes, Function(s) s.StartsWith("A5"))
                   Assert.DoesNotContain(sizes, Function(s) s.StartsWith("SQUARE20"))
                   Choose(f.ComboBox6, "PHOTOBOOK_P")
                   sizes = ComboItems(f.ComboBox7)
                   Assert.Contains(sizes, Function(s) s.StartsWith("SQUARE20"))
                   Assert.DoesNotContain(sizes, Function(s) s.StartsWith("A5"))
               Finally
                   CloseIfOpen()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub AlbumOrderUploadsReportWithAlbumCoverAndOptionCodes()
        Dim code = "915003"
        ' The folder is built by hand rather than with NewOrderFolder, but it also ends in
        ' album_order under a unique temp folder.
        Dim src = Path.Combine(Path.GetTempPath(), "albumjob_" & Guid.NewGuid().ToString("N").Substring(0, 8), "album_order")
        Directory.CreateDirectory(src)
        MakeJpeg(Path.Combine(src, "p01.jpg"), 800, 600)
        MakeJpeg(Path.Combine(src, "p02.jpg"), 800, 600)
        ' The two-second margin lets a zip written just after this moment pass the write-time
        ' filter even if its time is rounded down, while zips from earlier runs with the same code
        ' stay out.
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Try
                   Dim f = StartWithAlbums(code)
                   Choose(f.ComboBox6, "PHOTOBOOK_S")
                   ' FindIndex gives -1 when no size starts with A4, which clears the selection
                   ' instead of failing here; only the later product-code check would catch it.
                   f.ComboBox7.SelectedIndex = Array.FindIndex(ComboItems(f.ComboBox7), Function(s) s.StartsWith("A4"))
                   Choose(f.ComboBox8, "30P")
                   Choose(f.Hyoushi_nameComboBox, "SOFT_COVER")
                   ' ckOpt_1 to ckOpt_12 are looked up anywhere in the control tree; Find(...)(0)
                   ' throws if any one is missing. The option is then picked by visible text, not
                   ' by position.
                   Dim checks = Enumerable.Range(1, 12).Select(Function(i) CType(f.Controls.Find("ckOpt_" & i, True)(0), CheckBox)).ToArray()
                   Dim opt = checks.First(Function(c) c.Visible AndAlso c.Text.Contains("NAME_PRINT"))
                   opt.Checked = True
                   Dim data As New DataObject(DataFormats.FileDrop, {src})
                   CallHandler(f, "ListBox1_DragEnter1", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None))
                   CallHandler(f, "ListBox1_DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   Dim messages As New List(Of String)
                   ' frmOption and FrmAction get their Button1 clicked. A message box is read
                   ' through its msgbox_text field, falling back to "?" when that field does not
                   ' exist. Because WithDialogs checks the keys before its own message-box branch,
                   ' this entry is what fills messages.
                   WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                                   {"frmOption", Sub(d) Click(d, "Button1")},
                                   {"FrmAction", Sub(d) Click(d, "Button1")},
                                   {"MessageBoxForm", Sub(d)
                                                          Dim fi = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                                          messages.Add(If(fi Is Nothing, "?", CStr(fi.GetValue(d))))
                                                          d.Close()
                                                      End Sub}},
                               Sub() f.Button1.PerformClick(), messages)
                   CloseMain()
                   ' Unlike UploadedZip, there is no sort by write time here, so LastOrDefault
                   ' takes the last name in GetFiles order rather than the newest file.
                   Dim zip = Directory.GetFiles(UploadDir, code & "_*.zip").Where(Function(p) File.GetLastWriteTime(p) >= started).LastOrDefault()
                   Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
                   Dim report = ReadReport(zip)
                   ' PBS-A4-30 is expected from album S, size A4 and 30 pages; the CRLF after it
                   ' pins the whole value, so a longer code would fail.
                   Assert.Contains("UNIT_PRODUCT_CODE=PBS-A4-30" & vbCrLf, report)
                   ' Each option must appear as a label line followed directly by its ID line: the
                   ' soft cover as C02 and NAME_PRINT as O01.
                   Assert.Contains("UNIT_OPTION_LABEL=Cover SOFT_COVER" & vbCrLf & "UNIT_OPTION_ID=C02" & vbCrLf, report)
                   Assert.Contains("UNIT_OPTION_LABEL=NAME_PRINT" & vbCrLf & "UNIT_OPTION_ID=O01" & vbCrLf, report)
               Finally
                   CloseIfOpen()
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub SavedSettingsHoldTheChosenCoverTemplateAndColourEachInItsOwnEntry()
        Ui(Sub()
               Try
                   Dim f = StartWithAlbums("915004")
                   Choose(f.ComboBox6, "PHOTOBOOK_S")
                   Choose(f.Hyoushi_nameComboBox, "HARD_COVER")
                   ' Choose asserts that the text really took, so a colour that is not offered for
                   ' HARD_COVER fails here rather than in the file check.
                   Choose(f.ComboBox15, "BLACK")
                   Choose(f.ComboBox1, "SIMPLE")
                   ' What frmregister saves before the restart of a passed dedicated-mode registration.
                   f.set_ini()
                   Dim st As DALNOLOR.appClass_New
                   ' StudioFolder already wrote this file at start, so its existence proves
                   ' nothing; only the values read back show what set_ini saved.
                   Using fs As New FileStream(Path.Combine(AppDir, "db", "setting.xml"), FileMode.Open)
                       st = CType(New XmlSerializer(GetType(DALNOLOR.appClass_New)).Deserialize(fs), DALNOLOR.appClass_New)
                   End Using
                   Assert.Equal("BLACK", st.ALBUM_AL_HYOU_COL_CLR_NM)
                   Assert.Equal("SIMPLE", st.ALBUM_AL_HYOU_TEMP_TMP_NM)
               Finally
                   CloseIfOpen()
               End Try
           End Sub)
    End Sub

    ' ---- helpers ----

    ''' <summary>Start, album database fetched by the menu, album tab shown.</summary>
    Private Shared Function StartWithAlbums(code As String) As DALNOLOR.frmMain
        ' The fetch runs before the tab is shown, whereas the download test shows the tab first
        ' and then fetches, to check the empty state.
        Dim f = StartAs(code)
        f.アルバム用データベースを取得ToolStripMenuItem.PerformClick()
        SelectTab(f, f.TabPage5)
        Return f
    End Function

    ''' <summary>Closes the main window when a test stopped with it open, so the next test starts afresh.</summary>
    Private Shared Sub CloseIfOpen()
        ' Checking OpenForms skips a window the test already closed; CloseMain would also return
        ' early on a disposed form.
        If Application.OpenForms.OfType(Of DALNOLOR.frmMain)().Any() Then CloseMain()
    End Sub

    Private Shared Function ReadReport(zip As String) As String
        ' Only the first PrintReport.txt found at any folder depth is decoded, using code page
        ' 932; an empty string is returned when there is none, so later Contains checks fail
        ' against an empty report.
        Using zf As New ZipFile(zip)
            zf.Password = ZipPassword
            For Each en As ZipEntry In zf
                If en.IsFile AndAlso Path.GetFileName(en.Name) = "PrintReport.txt" Then
                    Using s = zf.GetInputStream(en), ms As New MemoryStream()
                        s.CopyTo(ms)
                        Return Text.Encoding.GetEncoding(932).GetString(ms.ToArray())
                    End Using
                End If
            Next
        End Using
        Return ""
    End Function

    Private Shared Function Table(f As DALNOLOR.frmMain, name As String) As Data.DataTable
        ' The DataTableCollection indexer gives Nothing for an unknown name, so a wrong name
        ' surfaces as a NullReferenceException at .Rows or .Select.
        Return f.ALBUM_DBDataSet.Tables(name)
    End Function
End Class
