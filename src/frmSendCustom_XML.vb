' Lets the user send a custom XML text to a web service for one or more registered clients, each
' client identified by a MAC address. On load, the form fills the shared array CUS_LIST, from the
' shared globals or from the edited-custom XML file, and shows it in the grid. It then puts the
' custom XML to send into TextBox2. Button1 builds a delimited key string for each target MAC and
' hands it to Reg_data_Custum, which posts it and leaves the reply in ResponceWord. Button1 reads
' that reply right after each call. CheckBox1 switches the grid between single and multi-row
' selection, which decides which send path Button1 uses.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Text
Imports System.Net
Imports System.Data
Imports DALNOLOR.Global_Module


Public Class frmSendCustom_XML
    ''' <summary>
    ''' Holds one record of the edited-custom XML file. XmlSerializer maps its four public fields by
    ''' name, so renaming a field stops it from being read from existing files.
    ''' </summary>
    Public Class EditCustomClass
        Public cstm_MacAdress As String
        Public cstm_tokuisakiList As String
        Public cstm_CustumName As String
        Public cstm_GlobalIp As String
    End Class

    Private Sub frmSendCustom_XML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label4.Text = ""

        ' Nothing on this form works without a target client code, so an empty code skips straight
        ' to the warning at the end of the method.
        If TarCSTM_TokuiCode <> "" Then
            Label4.Text = TarCSTM_TokuiCode
            Dim CusRead_Flag As Boolean = True

            ' When CUS_LIST has never been allocated, reading Length throws, and the catch marks
            ' the in-memory list as unusable. An allocated but empty array leaves the flag True,
            ' so the file below is not read and the grid stays empty.
            Try
                If CUS_LIST.Length > 0 Then
                    TextBox1.Text = TarCSTM_MacAdress
                Else

                End If
            Catch ex As Exception
                CusRead_Flag = False
            End Try

            If CusRead_Flag = False Then

                If File.Exists(EditCustom_XML) Then
                    ' File exists.

                    Try
                        '編集済みファイルからデータ読込み
                        ' XmlSerializerオブジェクトを作成
                        '　オブジェクトの型を指定する
                        Dim serial As New XmlSerializer(GetType(EditCustomClass()))
                        ' 読み込むＸＭＬファイルを開く
                        Dim List() As EditCustomClass
                        ' UTF8Encoding(False) reads the file as UTF-8 and does not emit a
                        ' byte-order mark. Any failure to open or deserialize the file is
                        ' swallowed, which leaves CusRead_Flag False.
                        Using sr As New StreamReader(EditCustom_XML, New UTF8Encoding(False))
                            '　ＸＭＬファイルから読み込み、逆ｼﾘｱﾙ化する
                            List = DirectCast(serial.Deserialize(sr), EditCustomClass())
                        End Using

                        'まず必要データのカウント
                        Dim DataCnt As Integer = 0

                        If List.Length > 0 Then

                            ' A first pass only counts records with a MAC address, so CUS_LIST can
                            ' be sized exactly. In VB, a Nothing string compares equal to "", so
                            ' records missing the field are not counted. A Nothing record throws
                            ' inside the Try and is skipped.
                            For i As Integer = 0 To List.Length - 1
                                Try
                                    If List(i).cstm_MacAdress <> "" Then
                                        DataCnt = DataCnt + 1
                                    Else

                                    End If
                                Catch ex As Exception

                                End Try
                            Next

                            '領域設定
                            ReDim CUS_LIST(DataCnt - 1)

                            'データセット
                            Dim SetCnt As Integer = 0
                            ' The second pass applies the same test as the count pass, so SetCnt
                            ' never goes past DataCnt - 1. For example, with 3 records of which
                            ' the middle one has no MAC, DataCnt is 2, CUS_LIST gets indexes 0 and
                            ' 1, and records 0 and 2 fill them in order. When DataCnt is 0, ReDim
                            ' CUS_LIST(-1) gives an empty array.
                            For i As Integer = 0 To List.Length - 1
                                Try
                                    If List(i).cstm_MacAdress <> "" Then

                                        CUS_LIST(SetCnt).cstm_MacAdress = List(i).cstm_MacAdress
                                        CUS_LIST(SetCnt).cstm_tokuisakiList = List(i).cstm_tokuisakiList
                                        CUS_LIST(SetCnt).cstm_CustumName = List(i).cstm_CustumName
                                        CUS_LIST(SetCnt).cstm_GlobalIp = List(i).cstm_GlobalIp
                                        SetCnt = SetCnt + 1

                                    Else

                                    End If


                                Catch ex As Exception

                                End Try
                            Next
                            ' Success is flagged only when the file held at least one record. An
                            ' empty file still leads to the "no custom data" message below.
                            CusRead_Flag = True
                        End If
                    Catch ex As Exception

                    End Try
                Else

                End If
            Else
                'グローバル変数よりそのまま利用
            End If


            If CusRead_Flag = False Then
                MessageBox.Show("送信する得意先コードに対応するカスタムデータが有りません。")
                Exit Sub
            End If

            ' The grid is built from a DataTable whose four columns follow the CUS_LIST fields in
            ' order. Later code reads cells by column index (0 for MAC, 3 for global IP), so this
            ' order must be kept.
            If CUS_LIST.Length > 0 Then

                '行の高さを自動調節する
                DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

                Dim dt As New System.Data.DataTable
                'Columnの設定
                dt.Columns.Add(New DataColumn("MACアドレス"))
                dt.Columns.Add(New DataColumn("対象得意先"))
                dt.Columns.Add(New DataColumn("カスタム登録名"))
                dt.Columns.Add(New DataColumn("グローバルIP"))
                '内容設定

                Dim Index As Integer
                ' Index walks CUS_LIST while Index2 counts the rows actually added. Entries
                ' without a MAC leave no gaps in the table, because each new row goes to position
                ' Index2.
                Dim Index2 As Integer = 0
                Index = 0

                For Index = 0 To CUS_LIST.Length - 1

                    If CUS_LIST(Index).cstm_MacAdress <> "" Then
                        dt.Rows.Add()

                        dt.Rows(Index2).Item(0) = CUS_LIST(Index).cstm_MacAdress
                        dt.Rows(Index2).Item(1) = CUS_LIST(Index).cstm_tokuisakiList
                        dt.Rows(Index2).Item(2) = CUS_LIST(Index).cstm_CustumName
                        dt.Rows(Index2).Item(3) = CUS_LIST(Index).cstm_GlobalIp
                        Index2 = Index2 + 1
                    End If

                Next

                'DataGridViewにデータソースを軸としてデータバインド
                DataGridView1.DataSource = dt

                '表示項目の幅の指定
                DataGridView1.Columns(0).Width = 100
                ' The widths are set by column index, while the wrap settings below look columns
                ' up by their header text. Changing a header name above requires the same change
                ' here.
                DataGridView1.Columns(1).Width = 200
                DataGridView1.Columns(2).Width = 200
                DataGridView1.Columns(3).Width = 150

                DataGridView1.AllowUserToAddRows = False

                '文字列の折り返し設定
                DataGridView1.Columns("対象得意先").DefaultCellStyle.WrapMode = DataGridViewTriState.True
                DataGridView1.Columns("カスタム登録名").DefaultCellStyle.WrapMode = DataGridViewTriState.True

                ' 選択方法の設定
                DataGridView1.MultiSelect = False
                DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End If


            ' The custom XML read here is the text sent as the CustomSet part of the key. The user
            ' can still edit TextBox2 or replace its contents with Button2 before sending.
            If File.Exists(custum_xml) Then
                Dim sr As New StreamReader(custum_xml, System.Text.Encoding.GetEncoding("utf-8"))
                Dim readStr As String = sr.ReadToEnd()
                sr.Close()
                TextBox2.Text = readStr

            Else
                ' The default button is Button2 (No), so pressing Enter declines to browse for
                ' another file.
                Dim result As DialogResult = MessageBox.Show( _
                    "送信するカスタムXMLが有りません。" & vbCrLf & "別の場所を指定ますか？", _
                    "カスタムXMLが見つかりません", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button2)
                If (result = DialogResult.No) Then
                    Exit Sub
                ElseIf (result = DialogResult.Yes) Then

                    'タイトルを設定する
                    Me.OpenFileDialog1.Title = "XMLファイルを選択"

                    'はじめのファイル名を指定する
                    Me.OpenFileDialog1.FileName = "new_custom.xml"

                    '[ファイルの種類]に表示される選択肢を指定する
                    Me.OpenFileDialog1.Filter = _
                        "XMLファイル|*.xml"

                    'はじめに表示されるフォルダを指定する
                    Me.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)


                    If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                        'OKボタンがクリックされたとき、選択されたファイルを読み込む
                        Dim stFileName As String = OpenFileDialog1.FileName

                        Dim sr As New StreamReader(stFileName, System.Text.Encoding.GetEncoding("utf-8"))
                        Dim readStr As String = sr.ReadToEnd()
                        sr.Close()
                        TextBox2.Text = readStr
                    End If

                End If


            End If
        Else

            MessageBox.Show("指定する得意先コードが有りません。" & vbCrLf & "再度「お客様別商品情報取得」から処理する得意先を指定して下さい。")
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Sends TextBox2's XML either to every selected grid row (CheckBox1 checked) or to the MAC in
    ''' TextBox1. Each target gets its own POST.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim RegSendFlag As String = ""

        ' SEND_FLAG is reset before the confirmation form is shown modally, so it only becomes
        ' True if that form sets it. The result is sent as "1" or "0".
        SEND_FLAG = False

        '送信前確認フォームを表示
        Dim fc_frm As New frmCSTM_Massage
        fc_frm.ShowDialog()
        If SEND_FLAG = True Then RegSendFlag = "1" Else RegSendFlag = "0"

        'MACアドレス(最初の物）
        Dim macadoress As String = ""

        gVer = Application.ProductVersion

        '自分のホスト名を取得する 
        Dim hostName As String = System.Net.Dns.GetHostName() '端末名

        macadoress = TextBox1.Text

        Dim lacaladres As String = ""
        ' The loop overwrites lacaladres on each IPv4 entry, so the address sent is the last IPv4
        ' address the host lookup returns, or "" when there is none.
        Dim ipHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)
        Dim ip As System.Net.IPAddress
        For Each ip In ipHostEntry.AddressList
            If ip.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                lacaladres = ip.ToString()
            End If
        Next
        If CheckBox1.Checked = True Then
            '複数送信

            macadoress = ""

            ' Err has one slot per grid row, so even if every selected row fails, Cnt stays within
            ' bounds. Unused slots remain Nothing.
            Dim Err(DataGridView1.RowCount - 1) As String
            Dim Cnt As Integer = 0

            Dim hozonIP As String
            For Each row As DataGridViewRow In Me.DataGridView1.SelectedRows()

                ' Each selected row supplies its own MAC from column 0 and its global IP from
                ' column 3. An exception for one row is swallowed and processing moves on to the
                ' next row without recording an error.
                macadoress = CStr(DataGridView1.Item(0, row.Index).Value)
                'この辺でデータチェック
                hozonIP = ""
                Try

                    hozonIP = Convert.ToString(DataGridView1.Item(3, row.Index).Value) 'GlobalIP

                    hozonIP = hozonIP.Trim
                    ' Rows whose global IP is one of these three fixed addresses need an explicit
                    ' Yes before they are sent. Answering No skips the row, and it is not counted
                    ' as an error.
                    If hozonIP = "203.0.113.1" Or hozonIP = "203.0.113.2" Or hozonIP = "203.0.113.3" Then
                        '送信データチェック

                        '社内データ
                        Dim ans As DialogResult = _
                         MessageBox.Show("MacAdoress : " & macadoress & "は社内のカスタム設定です。" & vbCrLf & "書き換えてもいいですか？" & vbCrLf & "設定を上書きしますか？", _
                         "確認", _
                         MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Question, _
                         MessageBoxDefaultButton.Button2)
                        If ans = DialogResult.Yes Then
                            'データ更新処理
                            sendKey = "Ver" & "<-#->" & gVer & "<-##->" & "MacAddr" & "<-#->" & macadoress & "<-##->" & "LocalIP" & "<-#->" & lacaladres & "<-##->" & "CustomSet" & "<-#->" & TextBox2.Text & "<-##->" & "SendFlag" & "<-#->" & RegSendFlag

                            Reg_data_Custum(sendKey)
                            ' Reg_data_Custum clears ResponceWord and swallows network errors, so
                            ' a failed request leaves "". That empty reply fails the RESULT_INFO
                            ' test and is recorded as an error. A reply counts as success only if
                            ' it contains both substrings.
                            If ResponceWord.Contains("RESULT_INFO") Then
                                If ResponceWord.Contains("OK") = True Then

                                Else
                                    '送信失敗エラー
                                    Err(Cnt) = macadoress
                                    Cnt = Cnt + 1
                                End If
                            Else
                                '登録失敗エラー
                                Err(Cnt) = macadoress
                                Cnt = Cnt + 1
                            End If
                        Else
                            'データ更新はスキップ
                        End If

                    Else
                        'データ更新処理
                        sendKey = "Ver" & "<-#->" & gVer & "<-##->" & "MacAddr" & "<-#->" & macadoress & "<-##->" & "LocalIP" & "<-#->" & lacaladres & "<-##->" & "CustomSet" & "<-#->" & TextBox2.Text & "<-##->" & "SendFlag" & "<-#->" & RegSendFlag

                        Reg_data_Custum(sendKey)
                        If ResponceWord.Contains("RESULT_INFO") Then
                            If ResponceWord.Contains("OK") = True Then

                            Else
                                '送信失敗エラー
                                Err(Cnt) = macadoress
                                Cnt = Cnt + 1
                            End If
                        Else
                            '登録失敗エラー
                            Err(Cnt) = macadoress
                            Cnt = Cnt + 1
                        End If
                    End If
                    
                Catch ex As Exception

                End Try
            Next
            Dim ErrMess As String = ""
            For i As Integer = 0 To (DataGridView1.RowCount - 1)
                Try
                    ' VB's And evaluates both sides, but comparing Nothing with "" does not throw,
                    ' so empty slots are simply skipped. The error message lists one failed MAC
                    ' per line.
                    If Err(i) <> "" And Err(i) Is Nothing = False Then
                        ErrMess = ErrMess & "エラーMacAdress : " & Err(i) & vbCrLf
                    End If
                Catch ex As Exception

                End Try
            Next
            If ErrMess = "" Then
                MessageBox.Show("お客様専用商品の送信完了")
            Else
                MessageBox.Show("お客様専用商品の送信に失敗しました。" & vbCrLf & ErrMess & "再度設定をお願い致します。")
            End If
        Else
            '単数送信
            'データがセットされているか？
            '初期値をセット
            If TextBox1.Text <> "" Then macadoress = TextBox1.Text
            ' In single mode, the MAC comes only from TextBox1, which a grid click or the load
            ' step fills in. An empty box stops the send before any request is made.
            If macadoress <> "" Then
                'データ更新処理
                sendKey = "Ver" & "<-#->" & gVer & "<-##->" & "MacAddr" & "<-#->" & macadoress & "<-##->" & "LocalIP" & "<-#->" & lacaladres & "<-##->" & "CustomSet" & "<-#->" & TextBox2.Text & "<-##->" & "SendFlag" & "<-#->" & RegSendFlag

                Reg_data_Custum(sendKey)
                If ResponceWord.Contains("RESULT_INFO") Then
                    If ResponceWord.Contains("OK") = True Then
                        MessageBox.Show("お客様専用商品の送信完了")
                    Else
                        '送信失敗エラー
                        MessageBox.Show("お客様専用商品の送信に失敗しました。")
                        Exit Sub
                    End If
                Else
                    '登録失敗エラー
                    MessageBox.Show("お客様専用商品の送信に失敗しました。")
                    Exit Sub
                End If
            Else
                MessageBox.Show("MACアドレスが設定されていません。")
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Posts data to the custom-info endpoint and stores the reply text in UserCustomXML.
    ''' UserCustomXML is cleared first, so any failure leaves it as "".
    ''' </summary>
    Private Sub Get_data_Custum(ByVal data As String)
        UserCustomXML = ""

        '文字コードを指定する
        Dim enc As System.Text.Encoding = _
            System.Text.Encoding.GetEncoding("UTF-8")
        Try
            'POSTデータを文字列として取得
            '文字列は、必ずUrlEncodeすること
            'UrlEncode()は、内部でUTF-8エンコードを行っている

            Dim postDataStr As String = _
                "data=" & System.Web.HttpUtility.UrlEncode(data, enc)

            'バイト型配列に変換
            Dim postData As Byte() = _
                System.Text.Encoding.ASCII.GetBytes(postDataStr)

            ' WebRequestオブジェクトの作成
            Dim webreq As System.Net.WebRequest = _
                System.Net.WebRequest.Create( _
                 My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/WinPCLCustomInfo")
            'Method属性を指定（必須）
            webreq.Method = "POST"
            'ContentType属性を指定（必須）
            'ただし、ファイルアップロードのときは「multipart/form-data」を指定する必要がある
            webreq.ContentType = "application/x-www-form-urlencoded"
            'ContentLength属性を指定（任意）
            'サイズが分からないときは指定しなくてもよい。その場合、chunked転送となる。
            webreq.ContentLength = postData.Length
            ' タイムアウトを５秒に設定
            webreq.Timeout = 5000

            ' Request に書き込む
            Using reqStream As System.IO.Stream = webreq.GetRequestStream()
                ' UrlEncode output is plain ASCII, so converting it with ASCII.GetBytes loses
                ' nothing, and ContentLength matches the byte count written here. The 5000 ms
                ' timeout covers getting the request stream and the response.
                reqStream.Write(postData, 0, postData.Length)
            End Using
            'サーバーからの応答を受信するためのWebResponseオブジェクトの作成
            Using webres As System.Net.WebResponse = webreq.GetResponse()
                '応答データを受信するためのストリームを取得
                Dim resStream As System.IO.Stream = webres.GetResponseStream()
                '文字コードを指定して受信
                Using re As System.IO.StreamReader = New System.IO.StreamReader(resStream, enc)
                    UserCustomXML = re.ReadToEnd()
                End Using
            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Works like Get_data_Custum but posts to the registration endpoint and leaves the reply in
    ''' ResponceWord. Button1 reads ResponceWord right after each call, so each send's result
    ''' replaces the previous one.
    ''' </summary>
    Private Sub Reg_data_Custum(ByVal data As String)
        ResponceWord = ""
        Dim enc As System.Text.Encoding = _
            System.Text.Encoding.GetEncoding("UTF-8")
        Try
            'POSTデータを文字列として取得
            '文字列は、必ずUrlEncodeすること
            'UrlEncode()は、内部でUTF-8エンコードを行っている

            Dim postDataStr As String = _
                "data=" & System.Web.HttpUtility.UrlEncode(data, enc)

            'バイト型配列に変換
            Dim postData As Byte() = _
                System.Text.Encoding.ASCII.GetBytes(postDataStr)

            ' WebRequestオブジェクトの作成
            Dim webreq As System.Net.WebRequest = _
                System.Net.WebRequest.Create( _
                 My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/WinPCLCustomRegist")
            'Method属性を指定（必須）
            webreq.Method = "POST"
            'ContentType属性を指定（必須）
            'ただし、ファイルアップロードのときは「multipart/form-data」を指定する必要がある
            webreq.ContentType = "application/x-www-form-urlencoded"
            'ContentLength属性を指定（任意）
            'サイズが分からないときは指定しなくてもよい。その場合、chunked転送となる。
            webreq.ContentLength = postData.Length
            ' タイムアウトを５秒に設定
            webreq.Timeout = 5000

            ' Request に書き込む
            Using reqStream As System.IO.Stream = webreq.GetRequestStream()
                reqStream.Write(postData, 0, postData.Length)
            End Using
            'サーバーからの応答を受信するためのWebResponseオブジェクトの作成
            Using webres As System.Net.WebResponse = webreq.GetResponse()
                '応答データを受信するためのストリームを取得
                Dim resStream As System.IO.Stream = webres.GetResponseStream()
                '文字コードを指定して受信
                Using re As System.IO.StreamReader = New System.IO.StreamReader(resStream, enc)

                    ' Only this line sets ResponceWord to a non-empty value. Any exception before
                    ' it, such as a timeout or an HTTP error status, leaves ResponceWord as "".
                    ResponceWord = re.ReadToEnd()
                End Using
            End Using


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the XML in TextBox2 with the contents of a file the user picks, read as UTF-8. The
    ''' dialog starts in the folder of the running executable.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        'タイトルを設定する
        Me.OpenFileDialog1.Title = "XMLファイルを選択"

        'はじめのファイル名を指定する
        Me.OpenFileDialog1.FileName = "new_custom.xml"

        '[ファイルの種類]に表示される選択肢を指定する
        Me.OpenFileDialog1.Filter = _
            "XMLファイル|*.xml"

        'はじめに表示されるフォルダを指定する
        Me.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)


        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            'OKボタンがクリックされたとき、選択されたファイルを読み込む
            Dim stFileName As String = OpenFileDialog1.FileName

            Dim sr As New StreamReader(stFileName, System.Text.Encoding.GetEncoding("utf-8"))
            Dim readStr As String = sr.ReadToEnd()
            sr.Close()
            TextBox2.Text = readStr
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' A RowIndex of -1 means the header row was clicked. Without this check, the Item lookup
        ' below would fail.
        If e.RowIndex = -1 Then Exit Sub 'ヘッダークリック時は何もしない

        ' Copying the clicked row's MAC into TextBox1 selects the target for single-mode sends in
        ' Button1.
        TextBox1.Text = CStr(DataGridView1.Item(0, e.RowIndex).Value)

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Multi-send in Button1 loops over SelectedRows, so allowing several selected rows only
        ' matters while CheckBox1 is checked.
        If CheckBox1.Checked = True Then
            DataGridView1.MultiSelect = True
        Else

            DataGridView1.MultiSelect = False
        End If
    End Sub
End Class
