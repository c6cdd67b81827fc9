Option Explicit On

Imports Dart.PowerTCP.Ftp
Imports Dart.PowerTCP.SecureFtp
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class frmEditCustum
#Region "クラス定義"
    'カスタム　新　ＸＭＬ　クラス定義
    Public Class EditCustomClass
        ''' <summary>
        ''' XmlSerializer writes each of these four public fields as a child element with the same
        ''' name. FormClosed copies only these four fields from CUS_LIST, so the reserved and
        ''' timestamp values parsed in GetData_Custom do not reach the saved file.
        ''' </summary>
        Public cstm_MacAdress As String 'MacAddress
        Public cstm_tokuisakiList As String '得意先コード
        Public cstm_CustumName As String 'カスタム名
        Public cstm_GlobalIp As String 'グローバルＩＰ
    End Class
#End Region

#Region "変数定義"
    ''' <summary>
    ''' Rebuilt on every close of the form from the CUS_LIST entries that have a MAC address. It is
    ''' the array handed to XmlSerializer, so its length equals that count and may be zero.
    ''' </summary>
    Public EditC() As EditCustomClass  'カスタム 新ＸＭＬ展開バッファー
#End Region

    ''' <summary>
    ''' Posts the key to the custom-info endpoint under LabWebUrl and leaves the whole response body
    ''' in UserCustomXML. The global is cleared first, so after any failure it stays empty, and
    ''' Button1_Click_1 treats that the same as "no settings found".
    ''' </summary>
    Private Sub Get_data_Custum(ByVal data As String)
        'UTF8に変換されたカスタム情報を取得する
        UserCustomXML = ""
        'エンコード取得
        Dim utf8Enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
        ' The value is URL-encoded as UTF-8 before the bytes are taken, so the body is plain ASCII
        ' and ASCII.GetBytes loses nothing. Any exception from creating the request, the 5000 ms
        ' timeout or reading the reply is caught below and only shown in a message box.
        Try
            'POSTするデータを作成
            '文字列をエンコードする
            Dim postData As String = "data=" + System.Web.HttpUtility.UrlEncode(data, utf8Enc)
            'なんか解らないけど必要なバイト配列に変換

            Dim byteData As Byte() = System.Text.Encoding.ASCII.GetBytes(postData)

            'HttpWebRequestの作成

            Dim objWebReq As System.Net.WebRequest = System.Net.WebRequest.Create(My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/WinPCLCustomInfo")
            'メソッドにPOSTを指定
            objWebReq.Method = "POST"
            'ポストするデータがフォーム形式であることをサーバーに伝える
            objWebReq.ContentType = "application/x-www-form-urlencoded"
            'ポストするデータの長さを指定
            'これは必ず指定しなければならない
            objWebReq.ContentLength = byteData.Length
            'TimeOut指定
            objWebReq.Timeout = 5000

            '要求ストリームを取得し、データを書き込む
            Using reqStream As System.IO.Stream = objWebReq.GetRequestStream()
                ' The number of bytes written must equal the ContentLength set above, or the
                ' request fails before it is sent.
                reqStream.Write(byteData, 0, byteData.Length)
                reqStream.Close()
            End Using

            '応答の取得
            Using objWebRes As System.Net.WebResponse = objWebReq.GetResponse()
                Dim resStream As System.IO.Stream = objWebRes.GetResponseStream()
                ' The reply is decoded as UTF-8 and read in full, so UserCustomXML holds the raw
                ' text, markers included, for GetData_Custom to cut apart.
                Using sr As System.IO.StreamReader = New System.IO.StreamReader(resStream, utf8Enc)
                    'レスポンスの読み取り

                    UserCustomXML = sr.ReadToEnd()
                    sr.Close()
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("サーバーとの通信に失敗しました。" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same request pattern as Get_data_Custum but calls the custom-get endpoint and
    ''' stores the reply in UserCustomXMLDeteal. GetData_Custom calls it with a key carrying MacAddr
    ''' and CustomSetType instead of Code.
    ''' </summary>
    Private Sub Get_data_Detail(ByVal data As String)
        'UTF8に変換されたカスタム情報を取得する
        UserCustomXMLDeteal = ""
        'エンコード取得
        Dim utf8Enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
        ' On failure only a message is shown and UserCustomXMLDeteal stays empty, so the caller
        ' then shows its own "no setting" message as a second box.
        Try
            'POSTするデータを作成
            '文字列をエンコードする
            Dim postData As String = "data=" + System.Web.HttpUtility.UrlEncode(data, utf8Enc)
            'なんか解らないけど必要なバイト配列に変換

            Dim byteData As Byte() = System.Text.Encoding.ASCII.GetBytes(postData)

            'HttpWebRequestの作成
            Dim objWebReq As System.Net.WebRequest = System.Net.WebRequest.Create(My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/WinPCLCustomGet")
            'メソッドにPOSTを指定
            objWebReq.Method = "POST"
            'ポストするデータがフォーム形式であることをサーバーに伝える
            objWebReq.ContentType = "application/x-www-form-urlencoded"
            'ポストするデータの長さを指定
            'これは必ず指定しなければならない
            objWebReq.ContentLength = byteData.Length
            'TimeOut指定
            objWebReq.Timeout = 5000

            '要求ストリームを取得し、データを書き込む
            Using reqStream As System.IO.Stream = objWebReq.GetRequestStream()
                reqStream.Write(byteData, 0, byteData.Length)
                reqStream.Close()
            End Using

            '応答の取得
            Using objWebRes As System.Net.WebResponse = objWebReq.GetResponse()
                Dim resStream As System.IO.Stream = objWebRes.GetResponseStream()
                Using sr As System.IO.StreamReader = New System.IO.StreamReader(resStream, utf8Enc)
                    'レスポンスの読み取り
                    UserCustomXMLDeteal = sr.ReadToEnd()
                    sr.Close()
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("サーバーとの通信に失敗しました。" & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Takes the text between the first and last "CUSTOM_INFO" markers, splits it into records on
    ''' "&lt;-##-&gt;" and into fields on "&lt;-#-&gt;", and fills CUS_LIST. It then branches on the
    ''' record count: several records let the user pick one in frmSelectCSTM, and a single record is
    ''' used directly. In both cases the detail request is sent next for the chosen MAC address.
    ''' </summary>
    Private Sub GetData_Custom(ByVal TarTxt As String)
        'ＸＭＬより得意先コードを取得する
        Dim tmpAry() As String
        Dim tmpAry2() As String

        Dim RES_L As Integer = 0

        Dim n As Integer
        Dim Val1 As Integer
        Dim Val2 As Integer

        Dim L As Integer
        Dim ValS As String
        Dim start As Integer
        Dim pos As Integer
        Dim resSTR As String

        Dim TTRT As String

        L = TarTxt.Length
        ValS = "CUSTOM_INFO"
        start = 0
        Val1 = 0
        Val2 = 0
        pos = 0
        resSTR = ""
        'ＸＭＬより抽出する
        While (True)
            ' Every match is visited. The first sets start just past the marker, and each later
            ' match overwrites Val1, so the span runs to the last occurrence. For
            ' "<CUSTOM_INFO>abc</CUSTOM_INFO>" the matches are at 1 and 18, so start = 12, Val1 =
            ' 6 and the result is ">abc</".
            n = TarTxt.IndexOf(ValS, pos)
            If n < 0 Then
                Exit While
            End If
            pos = n + ValS.Length
            If Val2 = 0 Then
                start = pos
                Val2 = Val2 + 1
            ElseIf Val2 = 1 Then
                Val1 = n - start
            End If
        End While
        ' With fewer than two markers Val1 stays 0 and resSTR stays empty. Then nothing is parsed,
        ' RES_L stays 0, and both branches at the end are skipped without any message.
        If start > 0 And Val1 > 0 Then
            resSTR = TarTxt.Substring(start, Val1)
        End If
        RES_L = 0

        If resSTR <> "" Then
            ' Split keeps empty pieces, so a trailing "<-##->" adds an empty record; for example,
            ' "A<-##->B<-##->" yields three pieces.
            tmpAry = Split(resSTR, "<-##->", -1, CompareMethod.Text)
            For Each tmp2 As String In tmpAry
                Console.WriteLine(tmp2)
                RES_L = RES_L + 1
            Next
            ' ReDim takes an upper bound, so three pieces give CUS_LIST indices 0 to 3, one slot
            ' more than the pieces. Without Preserve, all earlier entries are discarded.
            ReDim CUS_LIST(RES_L)  'バッファー再定義
            RES_L = 0

            For Each tmp As String In tmpAry
                ValS = tmp
                If ValS <> "" Then
                    tmpAry2 = Split(ValS, "<-#->", -1, CompareMethod.Text)
                    ' Val2 now counts field positions within a record: 0 MAC address, 1 customer
                    ' code list, 2 custom name, 3 global IP, 4 last update, 5 reserved update
                    ' date, 6 reserved name, 7 reserved IP, 8 send flag. Fields past position 8
                    ' are ignored.
                    Val2 = 0
                    For Each tmp2 As String In tmpAry2
                        TTRT = tmp2
                        'Trimする
                        TTRT = TTRT.Trim
                        ' A blank field still advances Val2 in the Else branch, so the fields
                        ' after it keep their positions.
                        If TTRT <> "" Then
                            If Val2 = 0 Then    'MacAdress格納
                                CUS_LIST(RES_L).cstm_MacAdress = TTRT
                                Val2 = Val2 + 1
                            ElseIf Val2 = 1 Then
                                ' Reading line by line and appending vbCrLf to each line
                                ' normalises line endings and leaves a trailing CRLF. A value with
                                ' lines "A" and "B" becomes "A", CRLF, "B", CRLF.
                                Dim reader0001 As New StringReader(TTRT)

                                Dim str0001 As String = ""
                                Dim zzz0001 As String
                                While reader0001.Peek() > -1
                                    zzz0001 = reader0001.ReadLine()
                                    str0001 &= zzz0001 & vbCrLf
                                End While
                                reader0001.Close()
                                CUS_LIST(RES_L).cstm_tokuisakiList = str0001
                                Val2 = Val2 + 1
                            ElseIf Val2 = 2 Then
                                Dim reader000 As New StringReader(TTRT)

                                Dim str0000 As String = ""
                                Dim zzz000 As String
                                While reader000.Peek() > -1
                                    zzz000 = reader000.ReadLine()
                                    str0000 &= zzz000 & vbCrLf
                                End While
                                reader000.Close()

                                CUS_LIST(RES_L).cstm_CustumName = str0000
                                Val2 = Val2 + 1
                            ElseIf Val2 = 3 Then
                                Dim reader As New StringReader(TTRT)

                                Dim str As String = ""
                                Dim zzz As String
                                While reader.Peek() > -1
                                    zzz = reader.ReadLine()
                                    str &= zzz & vbCrLf
                                End While
                                reader.Close()

                                CUS_LIST(RES_L).cstm_GlobalIp = str

                                Val2 = Val2 + 1
                            ElseIf Val2 = 4 Then
                                '最終更新日
                                Dim readerNM As New StringReader(TTRT)

                                Dim strNM As String = ""
                                Dim zzzNM As String
                                While readerNM.Peek() > -1
                                    zzzNM = readerNM.ReadLine()
                                    strNM &= zzzNM & vbCrLf
                                End While
                                readerNM.Close()

                                If strNM <> "" Then
                                    ' CDate reads the text with the current culture. A value it
                                    ' cannot read throws out of this method, because the parsing
                                    ' loop has no Try.
                                    CUS_LIST(RES_L).cstm_UpdateTS = CDate(strNM)
                                End If
                                Val2 = Val2 + 1

                            ElseIf Val2 = 5 Then
                                '予約更新日付
                                Dim readerNM As New StringReader(TTRT)

                                Dim strNM As String = ""
                                Dim zzzNM As String
                                While readerNM.Peek() > -1
                                    zzzNM = readerNM.ReadLine()
                                    strNM &= zzzNM & vbCrLf
                                End While
                                readerNM.Close()

                                If strNM <> "" Then
                                    CUS_LIST(RES_L).cstm_reserve_UpdateTS = CDate(strNM)
                                End If
                                Val2 = Val2 + 1
                            ElseIf Val2 = 6 Then
                                '予約名称
                                Dim readerNM As New StringReader(TTRT)

                                Dim strNM As String = ""
                                Dim zzzNM As String
                                While readerNM.Peek() > -1
                                    zzzNM = readerNM.ReadLine()
                                    strNM &= zzzNM & vbCrLf
                                End While
                                readerNM.Close()

                                If strNM <> "" Then
                                    ' Only a non-empty value is stored. The single-record branch
                                    ' checks this field to decide whether to open
                                    ' frmSelectCSTM_Reserve.
                                    CUS_LIST(RES_L).cstm_reserve_CustumName = strNM
                                End If
                                Val2 = Val2 + 1

                            ElseIf Val2 = 7 Then
                                '予約ＩＰ
                                Dim readerNM As New StringReader(TTRT)

                                Dim strNM As String = ""
                                Dim zzzNM As String
                                While readerNM.Peek() > -1
                                    zzzNM = readerNM.ReadLine()
                                    strNM &= zzzNM & vbCrLf
                                End While
                                readerNM.Close()

                                If strNM <> "" Then
                                    CUS_LIST(RES_L).cstm_reserve_UpdateIP = strNM
                                End If
                                Val2 = Val2 + 1
                            ElseIf Val2 = 8 Then
                                '送信フラグ
                                Dim readerNM As New StringReader(TTRT)

                                Dim strNM As String = ""
                                Dim zzzNM As String
                                While readerNM.Peek() > -1
                                    zzzNM = readerNM.ReadLine()
                                    ' Unlike the other fields, only the last line is kept, trimmed
                                    ' and without a line break.
                                    strNM = zzzNM.Trim
                                End While
                                readerNM.Close()

                                If strNM <> "" Then
                                    CUS_LIST(RES_L).cstm_reserve_SendFlag = strNM
                                End If
                                Val2 = Val2 + 1


                            End If
                        Else
                            '空白の場合次行へ
                            Val2 = Val2 + 1
                        End If
                    Next
                End If
                ' RES_L advances for every piece, empty ones included, so it counts pieces rather
                ' than filled entries. That count drives the branch below.
                RES_L = RES_L + 1
            Next
        End If


        ' Any count above one asks the user first. No, the default button, leaves without a detail
        ' request. Yes opens frmSelectCSTM modally, and the detail request runs only if
        ' TarCSTM_MacAdress is non-empty after the dialog closes.
        If RES_L > 1 Then
            Try
                Dim result As DialogResult = MessageBox.Show("同じ得意先コードで複数の登録が有ります。" & vbCrLf & "指定して下さい。", "カスタム設定選択", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If result = System.Windows.Forms.DialogResult.No Then

                    Exit Sub
                ElseIf result = System.Windows.Forms.DialogResult.Yes Then
                    Dim apg As New frmSelectCSTM
                    apg.ShowDialog()
                    If TarCSTM_MacAdress <> "" Then

                        UserCustomXMLDeteal = ""
                        sendKey = ""
                        gVer = Application.ProductVersion
                        Dim hostName As String
                        hostName = System.Net.Dns.GetHostName()
                        ''2013/03/22
                        'ローカルのIpAddressがIpV6に変更された為
                        Dim local_IpAddress As String = ""
                        Dim ipHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
                        '
                        Dim addr As System.Net.IPAddress
                        ' Keeps the last IPv4 address in the host's list and skips IPv6 ones. If
                        ' the host has no IPv4 address, LocalIP is sent empty.
                        For Each addr In ipHostEntry.AddressList
                            If addr.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                                Dim AddrL As System.Net.IPAddress = addr
                                local_IpAddress = AddrL.ToString
                            End If
                        Next addr
                        ''==2013/03/22
                        sendKey = "Ver<-#->" & gVer & "<-##->" & "MacAddr<-#->" & TarCSTM_MacAdress & "<-##->" & "LocalIP<-#->" & local_IpAddress & "<-##->CustomSetType<-#->" & ReqestID
                        ' ReqestID is not reset in this branch, so the key carries whatever value
                        ' it holds after the selection dialog.
                        Get_data_Detail(sendKey)
                        If UserCustomXMLDeteal <> "" Then
                            TextBox1.Text = UserCustomXMLDeteal
                            Button2.Enabled = True
                        Else
                            MessageBox.Show("該当するカスタム設定が有りません。")
                            txtTcode.Focus()
                            Exit Sub
                        End If

                    End If
                    ' Leaves after the selection path whether or not a detail reply was loaded.
                    Exit Sub
                End If
            Catch ex As Exception
                ' This handler catches failures from the dialog, the name lookup and the detail
                ' request in the multi-record branch only. The single-record branch below has no
                ' handler.
                MessageBox.Show(ex.Message)
            End Try
        ElseIf RES_L > 0 Then
            ' With exactly one piece, its MAC address becomes the target. The comparison two lines
            ' down therefore matches the value just assigned, and only the reserved name decides
            ' whether the reserve dialog opens.
            TarCSTM_MacAdress = CUS_LIST(0).cstm_MacAdress

            UserCustomXMLDeteal = ""
            CSTN_STRUCTURE_NO = ""
            ' ReqestID is reset to "1" before the optional reserve dialog, and the key below sends
            ' whatever value it holds once that dialog closes.
            ReqestID = "1"
            If CUS_LIST(0).cstm_MacAdress = TarCSTM_MacAdress Then
                If CUS_LIST(0).cstm_reserve_CustumName <> "" Then   '予約名称が入っていれば
                    CSTN_STRUCTURE_NO = "0"
                    Dim apg As New frmSelectCSTM_Reserve
                    apg.ShowDialog()
                End If
            End If

            sendKey = ""
            gVer = Application.ProductVersion
            Dim hostName As String
            hostName = System.Net.Dns.GetHostName()
            ''2013/03/22
            'ローカルのIpAddressがIpV6に変更された為
            Dim local_IpAddress As String = ""
            Dim ipHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
            '
            Dim addr As System.Net.IPAddress
            For Each addr In ipHostEntry.AddressList
                If addr.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                    Dim AddrL As System.Net.IPAddress = addr
                    local_IpAddress = AddrL.ToString
                End If
            Next addr
            ''==2013/03/22
            sendKey = "Ver<-#->" & gVer & "<-##->" & "MacAddr<-#->" & TarCSTM_MacAdress & "<-##->" & "LocalIP<-#->" & local_IpAddress & "<-##->CustomSetType<-#->" & ReqestID
            Get_data_Detail(sendKey)
            ' A non-empty reply is shown raw in TextBox1 and enables Button2, which is the only
            ' path that saves it.
            If UserCustomXMLDeteal <> "" Then
                TextBox1.Text = UserCustomXMLDeteal
                Button2.Enabled = True
            Else
                MessageBox.Show("該当するカスタム設定が有りません。")
                txtTcode.Focus()
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rejects an empty customer code. Otherwise it clears the previous reply and target code,
    ''' builds the lookup key, and hands any reply to GetData_Custom.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtTcode.Text <> "" Then
            ReqestID = "1"
            TextBox1.Text = ""
            TarCSTM_TokuiCode = ""
            '得意先コード取得
            custum_xml_path = Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location)
            chackRightChar(custum_xml_path)
            sendKey = ""
            gVer = Application.ProductVersion
            Dim hostName As String
            hostName = System.Net.Dns.GetHostName()
            ''2013/03/22
            'ローカルのIpAddressがIpV6に変更された為
            Dim local_IpAddress As String = ""
            Dim ipHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
            '
            Dim addr As System.Net.IPAddress
            For Each addr In ipHostEntry.AddressList
                If addr.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                    Dim AddrL As System.Net.IPAddress = addr
                    local_IpAddress = AddrL.ToString
                End If
            Next addr
            ''==2013/03/22
            sendKey = "Ver<-#->" & gVer & "<-##->" & "Code<-#->" & txtTcode.Text & "<-##->" & "LocalIP<-#->" & local_IpAddress
            Get_data_Custum(sendKey)
            If UserCustomXML <> "" Then
                ' TarCSTM_TokuiCode is set only when the server returned text, so it stays empty
                ' after a failed lookup.
                TarCSTM_TokuiCode = txtTcode.Text
                GetData_Custom(UserCustomXML)
            Else
                MessageBox.Show("該当するカスタム設定が有りません。")
                txtTcode.Focus()
                Exit Sub
            End If
        Else
            MessageBox.Show("得意先コードを入力して下さい。")
            txtTcode.Focus()
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Runs on every close, whether through Button2, Button3 or the window's close box, and
    ''' rewrites the EditCustom_XML file from CUS_LIST. Nothing is written if ReadXML_Err_FATAL is
    ''' set or CUS_LIST is empty or unset.
    ''' </summary>
    Private Sub frmEditCustum_FormClosed(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'POINT　ここでグローバル領域にカスタム情報を格納し書き出す
        Try
            If ReadXML_Err_FATAL = False Then

                If CUS_LIST IsNot Nothing AndAlso CUS_LIST.Length > 0 Then
                    Dim n As Integer = 0
                    Dim p As Integer = 0
                    For n = 0 To CUS_LIST.Length - 1
                        ' VB string comparison treats Nothing as "", so entries whose MAC was
                        ' never set are skipped as well as empty ones.
                        If CUS_LIST(n).cstm_MacAdress <> "" Then
                            p = p + 1
                        End If
                    Next
                    ' ReDim to p - 1 gives exactly p elements. With p = 0 the bound is -1, which
                    ' yields an empty array and an empty serialized list.
                    ReDim EditC(p - 1) '読込行数　再定義
                    p = 0
                    ' The second pass walks in the same order, so EditC keeps the server's record
                    ' order minus the skipped entries.
                    For n = 0 To CUS_LIST.Length - 1
                        If CUS_LIST(n).cstm_MacAdress <> "" Then
                            EditC(p) = New EditCustomClass
                            EditC(p).cstm_MacAdress = CUS_LIST(n).cstm_MacAdress
                            EditC(p).cstm_tokuisakiList = CUS_LIST(n).cstm_tokuisakiList
                            EditC(p).cstm_CustumName = CUS_LIST(n).cstm_CustumName
                            EditC(p).cstm_GlobalIp = CUS_LIST(n).cstm_GlobalIp
                            p = p + 1
                        End If
                    Next
                    'シリアル化するオブジェクトの型を指定してXmlSerializerオブジェクトを作成する
                    Dim serializer As New System.Xml.Serialization.XmlSerializer( _
                        GetType(EditCustomClass()))
                    'シリアル化したものを取得する
                    Dim ms As New MemoryStream()
                    ' UTF8Encoding(False) writes no byte-order mark. The Flush below is needed
                    ' before ms.ToArray, so that the buffered text is actually in the stream.
                    Dim objStr As New StreamWriter(ms, New System.Text.UTF8Encoding(False))
                    serializer.Serialize(objStr, EditC)
                    objStr.Flush()
                    'あれば一旦削除し再作成
                    If File.Exists(EditCustom_XML) = True Then
                        ''''旧ファイル削除
                        Try
                            ' A failed delete is ignored. WriteAllBytes then replaces the file
                            ' anyway, or throws into the outer handler.
                            File.Delete(EditCustom_XML)
                        Catch ex As Exception

                        End Try
                    End If
                    File.WriteAllBytes(EditCustom_XML, ms.ToArray())
                    objStr.Close()

                End If
            End If
        Catch ex As Exception
            ' Any failure is only reported, and the form still closes.
            MessageBox.Show("カスタム情報の保存に失敗しました。" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Button2 stays disabled until a detail reply is loaded. DL_XML_NEW_CSTM stays False unless
    ''' Button2 completes its save.
    ''' </summary>
    Private Sub frmEditCustum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2.Enabled = False
        DL_XML_NEW_CSTM = False
    End Sub

    ''' <summary>
    ''' Saves the detail reply as text to customer_custom.xml in DName's db folder. When the text
    ''' lacks the case-sensitive marker "CustumClass_New", the same text also goes to
    ''' customer_custom_old.xml. Closing the form afterwards runs FormClosed, which also rewrites
    ''' EditCustom_XML.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'カスタムファイル保存
        'ファイルネーム取得

        UserCustomXMLDeteal_File = Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location)
        ' The folder passed to chackRightChar is replaced on the next line by a path built from
        ' DName.
        chackRightChar(UserCustomXMLDeteal_File)
        UserCustomXMLDeteal_File = DName & "db\customer_custom.xml"
        ' A StreamWriter opened with only a path writes UTF-8 without a byte-order mark and
        ' replaces any existing file.
        Dim custumWrite As New StreamWriter(UserCustomXMLDeteal_File)
        custumWrite.Write(UserCustomXMLDeteal)
        custumWrite.Close()
        If UserCustomXMLDeteal.Contains("CustumClass_New") = False Then
            UserCustomXMLDeteal_File_OLD = DName & "db\customer_custom_old.xml"
            Dim custumWriteOLD As New StreamWriter(UserCustomXMLDeteal_File_OLD)
            custumWriteOLD.Write(UserCustomXMLDeteal)
            custumWriteOLD.Close()
        End If
        ' This is reached only after both writes succeed. An exception before it leaves the flag
        ' False and the form open.
        DL_XML_NEW_CSTM = True
        Me.Close()
    End Sub
 
    ''' <summary>
    ''' Closes without saving the detail reply, though FormClosed still rewrites EditCustom_XML from
    ''' CUS_LIST.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
