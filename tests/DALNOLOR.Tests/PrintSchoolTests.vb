Imports System.Xml.Serialization
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' The プリント tab (one panel per dropped image, a print product applied, sent) and the スクール tab
''' (the same with a school product), driven through frmMain as a studio would: drop the files,
''' choose, apply, send, answer the dialogs.
''' </summary>
<Collection("ui")>
Public Class PrintSchoolTests

    <Fact>
    Public Sub PrintOrderUploadsBothImagesWithReportOfChosenProductAndStudio()
        ' Each test uses its own customer code, so UploadedZip can pick out this test's upload
        ' from those of other tests.
        Dim code = "911011"
        Dim src = NewOrderFolder()
        ' One landscape and one portrait image are used, 600x400 and 400x600.
        MakeJpeg(Path.Combine(src, "p1.jpg"), 600, 400)
        MakeJpeg(Path.Combine(src, "p2.jpg"), 400, 600)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim messages As New List(Of String)
               Dim opened As New List(Of String)
               Dim f = StartAs(code, False, "第二写真館,234567")
               Try
                   SelectTab(f, f.TabPage1)
                   ' The drag handlers are called in the order a real drop raises them, DragEnter
                   ' first, with both files at once.
                   Drop(f, "lstPrntMain_DragEnter", "lstPrntMain_DragDrop1", Path.Combine(src, "p1.jpg"), Path.Combine(src, "p2.jpg"))
                   ' The drop makes one order panel per image.
                   Assert.Equal(2, f.orderPanel.Length)
                   Pick(f.cmbPrntCategry, "ポートレート")
                   Pick(f.cmbPrntSize, "六切")
                   Pick(f.cmbPrntSerface, "光沢")
                   Pick(f.cmbPrntRami, "マットラミネート")
                   Pick(f.cmbPrntQuantity, "2")
                   ' Every panel is selected so Apply gives the same product to both images.
                   SelectAll(f)
                   Apply(f.btnPrntOrderOk)
                   WithDialogs(Answers(messages, opened), Sub() f.btnPrintSend.PerformClick())
                   ' The send must leave the main window open.
                   Assert.True(Not f.IsDisposed AndAlso f.Visible, "the main window closed with the send")
               Finally
                   CloseMain()
               End Try

               ' The upload is looked for after the window is closed, whatever the send's dialogs
               ' did.
               Dim zip = UploadedZip(code, started)
               Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
               ' The send opens these three windows in this order.
               Assert.Equal({"frmAlert", "frmOption", "FrmAction"}, opened)
               Assert.Contains(messages, Function(m) m.Contains("送信完了"))
               Dim entries = ReadZip(zip)
               Assert.Contains("p1.jpg", entries.Keys)
               Assert.Contains("p2.jpg", entries.Keys)
               ' The report is decoded with code page 932.
               Dim report = Text.Encoding.GetEncoding(932).GetString(entries("PrintReport.txt"))
               Assert.Contains("CUSTOMER_NUMBER=" & code, report)
               ' The line end is part of the match so a longer product code beginning with P6G,GL
               ' is not counted; two matches mean one unit per image.
               Assert.Equal(2, CountOf(report, "UNIT_PRODUCT_CODE=P6G,GL" & vbCrLf))
               Assert.Equal(2, CountOf(report, "UNIT_OPTION_ID=LM" & vbCrLf))
               Assert.Contains("PRODUCT_IMAGE_FILE_NAME=p2.jpg", report)
               ' The zip's name without extension must appear in the FTP-done report the studio
               ' sent the lab's web server.
               Assert.True(LabRecorded(code, Path.GetFileNameWithoutExtension(zip)), "the lab server has no record of " & zip)
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintOrderWithoutLaminateReportsNoLaminateOption()
        Dim code = "911013"
        Dim src = NewOrderFolder()
        MakeJpeg(Path.Combine(src, "r1.jpg"), 600, 400)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim messages As New List(Of String)
               Dim f = StartAs(code)
               Try
                   SelectTab(f, f.TabPage1)
                   Drop(f, "lstPrntMain_DragEnter", "lstPrntMain_DragDrop1", Path.Combine(src, "r1.jpg"))
                   ' L判 offers no laminate.
                   Pick(f.cmbPrntCategry, "デジタルスナップ")
                   Pick(f.cmbPrntSize, "L判")
                   Pick(f.cmbPrntSerface, "光沢")
                   SelectAll(f)
                   Apply(f.btnPrntOrderOk)
                   WithDialogs(Answers(messages), Sub() f.btnPrintSend.PerformClick())
               Finally
                   CloseMain()
               End Try
               Dim zip = UploadedZip(code, started)
               Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
               ' The single image's report is pulled straight from the uploaded zip.
               Dim report = Text.Encoding.GetEncoding(932).GetString(ReadZip(zip)("PrintReport.txt"))
               Assert.Contains("UNIT_PRODUCT_CODE=DL,GL" & vbCrLf, report)
               ' size and surface only
               Assert.Equal(2, CountOf(report, "UNIT_OPTION_INDEX="))
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintSendWithPanelWithoutSizeIsRefusedAndNothingUploaded()
        Dim code = "911012"
        Dim src = NewOrderFolder()
        MakeJpeg(Path.Combine(src, "q1.jpg"), 300, 200)
        MakeJpeg(Path.Combine(src, "q2.jpg"), 300, 200)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim messages As New List(Of String)
               Dim opened As New List(Of String)
               Dim f = StartAs(code, False, "第二写真館,234567")
               Try
                   SelectTab(f, f.TabPage1)
                   Drop(f, "lstPrntMain_DragEnter", "lstPrntMain_DragDrop1", Path.Combine(src, "q1.jpg"), Path.Combine(src, "q2.jpg"))
                   Pick(f.cmbPrntCategry, "ポートレート")
                   Pick(f.cmbPrntSize, "六切")
                   ' only the first panel gets a product
                   f.lstPN2_4.Items.Clear()
                   f.lstPN2_4.Items.Add(f.orderPanel(0).Name)
                   Apply(f.btnPrntOrderOk)
                   WithDialogs(Answers(messages, opened), Sub() f.btnPrintSend.PerformClick())
                   ' The send must stop at the refusal message before any of its windows open.
                   Assert.Contains(messages, Function(m) m.Contains("発注内容が決まってない画像があります。"))
                   Assert.Empty(opened)
                   ' Only the panel without a product is marked red.
                   Assert.Equal(Drawing.Color.Red, f.orderPanel(1).Panel3.BackColor)
                   Assert.NotEqual(Drawing.Color.Red, f.orderPanel(0).Panel3.BackColor)
               Finally
                   CloseMain()
               End Try
               ' A refused send leaves no upload for this code.
               Assert.Null(UploadedZip(code, started))
           End Sub)
    End Sub

    <Fact>
    Public Sub SchoolOrderUploadsFilesWithReportOfSchoolProduct()
        Dim code = "912011"
        Dim src = NewOrderFolder()
        MakeJpeg(Path.Combine(src, "s1.jpg"), 500, 700)
        MakeJpeg(Path.Combine(src, "s2.jpg"), 700, 500)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim messages As New List(Of String)
               Dim opened As New List(Of String)
               Dim f = StartAs(code, False, "第二写真館,234567")
               Try
                   SelectTab(f, f.TabPage6)
                   ' The school tab has its own drop handlers, used by the names they have in
                   ' frmMain.
                   Drop(f, "lst_Sclool_DragEnter", "lst_Sclool_DragDrop", Path.Combine(src, "s1.jpg"), Path.Combine(src, "s2.jpg"))
                   Assert.Equal(2, f.orderPanel.Length)
                   ChooseSchool(f)
                   SelectAll(f)
                   Apply(f.btnSchool_SetOrder)
                   WithDialogs(Answers(messages, opened), Sub() f.btn_school_Send.PerformClick())
               Finally
                   CloseMain()
               End Try

               Dim zip = UploadedZip(code, started)
               Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
               Assert.Equal({"frmAlert", "frmOption", "FrmAction"}, opened)
               Assert.Contains(messages, Function(m) m.Contains("送信完了"))
               Dim entries = ReadZip(zip)
               Assert.Contains("s1.jpg", entries.Keys)
               Assert.Contains("s2.jpg", entries.Keys)
               Dim report = Text.Encoding.GetEncoding(932).GetString(entries("PrintReport.txt"))
               Assert.Contains("CUSTOMER_NUMBER=" & code, report)
               ' Both school units carry the school product code, with exact line end.
               Assert.Equal(2, CountOf(report, "UNIT_PRODUCT_CODE=S6,SLM,SSG" & vbCrLf))
               Assert.Contains("UNIT_PRODUCT_DESCRIPTION=卒業アルバム用 3枚", report)
           End Sub)
    End Sub

    <Fact>
    Public Sub SchoolPanelWithoutSizeTurnsRedAndNothingIsSent()
        Dim code = "912012"
        Dim src = NewOrderFolder()
        MakeJpeg(Path.Combine(src, "t1.jpg"), 300, 200)
        MakeJpeg(Path.Combine(src, "t2.jpg"), 300, 200)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Dim messages As New List(Of String)
               Dim opened As New List(Of String)
               Dim f = StartAs(code, False, "第二写真館,234567")
               Try
                   SelectTab(f, f.TabPage6)
                   Drop(f, "lst_Sclool_DragEnter", "lst_Sclool_DragDrop", Path.Combine(src, "t1.jpg"), Path.Combine(src, "t2.jpg"))
                   ChooseSchool(f)
                   ' Here the second panel gets the product, so the red mark must follow the panel
                   ' that has none, panel 0.
                   f.lstPN2_4.Items.Clear()
                   f.lstPN2_4.Items.Add(f.orderPanel(1).Name)
                   Apply(f.btnSchool_SetOrder)
                   WithDialogs(Answers(messages, opened), Sub() f.btn_school_Send.PerformClick())
                   Assert.Contains(messages, Function(m) m.Contains("発注内容が決まってない画像があります。"))
                   Assert.Empty(opened)
                   Assert.Equal(Drawing.Color.Red, f.orderPanel(0).Panel3.BackColor)
                   Assert.NotEqual(Drawing.Color.Red, f.orderPanel(1).Panel3.BackColor)
               Finally
                   CloseMain()
               End Try
               ' A refused school send uploads nothing either.
               Assert.Null(UploadedZip(code, started))
           End Sub)
    End Sub

    ' ---- helpers ----

    ''' <summary>Applies the chosen product to the selected panels; the button must take it without a word.</summary>
    Private Shared Sub Apply(button As Button)
        Dim messages As New List(Of String)
        WithDialogs(Answers(messages, New List(Of String)), Sub() button.PerformClick())
        ' Any message the apply button shows is a failure, and its text goes into the assertion
        ' message.
        Assert.True(messages.Count = 0, button.Name & ": " & String.Join(" | ", messages))
    End Sub

    ''' <summary>Ctrl+A on the main window (KeyPreview) selects every panel.</summary>
    Private Shared Sub SelectAll(f As DALNOLOR.frmMain)
        ' The KeyDown handler is called directly with Ctrl+A, as the main window's key preview
        ' would pass it on.
        CallHandler(f, "frmMain_KeyDown", New KeyEventArgs(Keys.Control Or Keys.A))
    End Sub

    ''' <summary>スクール: 卒業アルバム用, 六切, 光沢, 3 prints.</summary>
    Private Shared Sub ChooseSchool(f As DALNOLOR.frmMain)
        Pick(f.cmbSchool_ctgry, "卒業アルバム用")
        Pick(f.cmbSchool_Size, "六切")
        Pick(f.cmbSchool_srfc, "光沢")
        Pick(f.cmbSchool_Qntity, "3")
    End Sub

    ''' <summary>
    ''' Chooses an entry of a list as a click on it does. These lists are editable and the start
    ''' writes prompts (サイズをお選びください …) into them; on Windows a text that is not an entry
    ''' leaves no entry chosen, so the list is put back to that state before the entry is chosen.
    ''' </summary>
    Private Shared Sub Pick(c As ComboBox, item As String)
        ' FindStringExact returns -1 when no entry matches exactly, and the assertion then names
        ' the list and the missing entry.
        Dim i = c.FindStringExact(item)
        Assert.True(i >= 0, c.Name & " does not offer " & item)
        ' Nothing is done when the entry is already chosen and shown.
        If c.SelectedIndex = i AndAlso c.Text = item Then Return
        ' If the index already points at the entry but the text is a prompt, e.g. サイズをお選びください
        ' written over it, the choice is cleared first so the next assignment is a real change and
        ' the list's handlers run.
        If c.SelectedIndex = i Then c.SelectedIndex = -1
        c.SelectedIndex = i
        ' DoEvents lets the change handlers refill the lists that depend on this one before the
        ' next Pick.
        Application.DoEvents()
    End Sub

    ''' <summary>True when the lab web server's log holds this studio's FTP-done report naming the zip.</summary>
    Private Shared Function LabRecorded(code As String, zipName As String) As Boolean
        Dim log = Path.Combine(LabRoot, "server", "winapp.log")
        ' No log file yet means no report has arrived.
        If Not File.Exists(log) Then Return False
        ' The line must hold this studio's FTP report and the zip's name.
        Return File.ReadAllLines(log, Text.Encoding.UTF8).Any(Function(l) l.Contains("Action<-#->FTP<-##->Code<-#->" & code & "<-##->") AndAlso l.Contains("FileName<-#->" & zipName & ".zip"))
    End Function

    Private Shared Function CountOf(text As String, part As String) As Integer
        ' Matches are counted without overlap: in "ABAB" with "AB", i finds 0 then 2, and the next
        ' search from 4 gives -1, so the result is 2.
        Dim n = 0, i = text.IndexOf(part)
        While i >= 0
            n += 1
            i = text.IndexOf(part, i + part.Length)
        End While
        Return n
    End Function
End Class
