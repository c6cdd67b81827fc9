''' <summary>
''' Edits the list of customer name and code pairs held in the shared st_kind array, which is stored
''' as a comma-separated file at stsetFile. On load the file is parsed by read_csv, and each entry's
''' name and code are shown in ListBox1 and ListBox2. Row i of each list must stay aligned with
''' st_kind(i). Add, rename and delete change st_kind, rebuild both lists and rewrite the whole
''' file, and the confirm button also rereads it. On closing, the entry chosen through selectitem is
''' copied into frmMain, and a fixed set of codes, checked against gInnerPassWd, decides whether
''' frmMain's inner panel is shown.
''' </summary>
Public Class frmoffset
    ''' <summary>
    ''' Index into st_kind of the chosen entry. It is set by delete and confirm and read on close,
    ''' and it is -1 when confirm ran with no row selected in ListBox1.
    ''' </summary>
    Dim selectitem As Integer
    Dim chengeItems As Boolean = False
    Dim DeleteItem As Boolean = False
    Private Sub frmoffset_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With no entries (none read yet: Nothing) the main window is left as it was.
        If st_kind Is Nothing OrElse st_kind.Length = 0 Then

        Else
            ' frmMain's code field and name combo are cleared and refilled from st_kind, so
            ' additions and deletions made here show up there.
            frmMain.txtStCode.Text = ""
            frmMain.cmbStName.Text = ""
            frmMain.cmbStName.Items.Clear()
            Dim i As Integer = 0
            For i = 0 To st_kind.Length - 1
                frmMain.cmbStName.Items.Add(st_kind(i).g_StudioName)
            Next
            Try
                ' A value of -1, from confirming with no row selected, falls back to the first
                ' entry.
                If selectitem > -1 Then
                    frmMain.txtStCode.Text = st_kind(selectitem).g_StudioCode
                    frmMain.cmbStName.Text = st_kind(selectitem).g_StudioName
                Else
                    selectitem = 0

                    frmMain.txtStCode.Text = st_kind(selectitem).g_StudioCode
                    frmMain.cmbStName.Text = st_kind(selectitem).g_StudioName
                End If
            Catch ex As Exception
                ' An index past the end lands here. For example, deleting row 2 of 3 leaves two
                ' entries with selectitem still 2, so st_kind(2) throws and entry 0 is used
                ' instead.
                selectitem = 0
                frmMain.txtStCode.Text = st_kind(selectitem).g_StudioCode
                frmMain.cmbStName.Text = st_kind(selectitem).g_StudioName
            End Try
            'パスの選定
            If st_kind(selectitem).g_StudioCode = "9701" Or st_kind(selectitem).g_StudioCode = "9702" Or st_kind(selectitem).g_StudioCode = "9707" Or st_kind(selectitem).g_StudioCode = "9711" Or st_kind(selectitem).g_StudioCode = "9712" Or _
                st_kind(selectitem).g_StudioCode = "9721" Or st_kind(selectitem).g_StudioCode = "9722" Or st_kind(selectitem).g_StudioCode = "9723" Or st_kind(selectitem).g_StudioCode = "9724" Then
                ' For the listed codes, the panel is shown and the barcode box is focused only
                ' when gInnerPassWd holds the expected value. Otherwise the panel is hidden and
                ' its barcode, label and panel texts are cleared.
                If gInnerPassWd = "<INNER_PASSWORD>" Then
                    gUseOffice = True
                    frmMain.pnl_inner.Visible = True

                    frmMain.txtBarcode.Focus()
                    frmMain.lblCode.Enabled = False
                    frmMain.MFA_TOKRKLabel1.Enabled = False

                Else
                    frmMain.pnl_inner.Visible = False
                    frmMain.txtBarcode.Text = ""
                    frmMain.MFA_TOKRKLabel1.Text = ""
                    frmMain.pnl_inner.Text = ""
                End If

            Else
                ' Any other code always hides the inner panel.
                frmMain.pnl_inner.Visible = False
            End If

        End If
    End Sub
    Private Sub frmoffset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sb As System.Text.StringBuilder
        ' The file is read whole only to test whether it has any content; parsing is left to
        ' read_csv. The file's byte length serves just as the builder's starting capacity.
        Dim sr As New System.IO.StreamReader(stsetFile, System.Text.Encoding.Default)
        Dim fi As New System.IO.FileInfo(stsetFile)

        sb = New System.Text.StringBuilder(CInt(fi.Length))
        While (sr.Peek <> -1)
            sb.Append(sr.ReadLine + vbCrLf)
        End While
        sr.Close()
        Dim temp As String = ""

        temp = sb.ToString

        ' For an empty file read_csv is skipped, so st_kind keeps its earlier value and the list
        ' boxes stay as designed.
        If temp = "" Then
        Else
            read_csv(stsetFile)
        End If

        If st_kind Is Nothing OrElse st_kind.Length = 0 Then
        
        Else
            ' Both lists are filled in st_kind order. The handlers below use
            ' ListBox1.SelectedIndex directly as an index into st_kind and into ListBox2.
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Dim i As Integer = 0
            For i = 0 To st_kind.Length - 1
                ListBox1.Items.Add(st_kind(i).g_StudioName)
                ListBox2.Items.Add(st_kind(i).g_StudioCode)                
            Next
        End If
    End Sub

    ''' <summary>
    ''' Closing runs FormClosing, which pushes the current entry back to frmMain.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItems.Count > 0 Then
            ' This relies on ListBox1 and st_kind having the same order and length.
            TextBox1.Text = st_kind(ListBox1.SelectedIndex).g_StudioCode
            TextBox2.Text = st_kind(ListBox1.SelectedIndex).g_StudioName
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' At least two entries are needed, so one always remains after a delete. Otherwise a
        ' message says one customer setting must be kept.
        If ListBox1.Items.Count > 1 Then
            Try
                Select Case MessageBox.Show("選択した項目を削除しますか？" _
                    , "注意", MessageBoxButtons.YesNo _
                    , MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    '「はい」が選択された時
                    Case Windows.Forms.DialogResult.Yes
                        If ListBox1.SelectedItems.Count > 0 Then
                            ' selectitem keeps the removed index, so after this it may point past
                            ' the end. FormClosing catches that case.
                            selectitem = ListBox1.SelectedIndex

                            ListBox1.Items.RemoveAt(selectitem)
                            ListBox2.Items.RemoveAt(selectitem)
                            TextBox1.Text = ""
                            TextBox2.Text = ""
                        End If
                    Case Windows.Forms.DialogResult.No
                        Exit Sub
                End Select
                ' st_kind is rebuilt from the list boxes. For example, with 3 entries and row 1
                ' removed, ReDim gives indexes 0..1, holding former rows 0 and 2. Answering Yes
                ' with no selection rebuilds the same contents.
                ReDim st_kind(ListBox1.Items.Count - 1)
                Dim i As Integer = 0
                For i = 0 To ListBox1.Items.Count - 1
                    st_kind(i).g_StudioName = ListBox1.Items(i)
                    st_kind(i).g_StudioCode = ListBox2.Items(i)
                Next
                ' This flag makes Button5 skip code validation and allows it to save with empty
                ' text boxes.
                DeleteItem = True

                ' The file is rewritten only if it already exists. It is overwritten with one
                ' "name,code" line per entry in code page 932.
                If (System.IO.File.Exists(stsetFile) = True) Then
                    Try
                        If st_kind.Length = 0 Then
                        Else
                            Dim strwo As New System.IO.StreamWriter(stsetFile, False, System.Text.Encoding.GetEncoding(932))
                            Dim temp As String = ""
                            For i = 0 To st_kind.Length - 1        '1単位毎
                                temp += st_kind(i).g_StudioName + "," + st_kind(i).g_StudioCode + vbCrLf

                            Next i
                            strwo.Write(temp)
                            strwo.Close()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            Catch ex As Exception

            End Try
        Else
            MessageBox.Show("最低1個のお客様設定は残す必要が有ります。")
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' Code validation runs only while no delete has happened since this form was opened.
        If DeleteItem = False Then
            '新規調製データ作成時//////////////////////////////////////
            If TextBox2.Text = "" Then
                MessageBox.Show("お客様名を入力して下さい。")
                Exit Sub
            End If
            If TextBox1.Text = "" Then
                MessageBox.Show("お客様用コードを入力して下さい。")
                setting_ok = False
                Exit Sub
            Else
                Dim stCode As String = TextBox1.Text
                Select Case stCode
                    ' These codes need gInnerPassWd. If it is not already set, frmPasswd is shown
                    ' modally and the value is checked again afterwards. A mismatch clears it,
                    ' turns gUseOffice off and exits without saving.
                    Case "9701", "9702", "9707", "9711", "9712", "9721", "9722", "9723", "9724"
                        gStCode = stCode
                        If gInnerPassWd = "<INNER_PASSWORD>" Then
                            gStCode = stCode
                            setting_ok = True
                            gUseOffice = True
                        Else
                            Dim f As New frmPasswd
                            f.ShowDialog()
                            If gInnerPassWd = "<INNER_PASSWORD>" Then
                                gStCode = stCode
                                setting_ok = True
                                gUseOffice = True
                            Else
                                MessageBox.Show("パスワードが違います。この得意先コードの使用はできません。")
                                gInnerPassWd = ""
                                gUseOffice = False
                                setting_ok = False
                                Exit Sub
                            End If

                        End If


                    Case Else
                        Dim sst As String
                        Dim w As String
                        sst = stCode : w = "-"
                        ' Codes of up to 4 characters must parse as an Integer. A longer code is
                        ' accepted if it has a '-' after its first character and the part before
                        ' the '-' is at most 4 characters once trimmed, or if it starts with "G",
                        ' which sets outsourcing. For example, "1234-5" passes, "12345-1" is
                        ' rejected.
                        If sst.Length > 4 Then 'セット時を考慮してDEL -位label表示
                            ''コードの先頭か末尾を判定する
                            Dim ichi As Integer = sst.IndexOf(w)
                            ' IndexOf returns 0 for a leading '-', so "-1234" falls to the "G"
                            ' test and is rejected.
                            If ichi > 0 Then
                                gStCode = stCode
                                sst = stCode.Substring(0, ichi)
                                sst = sst.Trim()
                                If sst.Length > 4 Then
                                    MessageBox.Show("コードは4桁以内です。確認して下さい。")
                                    Exit Sub
                                End If
                            Else
                                Dim G_Str As String = ""
                                G_Str = stCode.Substring(0, 1)
                                If G_Str = "G" Then
                                    gStCode = stCode
                                    outsourcing = True
                                Else
                                    MessageBox.Show("コードは4桁以内です。確認して下さい。")
                                    setting_ok = False
                                    Exit Sub
                                End If

                            End If
                        Else
                            Dim intStCode As Integer
                            Dim ok As Boolean = True
                            Try
                                ' For example, "12a" fails to parse and is rejected, while "0012"
                                ' is accepted.
                                intStCode = Integer.Parse(sst)
                            Catch ex As Exception
                                ok = False
                            End Try
                            If Not ok Then
                                MessageBox.Show("お客様用コードが異常です。")
                                setting_ok = False
                                Exit Sub
                            End If

                        End If
                End Select

            End If
        End If

        Dim CodeOk As Boolean = True
        '選択されていたところのコードを変える
        If TextBox2.Text = "" Or TextBox1.Text = "" Then
            If DeleteItem = False Then
                MessageBox.Show("お客様名及びお客様用コードを記入してください。")
                TextBox2.Focus()
                Exit Sub
            End If

        Else
            ' A selected row is edited in place. With no selection a new entry is appended, with
            ' no duplicate-name check here.
            selectitem = ListBox1.SelectedIndex
            If selectitem > -1 Then
                st_kind(selectitem).g_StudioCode = TextBox1.Text
                st_kind(selectitem).g_StudioName = TextBox2.Text
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                Dim i As Integer = 0
                For i = 0 To st_kind.Length - 1
                    ListBox1.Items.Add(st_kind(i).g_StudioName)
                    ListBox2.Items.Add(st_kind(i).g_StudioCode)
                Next
                chengeItems = True
            Else
                Dim Len As Integer = If(st_kind Is Nothing, 0, st_kind.Length)
                ' The upper bound becomes Len, so the array grows by one. For example, 3 entries
                ' become indexes 0..3 with the new entry at 3, and Nothing becomes a single
                ' element.
                ReDim Preserve st_kind(Len)
                st_kind(Len).g_StudioName = TextBox2.Text
                st_kind(Len).g_StudioCode = TextBox1.Text

                Dim i As Integer = 0
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                For i = 0 To st_kind.Length - 1
                    ListBox1.Items.Add(st_kind(i).g_StudioName)
                    ListBox2.Items.Add(st_kind(i).g_StudioCode)
                Next

            End If
        End If

        ' The file is saved only if it exists. read_csv then reloads st_kind from what was written
        ' before the form closes.
        If (System.IO.File.Exists(stsetFile) = True) Then
            If st_kind.Length = 0 Then
            Else
                Dim strwo As New System.IO.StreamWriter(stsetFile, False, System.Text.Encoding.GetEncoding(932))
                Dim temp As String = ""
                For i As Integer = 0 To st_kind.Length - 1        '1単位毎
                    temp += st_kind(i).g_StudioName + "," + st_kind(i).g_StudioCode + vbCrLf

                Next i
                strwo.Write(temp)
                strwo.Close()
            End If

            read_csv(stsetFile)
            chengeItems = False
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adding changes only st_kind and the lists. The file is written later by Button5 or by a
    ''' delete.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TextBox2.Text = "" Or TextBox1.Text = "" Then
            MessageBox.Show("お客様名及びお客様用コードを記入してください。")
            TextBox2.Focus()
            Exit Sub
        End If

        Try
            ' If st_kind is Nothing, .Length throws and the empty Catch skips the check, so the
            ' first entry is still added. Only exact name matches count as duplicates; codes may
            ' repeat.
            If st_kind.Length = 0 Then
            Else
                For n As Integer = 0 To st_kind.Length - 1
                    If st_kind(n).g_StudioName = TextBox2.Text Then
                        MessageBox.Show("既に同名のお客様名が登録されています。")
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Dim Len As Integer = If(st_kind Is Nothing, 0, st_kind.Length)
        ReDim Preserve st_kind(Len)
        st_kind(Len).g_StudioName = TextBox2.Text
        st_kind(Len).g_StudioCode = TextBox1.Text

        Dim i As Integer = 0
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        For i = 0 To st_kind.Length - 1
            ListBox1.Items.Add(st_kind(i).g_StudioName)
            ListBox2.Items.Add(st_kind(i).g_StudioCode)
        Next
        ' Selecting the new row raises SelectedIndexChanged, which refills the text boxes from it.
        ' A following Button5 then edits this entry in place.
        ListBox1.SelectedIndex = Len
    End Sub

End Class
