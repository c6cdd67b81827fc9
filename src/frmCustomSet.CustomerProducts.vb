Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Web

Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the customer editor modally; if UserCustomXMLDeteal_File exists afterwards, the main
    ''' form reloads the settings and this form closes.
    ''' </summary>
    Private Sub お客様別商品情報取得ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim f As New frmEditCustum
        f.ShowDialog()

        If File.Exists(UserCustomXMLDeteal_File) Then
            frmMain.resd_custumsetting_DL()
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Both customer files are deleted before the editor opens, so the existence check after the
    ''' dialog succeeds only when the editor wrote a new file. A failed delete is ignored, and then
    ''' an old file can trigger the reload.
    ''' </summary>
    Private Sub お客様別商品情報取得ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles お客様別商品情報取得ToolStripMenuItem2.Click

        UserCustomXMLDeteal_File = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Call chackRightChar(UserCustomXMLDeteal_File)

        UserCustomXMLDeteal_File = DName + "db\customer_custom.xml"
        UserCustomXMLDeteal_File_OLD = DName + "db\customer_custom_old.xml"

        If File.Exists(UserCustomXMLDeteal_File) Then
            Try
                File.Delete(UserCustomXMLDeteal_File)
            Catch ex As Exception

            End Try
        End If

        If File.Exists(UserCustomXMLDeteal_File_OLD) Then
            Try
                File.Delete(UserCustomXMLDeteal_File_OLD)
            Catch ex As Exception

            End Try
        End If


        Dim f As New frmEditCustum
        f.ShowDialog()
        f.Dispose()
        If File.Exists(UserCustomXMLDeteal_File) Then
            frmMain.resd_custumsetting_DL()
        End If
    End Sub

    Private Sub お客様別商品情登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles お客様別商品情登録ToolStripMenuItem.Click

        ' Shown modally and disposed here, so each menu click gets a new sender form.
        Dim f As New frmSendCustom_XML

        f.ShowDialog()
        f.Dispose()

    End Sub
    Private Sub Get_GlobalIP()

        ' Cleared first so that any failure leaves globalIP empty. Load compares it by exact
        ' string equality, so an empty value never matches the address list.
        globalIP = ""

        Try

            Dim strResult As String
            Dim strUrl As String
            strUrl = My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/IPCheck"

            Dim wc As New Net.WebClient
            wc.Encoding = System.Text.Encoding.UTF8
            'UNICODEテキストの取得
            strResult = wc.DownloadString(strUrl)

            wc.Dispose()
            ' The response is stored untrimmed, so surrounding whitespace or a newline would make
            ' Load's address match fail.
            globalIP = strResult

        Catch ex As Exception

        End Try


    End Sub
    Private Sub Check_data_Custum(ByVal data As String)

        ' Starts empty so a timeout or any error leaves EditCustomXML as "", which Button5 treats
        ' as nothing fetched.
        EditCustomXML = ""
        Dim enc As Encoding = Encoding.GetEncoding("UTF-8")
        Dim body As String
        'データをエンコードする
        Try

            ' After URL encoding, the body holds only ASCII characters, so the ASCII byte
            ' conversion below loses nothing.
            body = "data=" + HttpUtility.UrlEncode(data, enc)
            Dim bs As Byte() = System.Text.Encoding.ASCII.GetBytes(body)


            Dim req As System.Net.WebRequest = _
                System.Net.WebRequest.Create(My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/WinCustomCheck")
            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength must equal the number of bytes written to the request stream, or the
            ' request fails.
            req.ContentLength = bs.Length
            ' Timeout is in milliseconds, so the server gets 5 seconds to respond.
            req.Timeout = 5000
            'データをPOSTするための Stream を取得
            Using reqStream As System.IO.Stream = req.GetRequestStream()

                'ポスト送信するデータをStreamに書き込む
                reqStream.Write(bs, 0, bs.Length)
                reqStream.Close()
            End Using


            'サーバーからの応答を受信するためのWebResponseを取得
            Using res As System.Net.WebResponse = req.GetResponse()

                '応答データを受信するためのStreamを取得
                Dim resStream As System.IO.Stream = res.GetResponseStream()

                'テキストで受信restに格納
                Using sr As StreamReader = New StreamReader(resStream, enc)
                    ' The response is decoded as UTF-8, the same encoding used to build the
                    ' request.
                    EditCustomXML = sr.ReadToEnd

                    sr.Close()
                End Using
            End Using
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        custum_xml_path = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Call chackRightChar(custum_xml_path)
        sendKey = ""

        gVer = Application.ProductVersion
        sendKey = "Ver<-#->" + gVer + "<-##->MacAddr<-#->" + gMacAdress
        Call Check_data_Custum(sendKey)

        If EditCustomXML <> "" Then

            If IO.File.Exists(DName + "db\temp_custom.xml") Then
                File.Delete(DName + "db\temp_custom.xml")
            End If

            custum_xml_path = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Call chackRightChar(custum_xml_path)

            ' The response is written to a temporary file so that XmlDocument can load it from
            ' disk.
            Dim sr As New StreamWriter(DName + "db\temp_custom.xml")
            sr.Write(EditCustomXML)

            sr.Close()
            Dim EditXML_String As String
            'データの編集

            EditXML_String = ""
            Dim X_MLDoc As New XmlDocument()
            ' With no resolver, loading does not fetch external DTDs or entities.
            X_MLDoc.XmlResolver = Nothing
            'XML        ドキュメントを読み込む

            Try
                X_MLDoc.Load(DName + "db\temp_custom.xml")
                Dim targ_Root As XmlElement = X_MLDoc.DocumentElement
                Dim tergElement As XmlElement = targ_Root.FirstChild
                ' Reads the text of the first child of the root's first element and converts it to
                ' a date.
                Dim targ_time As DateTime = tergElement.ChildNodes(0).InnerText

                Dim custom_time As DateTime
                custum_xml_path = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                Call chackRightChar(custum_xml_path)

                custum_xml = DName + "db\new_custom.xml"

                ' Prefers new_custom.xml. If neither file exists, custum_xml ends as the
                ' custom.xml path and custom_time keeps its default value.
                If System.IO.File.Exists(custum_xml) = True Then
                    custom_time = File.GetLastWriteTime(custum_xml)

                Else

                    custum_xml = DName + "db\custom.xml"
                    If System.IO.File.Exists(custum_xml) = True Then
                        custom_time = File.GetLastWriteTime(custum_xml)
                    End If

                End If

                Dim sr2 As New StringReader(EditCustomXML)
                Dim aaa As String

                ' Rebuilds the response line by line with CRLF endings. Any line containing
                ' "InfoClass" or "<mod_timestamp>" is dropped and all other lines are kept.
                While sr2.Peek() > -1
                    aaa = sr2.ReadLine()
                    If aaa.Contains("InfoClass") Then
                        EditXML_String = EditXML_String
                    ElseIf aaa.Contains("<mod_timestamp>") Then
                        EditXML_String = EditXML_String
                    Else
                        EditXML_String = EditXML_String + aaa + vbCrLf
                    End If
                End While

                sr2.Close()

                ' The filtered text goes to new_custom.xml when it contains "CustumClass_New" and
                ' to custom.xml otherwise. UserCustomXMLDeteal_File is pointed at whichever file
                ' is written.
                If Not EditXML_String.Contains("CustumClass_New") Then
                    UserCustomXMLDeteal_File = DName + "db\custom.xml"
                    Dim sr4 As New StreamWriter(DName + "db\custom.xml")
                    sr4.Write(EditXML_String)
                    sr4.Close()
                Else
                    UserCustomXMLDeteal_File = DName + "db\new_custom.xml"
                    Dim sr3 As New StreamWriter(DName + "db\new_custom.xml")
                    sr3.Write(EditXML_String)
                    sr3.Close()
                End If

                ' Runs only after the chosen file has been written.
                Call MAKECheckXML_MOTO()

            Catch ex As XmlException
                ' Only XML parse errors are reported. The reload below runs in every case.
                MessageBox.Show(ex.Message)

            End Try

        End If

        ' The editor is closed and opened anew by this call; its FormClosing must not save the
        ' on-screen preset over the fetched set.
        WorkNow = True
        frmMain.resd_custumsetting_DL()
        WorkNow = False

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim f As New frmCustum_OLD
        ' Opened without a modal wait, so this form stays usable. FormClosing closes it if it is
        ' still visible.
        f.Show()

    End Sub
End Class
