Imports System.Xml.Serialization
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' The customer-specific CSTM tab (a folder sent as a CSTM product order) and the PhotoRun
''' application (slideshow with extra cuts) sent with a print order, driven through frmMain as a
''' studio would. The CSTM tab shows only in dedicated mode: the test starts behind the
''' authentication with the settings file frmregister leaves after it (UseCustmSP, the key).
''' </summary>
<Collection("ui")>
Public Class CstmPhotoRunTests

    ''' <summary>
    ''' Dedicated start, album ジュレ with 20 pages, mini-book, two checkboxes and a count of 3; the
    ''' folder is dropped and Button9 sends it, then the zip's pictures and report codes are
    ''' checked.
    ''' </summary>
    <Fact>
    Public Sub CstmOrderUploadsFolderWithReportOfProductAndOptionCodes()
        Dim code = "917017"
        Dim src = NewOrderFolder("cstm_order")
        MakeJpeg(Path.Combine(src, "p01.jpg"), 400, 300)
        MakeJpeg(Path.Combine(src, "p02.jpg"), 300, 400)
        Dim started = DateTime.Now.AddSeconds(-2)
        Ui(Sub()
               Try
                   ' True makes StudioFolder write UseCustmSP and the key into setting.xml,
                   ' without which the CSTM tab is not offered.
                   Dim f = StartAs(code, True)
                   Assert.True(f.TabControl1.TabPages.Contains(f.TabPage7), "CSTM tab shown in dedicated mode")
                   ' SelectedTab is set and messages are pumped directly, without the
                   ' TabControl1_Click handler that SelectTab calls.
                   f.TabControl1.SelectedTab = f.TabPage7
                   Application.DoEvents()
                   ' IndexOf returns -1 for text that is missing, which leaves nothing chosen; no
                   ' assertion follows, so only the report checks would reveal it.
                   f.CSTM_Tb_albmNameComboBox.SelectedIndex = f.CSTM_Tb_albmNameComboBox.Items.IndexOf("ジュレ")
                   f.CSTM_ComboBox23.SelectedIndex = f.CSTM_ComboBox23.Items.IndexOf("20ページ")
                   f.CSTM_ComboBox1.SelectedIndex = f.CSTM_ComboBox1.Items.IndexOf("ミニブック")
                   f.CSTM_CheckBox2.Checked = True
                   f.CSTM_CheckBox1.Checked = True
                   ' The count is set as Text, not by index, so 3 need not be a list entry; it
                   ' reappears as 各3冊 in the description.
                   f.CSTM_ComboBox4.Text = "3"
                   ' ジュレ and ミニブック have sample codes: their sample options are offered
                   Assert.True(f.CSTM_CheckBox12.Enabled AndAlso f.CSTM_CheckBox13.Enabled, "sample options enabled")
                   Drop(f, "CSTM_ListBox1_DragEnter", "CSTM_ListBox1_DragDrop", src)
                   Dim messages As New List(Of String)
                   ' The progress list's lines are added to messages so that a failed upload
                   ' assertion shows them as well.
                   WithDialogs(Answers(), Sub() f.Button9.PerformClick(), messages)
                   messages.AddRange(f.lstPN2Info.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                   CloseMain()
                   Dim zip = UploadedZip(code, started)
                   Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
                   Dim entries = ReadZip(zip)
                   Assert.Contains("p01.jpg", entries.Keys)
                   Assert.Contains("p02.jpg", entries.Keys)
                   Dim report = Text.Encoding.GetEncoding(932).GetString(entries("PrintReport.txt"))
                   Assert.Contains("CUSTOMER_NUMBER=" & code, report)
                   Assert.Contains("UNIT_PRODUCT_DESCRIPTION=ジュレ各3冊", report)
                   ' With 3 copies ordered, the product line carries quantity 1 and the 2冊目以上
                   ' option carries 3 − 1 = 2.
                   Assert.Contains("UNIT_PRODUCT_CODE=CS120,11" & vbCrLf & "UNIT_QUANTITY=1" & vbCrLf, report)
                   Assert.Contains("UNIT_OPTION_LABEL=2冊目以上" & vbCrLf & "UNIT_OPTION_ID=CS1P20,11" & vbCrLf & "UUNIT_OPTION_TEXT=" & vbCrLf & "UNIT_QUANTITY=2" & vbCrLf, report)
                   Assert.Contains("UNIT_OPTION_LABEL=ページ数 20ページ", report)
                   ' the mini-book's extra and sample copies left as the tab starts: none
                   Assert.DoesNotContain("UNIT_QUANTITY=" & vbCrLf, report)
                   Assert.Contains("UNIT_OPTION_ID=OPC", report)
                   Assert.Contains("UNIT_OPTION_ID=OPM", report)
                   Assert.Contains("PRODUCT_IMAGE_FILE_NAME=p01.jpg", report)
               Finally
                   ' These module globals stay set after the dedicated start until the next
                   ' StartMain resets them, so they are cleared here for whatever runs in between.
                   DALNOLOR.Global_Module.gUseCustmSP = False
                   DALNOLOR.Global_Module.gAuthWord = ""
               End Try
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintOrderAfterPhotoRunWithTwoExtraCutsCarriesTheCuts()
        Dim code = "917018"
        Dim src = NewOrderFolder("print")
        MakeJpeg(Path.Combine(src, "r1.jpg"), 600, 400)
        Dim cuts = NewOrderFolder("cuts")
        MakeJpeg(Path.Combine(cuts, "cut_a.jpg"), 320, 240)
        MakeJpeg(Path.Combine(cuts, "cut_b.jpg"), 240, 320)
        Dim started = DateTime.Now.AddSeconds(-2)
        ' The Try wraps Ui itself, so the resets below also run when Ui throws, for example on its
        ' timeout.
        Try
            Ui(Sub()
                   Dim f = StartAs(code, False)
                   ' At start the print tab is the selected one, where the PhotoRun button is
                   ' offered.
                   Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)

                   ' フォトランのお申し込み, as the print tab offers it before a product is chosen: slideshow
                   ' with extra cuts, two cuts dropped on the thumbnail browser, 決定
                   Dim thumbs As Integer = -1
                   ' The cuts are dropped on the dialog's thumbnail browser through its own
                   ' handlers, then counted in ListBox1 before Button1 closes the dialog.
                   WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                       {"frmPhotoRunOrdervb", Sub(d)
                                                  CType(d.Controls.Find("RadioButton1", True)(0), RadioButton).PerformClick()
                                                  Drop(d, "RasterThumbnailBrowser1_DragEnter", "RasterThumbnailBrowser1_DragDrop", Path.Combine(cuts, "cut_a.jpg"), Path.Combine(cuts, "cut_b.jpg"))
                                                  thumbs = CType(d.Controls.Find("ListBox1", True)(0), ListBox).Items.Count
                                                  Click(d, "Button1")
                                              End Sub}}, Sub() f.Button7.PerformClick())
                   ' thumbs starts at -1, so a dialog that never opened fails differently from one
                   ' that listed no cuts.
                   Assert.Equal(2, thumbs)
                   Assert.Equal("フォトランお申し込み 済み", f.Button7.Text)

                   ' a postcard print (a PhotoRun product, so the application stays)
                   Dim messages As New List(Of String)
                   ' The drop, the three choices and the order all run inside one WithDialogs
                   ' body, so any box they raise is answered.
                   WithDialogs(Answers(), Sub()
                                              Drop(f, "lstPrntMain_DragEnter", "lstPrntMain_DragDrop1", Path.Combine(src, "r1.jpg"))
                                              f.cmbPrntCategry.SelectedIndex = f.cmbPrntCategry.FindStringExact("ポストカード")
                                              f.cmbPrntSize.SelectedIndex = f.cmbPrntSize.FindStringExact("はがき")
                                              f.cmbPrntSerface.SelectedIndex = f.cmbPrntSerface.FindStringExact("光沢")
                                              CallHandler(f, "frmMain_KeyDown", New KeyEventArgs(Keys.Control Or Keys.A))
                                              f.btnPrntOrderOk.PerformClick()
                                          End Sub, messages)
                   ' sendPhotoRun still being true after the postcard order shows the order kept
                   ' the application.
                   Assert.True(DALNOLOR.Global_Module.sendPhotoRun, "PhotoRun application kept; messages: " & String.Join(" | ", messages))

                   WithDialogs(Answers(), Sub() f.btnPrintSend.PerformClick(), messages)
                   messages.AddRange(f.lstPN2Info.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                   CloseMain()
                   Dim zip = UploadedZip(code, started)
                   Assert.True(zip IsNot Nothing, "no upload; messages: " & String.Join(" | ", messages))
                   Dim entries = ReadZip(zip)
                   Assert.Contains("r1.jpg", entries.Keys)
                   ' The cuts are stored under photorun/soucefile/ with their own file names,
                   ' spelled as the zip's entry names are.
                   Assert.Contains("photorun/soucefile/cut_a.jpg", entries.Keys)
                   Assert.Contains("photorun/soucefile/cut_b.jpg", entries.Keys)
                   Dim report = Text.Encoding.GetEncoding(932).GetString(entries("PrintReport.txt"))
                   ' The PhotoRun request is carried as an order-level option label, not a unit
                   ' one.
                   Assert.Contains("ORDER_OPTION_LABEL=フォトランデータの作成", report)
               End Sub)
        Finally
            ' a failed run must not leave its application to later tests
            DALNOLOR.Global_Module.sendPhotoRun = False
            ' The PhotoRun dialog also leaves MakePhotoRunData and PR_SOUCE set, so both are
            ' cleared too.
            DALNOLOR.Global_Module.MakePhotoRunData = False
            DALNOLOR.Global_Module.PR_SOUCE = ""
        End Try
    End Sub
End Class
