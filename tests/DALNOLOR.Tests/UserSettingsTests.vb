''' <summary>
''' The user settings (ユーザー設定 / frmregister), the studio list (複数ユーザー設定 / frmoffset and
''' cmbStName) and the office barcode intake (pnl_inner, txtBarcode, PCTORHK_DB of FENVINIX_MASTER).
''' </summary>
<Collection("ui")>
Public Class UserSettingsTests

    ' Types the text and presses Enter in the box, as a barcode reader does.
    Private Shared Sub ScanBarcode(box As TextBox, code As String)
        ' Text is set before the key, so the Enter handling sees the whole code at once.
        box.Text = code
        ' OnKeyUp is protected on Control and is reached by reflection. Calling it raises KeyUp on
        ' the box just as a key release would.
        Dim onKeyUp = GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onKeyUp.Invoke(box, New Object() {New KeyEventArgs(Keys.Enter)})
        ' DoEvents lets queued UI work started by the handler finish before the labels are
        ' checked.
        Application.DoEvents()
    End Sub

    ' Answers a message box: notes its text, then presses Yes where it has one, else closes it.
    Private Shared Function MessageAnswer(messages As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   ' msgbox_text and msgbox_buttons are private fields of the message box form,
                   ' read by reflection. These names must match that form's fields, or GetField
                   ' returns Nothing.
                   messages.Add(CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
                   Dim buttons = CType(f.GetType().GetField("msgbox_buttons", flags).GetValue(f), MessageBoxButtons)
                   ' Yes gives a confirmation its positive answer. A box without Yes, such as OK
                   ' only, is simply closed.
                   If buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel Then
                       f.DialogResult = DialogResult.Yes
                   Else
                       f.Close()
                   End If
               End Sub
    End Function

    ' Quit records of the lab web server carrying the studio code.
    Private Shared Function QuitCount(code As String) As Integer
        Dim log = Path.Combine(LabRoot, "server", "winapp.log")
        If Not File.Exists(log) Then Return 0
        ' FileShare.ReadWrite lets the log be read while the server still holds it open for
        ' writing.
        Using r As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            ' The pattern ends with <-##->, so code 4321 never counts lines for 43210. Lines split
            ' on LF may keep a trailing CR, which Contains ignores.
            Return r.ReadToEnd().Split({vbLf}, StringSplitOptions.None).Count(Function(l) l.Contains("Action<-#->Quit<-##->Code<-#->" & code & "<-##->"))
        End Using
    End Function

    <Fact>
    Public Sub RegisterRefusesMalformedMailAndKeepsValidEntryOverRestart()
        Ui(Sub()
               FreshProgramFolder()
               WriteStudios()
               Dim f = StartMain()
               Dim messages As New List(Of String)
               Dim openAfterBadMail As Boolean = False
               Dim openAfterNoPassword As Boolean = False
               ' The MAC shown in TextBox4 is read before any edit and must not be empty.
               Dim mac As String = ""
               ' frmPasswd is answered with Button2, the cancel that the first register click
               ' below runs into.
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmPasswd", Sub(d) Click(d, "Button2")},
                   {"frmregister", Sub(d)
                                       Dim r = CType(d, DALNOLOR.frmregister)
                                       mac = r.TextBox4.Text
                                       ' The register starts with 9701, the office code that asks
                                       ' for a password.
                                       r.TextBox1.Text = "試験写真館"
                                       r.TextBox2.Text = "9701"
                                       r.TextBox3.Text = "studio@example.jp"
                                       ' clicked from the dialog's own loop, so its message box is answered too
                                       r.BeginInvoke(Sub()
                                                         ' an office code, its password cancelled
                                                         r.Button1.PerformClick()
                                                         ' The form must still be open with its code box no
                                                         ' longer 9701: a cancelled password keeps the dialog
                                                         ' and drops the office code.
                                                         openAfterNoPassword = r.Visible AndAlso Not r.IsDisposed AndAlso r.TextBox2.Text <> "9701"
                                                         r.TextBox2.Text = "4321"
                                                         ' A double @ is the malformed address. It must raise
                                                         ' a message and keep the dialog open.
                                                         r.TextBox3.Text = "studio@@example"
                                                         r.Button1.PerformClick()
                                                         openAfterBadMail = r.Visible AndAlso Not r.IsDisposed
                                                         r.TextBox3.Text = "studio@example.jp"
                                                         ' With a valid address and the plain code 4321, the
                                                         ' entry is applied to frmMain's title and txtStCode.
                                                         r.Button1.PerformClick()
                                                     End Sub)
                                   End Sub},
                   {"MessageBoxForm", MessageAnswer(messages)}},
                   Sub() f.ユーザー設定ToolStripMenuItem.PerformClick())
               ' Both refusals must have shown their messages. The joined list becomes the failure
               ' text.
               Assert.True(messages.Any(Function(m) m.Contains("メールアドレスが不適切です。")), String.Join("|", messages))
               Assert.True(openAfterBadMail, "frmregister stays open after a malformed e-mail")
               Assert.True(messages.Any(Function(m) m.Contains("パスワードが違います。")), String.Join("|", messages))
               Assert.True(openAfterNoPassword, "frmregister stays open without the office code after its password was cancelled")
               Assert.NotEqual("", mac)
               Assert.Contains("試験写真館", f.Text)
               Assert.Equal("4321", f.txtStCode.Text)
               ' The count is taken just before closing, so exactly one new Quit line is expected
               ' whatever earlier runs left in the shared log.
               Dim quits = QuitCount("4321")
               CloseMain()
               ' The Quit report may arrive after the form closes, so WaitFor polls with a limit
               ' of 10.
               Assert.True(WaitFor(Function() QuitCount("4321") = quits + 1, 10), "Quit reported with the code")

               ' Restart over the same folder: the dialog must show the saved entry.
               f = StartMain()
               Dim back As String() = Nothing
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmregister", Sub(d)
                                       Dim r = CType(d, DALNOLOR.frmregister)
                                       back = {r.TextBox1.Text, r.TextBox2.Text, r.TextBox3.Text}
                                       ' Button2 leaves the dialog without changes after its
                                       ' fields have been read.
                                       r.Button2.PerformClick()
                                   End Sub}},
                   Sub() f.ユーザー設定ToolStripMenuItem.PerformClick())
               Assert.Equal({"試験写真館", "4321", "studio@example.jp"}, back)
               Assert.Equal("試験写真館", f.cmbStName.Text)
               CloseMain()
               ' The second close reports Quit again, two above the first reading.
               Assert.True(WaitFor(Function() QuitCount("4321") = quits + 2, 10), "Quit reported with the code after a restart")
           End Sub)
    End Sub

    <Fact>
    Public Sub OffsetSavedStudioListIsWhatStudioComboOffers()
        Ui(Sub()
               FreshProgramFolder()
               WriteStudios("見本写真館,123456", "第二写真館,234567")
               Dim f = StartMain()
               Dim messages As New List(Of String)
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmoffset", Sub(d)
                                     Dim o = CType(d, DALNOLOR.frmoffset)
                                     ' delete 第二写真館, then add 第三写真館 and save
                                     o.BeginInvoke(Sub()
                                                       ' Index 1 is 第二写真館. Button1 deletes it after the
                                                       ' confirmation, which MessageAnswer answers Yes.
                                                       o.ListBox1.SelectedIndex = 1
                                                       o.Button1.PerformClick()
                                                       o.TextBox2.Text = "第三写真館"
                                                       o.TextBox1.Text = "3456"
                                                       ' Button2 adds the name and code typed in, and
                                                       ' Button5 saves the list.
                                                       o.Button2.PerformClick()
                                                       o.Button5.PerformClick()
                                                   End Sub)
                                 End Sub},
                   {"MessageBoxForm", MessageAnswer(messages)}},
                   Sub() f.複数ユーザー設定ToolStripMenuItem.PerformClick())
               ' Only the delete confirmation appears; adding and saving raise no message.
               Assert.Equal({"選択した項目を削除しますか？"}, messages)
               ' studio.csv holds one name,code line per studio in Shift_JIS. The deleted studio
               ' is gone and the new one comes last.
               Dim saved = File.ReadAllLines(Path.Combine(AppDir, "db", "studio.csv"), Text.Encoding.GetEncoding(932))
               Assert.Equal({"見本写真館,123456", "第三写真館,3456"}, saved)
               ' The combo offers the same names in the same order as the saved file.
               Assert.Equal({"見本写真館", "第三写真館"}, f.cmbStName.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToArray())

               ' Choosing a studio sets its code and the title. For a non-office code the barcode
               ' panel stays hidden.
               f.cmbStName.SelectedIndex = 1
               Application.DoEvents()
               Assert.Equal("3456", f.txtStCode.Text)
               Assert.Contains("第三写真館", f.Text)
               Assert.False(f.pnl_inner.Visible)
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub StudioListStartsEmptyAndDeletingTheChosenStudioShowsTheOther()
        Ui(Sub()
               FreshProgramFolder()
               Dim f = StartMain()
               ' no studio read yet: 追加, then キャンセル
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmoffset", Sub(d)
                                     Dim o = CType(d, DALNOLOR.frmoffset)
                                     o.BeginInvoke(Sub()
                                                       o.TextBox2.Text = "見本写真館"
                                                       o.TextBox1.Text = "1234"
                                                       o.Button2.PerformClick()
                                                       ' Although the dialog is left with Button4, the
                                                       ' studio added with Button2 is in the combo
                                                       ' afterwards.
                                                       o.Button4.PerformClick()
                                                   End Sub)
                                 End Sub}},
                   Sub() f.複数ユーザー設定ToolStripMenuItem.PerformClick())
               Assert.Equal({"見本写真館"}, ComboItems(f.cmbStName))
               CloseMain()

               ' Written after the close, so the next start reads both studios.
               WriteStudios("見本写真館,1234", "第二写真館,2345")
               f = StartMain()
               ' The second studio is chosen so that the delete below removes the studio in use.
               f.cmbStName.SelectedIndex = 1
               Application.DoEvents()
               Assert.Equal("2345", f.txtStCode.Text)
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmoffset", Sub(d)
                                     Dim o = CType(d, DALNOLOR.frmoffset)
                                     o.BeginInvoke(Sub()
                                                       o.ListBox1.SelectedIndex = 1
                                                       o.Button1.PerformClick()
                                                       ' After the delete the combo falls back to the
                                                       ' remaining studio and its code.
                                                       o.Button4.PerformClick()
                                                   End Sub)
                                 End Sub},
                   {"MessageBoxForm", MessageAnswer(New List(Of String))}},
                   Sub() f.複数ユーザー設定ToolStripMenuItem.PerformClick())
               Assert.Equal("1234", f.txtStCode.Text)
               Assert.Equal("見本写真館", f.cmbStName.Text)
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub OfficeBarcodeShowsKnownCustomerAndClearsUnknown()
        Ui(Sub()
               FreshProgramFolder()
               ' 9701 is the office code, whose choice shows the barcode panel.
               WriteStudios("見本写真館,123456", "社内受付,9701")
               Dim f = StartMain()
               f.cmbStName.SelectedIndex = 1
               Application.DoEvents()
               Assert.True(f.pnl_inner.Visible, "office code shows the barcode panel")

               ' customer 20001, bag 0000123, check digit 5
               ScanBarcode(f.txtBarcode, "2000100001235")
               ' The leading five digits become the customer code, and the name comes from the
               ' customer master.
               Assert.Equal("20001", f.lblCode.Text)
               Assert.Equal("工房テスト", f.MFA_TOKRKLabel1.Text)

               ' customer 99999 is not in the customer master
               ScanBarcode(f.txtBarcode, "9999900001230")
               ' An unknown customer clears the name left by the previous scan.
               Assert.Equal("", f.MFA_TOKRKLabel1.Text)

               Dim messages As New List(Of String)
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {{"MessageBoxForm", MessageAnswer(messages)}},
                           Sub() ScanBarcode(f.txtBarcode, "20001X0001235"))
               Assert.True(messages.Any(Function(m) m.Contains("処理できないデータです。")), String.Join("|", messages))
               ' A single digit leaves nothing once the check digit is cut off.
               messages.Clear()
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {{"MessageBoxForm", MessageAnswer(messages)}},
                           Sub() ScanBarcode(f.txtBarcode, "5"))
               Assert.True(messages.Any(Function(m) m.Contains("処理できないデータです。")), String.Join("|", messages))
               ' The refused scans leave the name empty, as the unknown customer before them did.
               Assert.Equal("", f.MFA_TOKRKLabel1.Text)
               CloseMain()
           End Sub)
    End Sub
End Class
