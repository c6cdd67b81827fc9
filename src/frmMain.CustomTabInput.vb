' Event handlers and helpers for the custom product-entry tab of the main form. Selecting a
' minibook name looks up its row in the order_set_custom dataset, moves the matching binding
' source, and exposes at most one linked cover option as a checkbox; ticking that checkbox copies
' the option's code into CSTM_txtminioption. Page selection and page-count entries fill companion
' text boxes. The drive, directory and file list boxes stay in step through their Path properties
' and the shared gTarDir field. A folder dropped on CSTM_ListBox1 is checked for writability by
' creating PrintReport.txt, and its visible file names are listed.
Imports System.IO
Imports System.Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the parent-name dropdown list once the pointer leaves its panel.
    ''' </summary>
    Private Sub pnlPrntBody_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPrntBody.MouseLeave

        lstPrntMain.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the school dropdown list once the pointer leaves its panel, like the parent panel
    ''' handler above.
    ''' </summary>
    Private Sub pnlSchool_Body_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSchool_Body.MouseLeave

        lst_Sclool.Visible = False
    End Sub


    ''' <summary>
    ''' 商品登録時のシート種正コード取得
    ''' </summary>
    Private Sub getMencherCode(ByVal MN As String)

        ' MenCode is cleared first, so a name that matches none of the keywords leaves it empty.
        ' The tests run in order and the first keyword found wins: a name containing both 光沢 and
        ' ラスタ gets "11".
        MenCode = ""

        MN = MN.Trim

        If (MN.Contains("光沢")) Then
            MenCode = "11"
        ElseIf (MN.Contains("ラスタ")) Then
            MenCode = "14"
        ElseIf (MN.Contains("微粒面")) Then
            MenCode = "14"
        ElseIf (MN.Contains("メタリック")) Then
            MenCode = "L"
        ElseIf (MN.Contains("キャンバス")) Then
            MenCode = "L"
        End If

    End Sub

    '商品登録時のサイズ寸法取得
    Private Sub get_hinsyu2(ByVal codes As String)
        ' compCode_Surface becomes True only on the success path at the end, so any early failure
        ' leaves it False.
        compCode_Surface = False

        Dim Code As String = codes.Trim
        Dim ss As String = ""
        Dim Dm As String = ","

        Dim index As Integer = 0
        Dim row_max As Integer = 0

        '★②の処理でエラー含有・添加物検査など空のコンボボックス項目を選択した場合、
        '各変数が空になりますので、その場合は「入力の不備」と判定します。

        Try

            ' Splits "hinsyu,size,surface" into three fields. For "R2_Ma14B1,A1,7": the first
            ' comma is at 9, so hinsyuC = "R2_Ma14B1" and ss = "A1,7". The next comma is at 2, so
            ' sizeC = "A1" and mensituC = Substring(3, 1) = "7".
            If Code <> "" Then

                '------------------------------------------------------------------------------
                '「hinsyuC=R2_Ma14B1,A1,7」から「,」固定のレコードを抜き出して変数に格納する
                '★firstComma
                '------------------------------------------------------------------------------
                index = Code.IndexOf(Dm)

                ' A leading comma (index 0) gives an empty hinsyuC. With no comma at all, IndexOf
                ' returns -1 and Substring(0, -1) throws, so control goes to the Catch.
                If index <> 0 Then
                    hinsyuC = Code.Substring(0, index)
                Else
                    hinsyuC = ""
                End If
                row_max = Code.Length()

                '------------------------------------------------------------------------------
                '2回目の「,」の位置を取得し変数に格納する
                '★secondComma
                '------------------------------------------------------------------------------

                ss = Code.Substring(index + 1, row_max - index - 1)

                index = ss.IndexOf(Dm)

                ' With only one comma, as in "A,B", ss = "B" has no further comma, and this
                ' Substring throws as well.
                If index <> 0 Then
                    sizeC = ss.Substring(0, index)
                Else
                    sizeC = ""
                End If
                row_max = ss.Length()

                '------------------------------------------------------------------------------
                '3回目の「,」の位置を取得し変数に格納する
                '★thirdComma
                '------------------------------------------------------------------------------

                mensituC = ss.Substring(index + 1, row_max - (index + 1))

            Else
                hinsyuC = ""
                sizeC = ""
                mensituC = ""
            End If

            ' All three fields must be non-empty for the code to count as complete. Empty
            ' combo-box selections therefore end up here as incomplete input.
            If (hinsyuC <> "" And sizeC <> "" And mensituC <> "") Then
                compCode_Surface = True
            End If

        Catch ex As Exception
            ' Only hinsyuC and sizeC are cleared here; mensituC keeps whatever value it had before
            ' the call.
            hinsyuC = ""
            sizeC = ""
        End Try


    End Sub

    ''' <summary>
    ''' Fires when CSTM_ComboBox1_SelectedIndexChanged sets Checked, as well as when the user ticks
    ''' the box. The option is looked up by the checkbox's current text, so that text must be set
    ''' before Checked becomes True.
    ''' </summary>
    Private Sub CSTM_CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_CheckBox1.CheckedChanged
        If CSTM_CheckBox1.Checked = True Then
            CSTM_txtminioption.Text = ""
            Dim sType As String = ""

            sType = CSTM_CheckBox1.Text

            Dim foundRows() As order_set_custom.tb_optionRow

            ' Single quotes are doubled so the name cannot break the DataTable filter string. Rows
            ' are sorted by id, so foundRows(0) is the lowest id with that name.
            foundRows = CType(Order_set_custom.tb_option.Select("name = '" & sType.Replace("'", "''") & "'", "id"), order_set_custom.tb_optionRow())
            If foundRows.Length <> 0 Then
                Try
                    CSTM_txtminioption.Text = foundRows(0).code
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try
            Else

                CSTM_txtminioption.Text = ""

            End If

        Else

            CSTM_txtminioption.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Click, not CheckedChanged, so only user clicks toggle the surface combo; code that sets
    ''' Checked leaves it alone.
    ''' </summary>
    Private Sub CSTM_CheckBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_CheckBox12.Click
        If CSTM_CheckBox12.Checked = True Then
            CSTM_ComboBox18.Enabled = True

        Else
            CSTM_ComboBox18.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the cover-option combo, which CSTM_ComboBox1_SelectedIndexChanged and
    ''' CSTM_IdTextBox1_TextChanged also enable or disable directly.
    ''' </summary>
    Private Sub CSTM_CheckBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_CheckBox13.Click

        If CSTM_CheckBox13.Checked = True Then
            CSTM_ComboBox19.Enabled = True
        Else
            CSTM_ComboBox19.Enabled = False
        End If

    End Sub

    Private Sub CSTM_ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_ComboBox1.SelectedIndexChanged

        Dim sType As String = ""

        sType = CSTM_ComboBox1.Text

        Dim foundRows() As order_set_custom.tb_minibookRow

        ' Finds the minibook by its displayed name; the first row by id is used to reposition
        ' Tb_minibookBindingSource, so the bound sample fields follow the selection.
        foundRows = CType(Order_set_custom.tb_minibook.Select("name = '" & sType.Replace("'", "''") & "'", "id"), order_set_custom.tb_minibookRow())
        If foundRows.Length <> 0 Then
            Try
                Try
                    Dim n As Integer = 0
                    n = Tb_minibookBindingSource.Find("id", foundRows(0).id)
                    Tb_minibookBindingSource.Position = n
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try

            Catch ex As Exception
                lstInfo.Items.Add(ex.Message)
            End Try

        End If

        '------------------------------------------------------------------------------
        '商品登録の場合
        'ミニブックサンプル欄の値がNo.0ではない場合、表紙オプションを活性化する
        '表紙オプション欄に該当項目が存在する場合、ラジオボタンを表示する
        '------------------------------------------------------------------------------

        If CSTM_Code_sampleTextBox1.Text <> "" Then
            ' Cover-option controls are enabled only when the bound sample text box has a value.
            ' This repeats the check in CSTM_IdTextBox1_TextChanged.
            CSTM_CheckBox13.Enabled = True
            CSTM_Label45.Enabled = True
            CSTM_ComboBox19.Enabled = True
        Else
            CSTM_CheckBox13.Enabled = False
            CSTM_Label45.Enabled = False
            CSTM_ComboBox19.Enabled = False
        End If

        ' Starts as an empty array, so the Length test below also works when no minibook row was
        ' found.
        Dim foundRows2() As order_set_custom.tb_minibook_option_linkRow = New order_set_custom.tb_minibook_option_linkRow() {}
        If foundRows.Length <> 0 Then foundRows2 = Order_set_custom.tb_minibook_option_link.Select("minibook_id = " & foundRows(0).id, "id")

        If foundRows2.Length <> 0 Then
            Dim strName As String = ""
            Dim n As Integer
            ' Only the first link row by id is shown, so a minibook with several linked options
            ' still exposes a single checkbox.
            n = CInt(foundRows2(0).option_id)

            Dim Rows As DALNOLOR.order_set_custom.tb_optionRow
            Rows = Order_set_custom.tb_option.FindByid(CStr(n))
            If Rows IsNot Nothing Then
                strName = Rows.name
                CSTM_CheckBox1.Visible = True
                ' Checked is reset to False before the text changes, which clears
                ' CSTM_txtminioption through the CheckedChanged handler. The later Checked = True
                ' then looks up the code under the new name.
                CSTM_CheckBox1.Checked = False
                CSTM_CheckBox1.Text = strName
                ' Names containing フィーリングス get the option pre-ticked; all others start unticked.
                If (CSTM_ComboBox1.Text).Contains("フィーリングス") Then
                    CSTM_CheckBox1.Checked = True
                Else
                    CSTM_CheckBox1.Checked = False
                End If
            Else
                CSTM_CheckBox1.Visible = False
                CSTM_CheckBox1.Text = ""
            End If
        Else
            CSTM_CheckBox1.Visible = False
        End If

    End Sub

    Private Sub CSTM_ComboBox23_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_ComboBox23.SelectedIndexChanged

        Dim stxt As String = ""
        stxt = CSTM_ComboBox23.Text
        Dim foundRows() As order_set_custom.tb_pageRow

        ' Looks up the page row by name. TextBox5 receives its id and TextBox6 its code. The
        ' binding source is then found by the id text just written, so the two must agree.
        foundRows = CType(Order_set_custom.tb_page.Select("name = '" & stxt.Replace("'", "''") & "'", "id"), order_set_custom.tb_pageRow())
        If foundRows.Length <> 0 Then
            Try
                CSTM_TextBox5.Text = ""
                CSTM_TextBox5.Text = foundRows(0).id

                CSTM_TextBox6.Text = ""
                CSTM_TextBox6.Text = foundRows(0).code

                Dim n As Integer = 0
                n = Tb_pageBindingSource.Find("id", CSTM_TextBox5.Text)
                Tb_pageBindingSource.Position = n
            Catch ex As Exception
                lstInfo.Items.Add(ex.Message)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Runs on every text change, including an emptied box. Anything that fails Int32.Parse shows
    ''' the input-error message.
    ''' </summary>
    Private Sub CSTM_ComboBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_ComboBox4.TextChanged
        Dim bln As Boolean
        Dim s1 As String = ""
        Dim s2 As Integer = 0

        s1 = CSTM_ComboBox4.Text
        Try
            bln = True
            s2 = Int32.Parse(s1)

            CSTM_TextBox8.Text = ""

            ' TextBox8 shows one less than the entered count: "5" gives "4". Values of 1 or less
            ' leave it empty, because it was cleared just above.
            If s2 > 1 Then

                s2 -= 1

                CSTM_TextBox8.Text = s2.ToString()
            End If
        Catch ex As Exception
            bln = False
        End Try

        If bln = False Then
            MessageBox.Show("入力内容に不備があります。" & vbCrLf & _
            "再度ご入力お願いいたします。")
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as CSTM_ComboBox4_TextChanged, writing to CSTM_TextBox4. Here the message
    ''' is shown from inside the Catch.
    ''' </summary>
    Private Sub CSTM_ComboBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_ComboBox5.TextChanged
        Dim bln As Boolean
        Dim s1 As String = ""
        Dim s2 As Integer = 0

        s1 = CSTM_ComboBox5.Text
        Try
            bln = True
            s2 = Int32.Parse(s1)

            CSTM_TextBox4.Text = ""

            If s2 > 1 Then

                s2 -= 1

                CSTM_TextBox4.Text = s2.ToString()

            End If
        Catch ex As Exception
            bln = False
            MessageBox.Show("入力内容に不備があります。" & vbCrLf & _
            "再度ご入力お願いいたします。")
        End Try

    End Sub

    ''' <summary>
    ''' DirList(DirListIndex) is the folder currently selected in the directory list. The file list,
    ''' path text box and gTarDir are all updated from it, so they point at the same folder.
    ''' </summary>
    Private Sub CSTM_DirListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_DirListBox1.SelectedIndexChanged
        'フォルダごとに内容表示
        CSTM_FileListBox1.Path = CSTM_DirListBox1.DirList(CSTM_DirListBox1.DirListIndex)
        CSTM_TextBox1.Text = CSTM_FileListBox1.Path
        gTarDir = CSTM_TextBox1.Text

        ToolStripStatusLabel1.Text = ""
        Me.Update()
    End Sub

    ''' <summary>
    ''' Moving the directory list to the new drive in turn raises its own path change. If this
    ''' fails, only error 68 produces the drive-not-ready message; other errors are ignored
    ''' silently.
    ''' </summary>
    Private Sub CSTM_DriveListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_DriveListBox1.SelectedIndexChanged
        'Path プロパティにDrive の値を設定
        Try
            CSTM_DirListBox1.Path = CSTM_DriveListBox1.Drive
            ToolStripStatusLabel1.Text = ""
            Me.Update()

        Catch ex As System.Exception
            If Err.Number = 68 Then
                MessageBox.Show("ドライブの準備が出来ていません。")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the bound series id changes, for example after the binding source moves. The
    ''' surface option is enabled only when a series sample code is present.
    ''' </summary>
    Private Sub CSTM_IdTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_IdTextBox.TextChanged
        '------------------------------------------------------------------------------
        '商品登録の場合
        'シリーズサンプル欄の値がNo.0ではない場合、表面光沢ラスタオプションを活性化する
        '------------------------------------------------------------------------------
        If (CSTM_Code_sampleTextBox.Text) <> "" Then
            CSTM_CheckBox12.Enabled = True
            CSTM_Label27.Enabled = True
            CSTM_ComboBox18.Enabled = True
        Else
            CSTM_CheckBox12.Enabled = False
            CSTM_Label27.Enabled = False
            CSTM_ComboBox18.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the cover-option enabling in CSTM_ComboBox1_SelectedIndexChanged, but triggered by
    ''' the bound minibook id changing.
    ''' </summary>
    Private Sub CSTM_IdTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_IdTextBox1.TextChanged

        '------------------------------------------------------------------------------
        '商品登録の場合
        'ミニブックサンプル欄の値がNo.0ではない場合、表紙オプションを活性化する
        '表紙オプション欄に該当項目が存在する場合、ラジオボタンを表示する
        '------------------------------------------------------------------------------
        If (CSTM_Code_sampleTextBox1.Text) <> "" Then
            CSTM_CheckBox13.Enabled = True
            CSTM_Label45.Enabled = True

            CSTM_ComboBox19.Enabled = True
        Else
            CSTM_CheckBox13.Enabled = False
            CSTM_Label45.Enabled = False
            CSTM_ComboBox19.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Resets the list's look, which the placeholder text may have changed. Only the first dropped
    ''' path is used; any further paths are ignored.
    ''' </summary>
    Private Sub CSTM_ListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CSTM_ListBox1.DragDrop
        CSTM_ListBox1.Font = New Font("MS UI Gothic", 10, FontStyle.Regular)
        CSTM_ListBox1.BackColor = Color.White
        CSTM_ListBox1.ForeColor = Color.Black

        Dim sAryPath() As String
        sAryPath = e.Data.GetData(DataFormats.FileDrop, False)
        Dim setPath As String = ""
        setPath = sAryPath(0) '(ファイルはConvFormat　フォルダはFarData）

        'ドロップされたオブジェクトは何であるかを調べる。（ファイルかフォルダか）
        Dim at As FileAttributes = System.IO.File.GetAttributes(setPath)
        'ディレクトリの場合
        If (at And System.IO.FileAttributes.Directory) = System.IO.FileAttributes.Directory Then

            ' The files are listed before the write and inside the Try, so an error from GetFiles
            ' is caught by the handler below.
            Dim sArr() As String
            Try
                sArr = IO.Directory.GetFiles(sAryPath(0), "*", System.IO.SearchOption.AllDirectories)
                ' An empty PrintReport.txt is written in Shift_JIS (code page 932) into the
                ' dropped folder, replacing any existing file. A failure here is treated as a
                ' read-only or unwritable location.
                Dim strPrntLst As String = sAryPath(0) & "\PrintReport.txt"
                printL = ""
                If File.Exists(strPrntLst) = True Then
                    File.Delete(strPrntLst)
                End If

                Dim sjisEnc As Encoding = Encoding.GetEncoding(932)
                Dim Wtf As New StreamWriter(strPrntLst, False, sjisEnc)

                Wtf.Write(printL)
                Wtf.Close()

            Catch ex As Exception
                ' On failure the placeholder lines are put back, and the handler exits before
                ' anything is listed.
                MsgBox("書き込みが出来ないメディアやディレクトリです。" & Chr(13) & "書き込みが可能なハードディスクなどにコピーしてから操作を続行してください。", vbInformation, "注意")
                Me.CSTM_ListBox1.Items.Add("ここにフォルダを")
                Me.CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
                Me.CSTM_ListBox1.Items.Add("してください。")
                Me.Refresh()

                Exit Sub
            End Try

            ' CSTM_ListBox2 keeps the full paths from all subfolders, while CSTM_ListBox1 shows
            ' only file names, so entries are not matched one to one once hidden files are
            ' skipped.
            Me.CSTM_ListBox2.Items.AddRange(sArr)

            Dim i As Integer = 0
            Dim Wfin As String = ""

            If Me.CSTM_ListBox2.Items.Count = 0 Then

            Else

                For i = 0 To Me.CSTM_ListBox2.Items.Count - 1

                    ' Not binds tighter than And, so this is nonzero, and therefore True, only
                    ' when the Hidden bit is clear; hidden files are skipped.
                    If (Not IO.File.GetAttributes(CStr(CSTM_ListBox2.Items.Item(i))) And FileAttributes.Hidden) Then

                        Wfin = CStr(Me.CSTM_ListBox2.Items.Item(i))
                        Wfin = Path.GetFileName(Wfin)
                        CSTM_ListBox1.Items.Add(Wfin)
                    End If
                Next

            End If

            Me.Refresh()

            Dim gTars As String = ""

            If Me.CSTM_ListBox2.Items.Count = 0 Then
            Else
                '---------------------------------
                '"D529421.OUT"を入力バーに表示
                '---------------------------------
                gTars = setPath
                ' The dropped folder becomes the target everywhere: text box, drive list,
                ' directory list, file list and gTarDir. These are only set when at least one file
                ' was found.
                CSTM_TextBox1.Text = gTars
                CSTM_DriveListBox1.Drive = gTars
                CSTM_DirListBox1.Path = gTars
                CSTM_FileListBox1.Path = CSTM_DirListBox1.Path
                gTarDir = gTars

            End If
            Me.Refresh()
        Else

            ' Dropping a file rather than a folder restores the placeholder lines and exits.
            MsgBox("ドラッグ＆ドロップ出来るのはフォルダのみです。", vbInformation, "注意")
            Me.CSTM_ListBox1.Items.Add("ここにフォルダを")
            Me.CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
            Me.CSTM_ListBox1.Items.Add("してください。")
            Me.Refresh()
            Exit Sub

        End If
    End Sub

    Private Sub CSTM_ListBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CSTM_ListBox1.DragEnter

        '２回目以降のフォルダをドロップ時に既存のリストを空にする
        If Me.CSTM_ListBox1.Items.Count <> 0 Then
            CSTM_ListBox1.Items.Clear()
            CSTM_ListBox2.Items.Clear()

        End If
        ' Only file-drop data is accepted; any other drag shows the no-drop cursor, and DragDrop
        ' is not raised.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then _
         e.Effect = DragDropEffects.Copy _
        Else e.Effect = DragDropEffects.None
    End Sub

End Class
