Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Dedicated mode (専用モード) sign-in. The customer code, the password typed here and the code's
''' key from the studio authentication list (St_Auth) are posted to the lab's authentication
''' endpoint, as frmMain.Post_data_authenticate does. Only a reply carrying the customer's
''' products (CustomProduct) sets Auth_OK; it also turns on gUseCustmSP, keeps the key in gAuthWord
''' and stores the products in gXMLPath\tbl_custom.xml. Any other reply, an error or キャンセル leaves
''' Auth_OK False.
''' </summary>
Public Class frmAuthentication

    ''' <summary>
    ''' The lab's authentication endpoint; the same address as frmMain.Post_data_authenticate
    ''' (frmMain.ResizeOnly.vb), and it must follow that address wherever it is configured.
    ''' </summary>
    Friend Shared AuthUrl As String = My.Settings.LabWebUrl & "/cgi-bin/WebObjects/LORVARAAuth.woa/wa/Auth"

    Private Sub frmAuthentication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Auth_OK = False
        Label3.Text = ""
        TextBox2.Text = ""

        ' The code before "-" is the one the authentication list holds.
        Dim code As String = gStCode
        If code Is Nothing Then code = ""
        If code.IndexOf("-") > 0 Then
            code = code.Substring(0, code.IndexOf("-")).Trim
        End If
        TextBox1.Text = code
    End Sub

    ' The studio's key from St_Auth, or "" when the code is not in the list.
    Private Function FindKey(ByVal code As String) As String
        Try
            Dim i As Integer
            For i = 0 To St_Auth.Length - 1
                If St_Auth(i).studioCode = code Then
                    If St_Auth(i).AuthCher Is Nothing Then Return ""
                    Return St_Auth(i).AuthCher
                End If
            Next
        Catch ex As Exception
            ' St_Auth Is Nothing: no code may sign in.
        End Try
        Return ""
    End Function

    '認証
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Auth_OK = False
        Dim code As String = TextBox1.Text.Trim
        Dim pass As String = TextBox2.Text

        If code = "" Then
            MessageBox.Show("得意先コードを入力して下さい。")
            TextBox1.Focus()
            Exit Sub
        End If
        If pass = "" Then
            MessageBox.Show("パスワードを入力して下さい。")
            TextBox2.Focus()
            Exit Sub
        End If

        Dim key As String = FindKey(code)
        If key = "" Then
            MessageBox.Show("この得意先コードは専用モードの認証対象ではありません。")
            Exit Sub
        End If

        Label3.Text = "認証しています..."
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Dim html As String = ""
        Try
            Dim wc As New WebClient
            Dim nameValCol As New Specialized.NameValueCollection
            nameValCol.Add("code", code)
            nameValCol.Add("pass", pass)
            nameValCol.Add("key", key)
            Dim response() As Byte = wc.UploadValues(AuthUrl, nameValCol)
            wc.Dispose()
            html = Encoding.UTF8.GetString(response)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Label3.Text = ""
            MessageBox.Show("認証サーバーに接続できませんでした。" & vbCrLf & ex.Message)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        If html.Contains("CustomProduct") Then
            Auth_OK = True
            gUseCustmSP = True
            gAuthWord = key
            Try
                If gXMLPath <> "" AndAlso Directory.Exists(gXMLPath) Then
                    Dim sw As New StreamWriter(gXMLPath & "\tbl_custom.xml", False)
                    sw.Write(html)
                    sw.Close()
                End If
            Catch ex As Exception
            End Try
            Label3.Text = "認証されました。"
            MessageBox.Show("認証されました。")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            gUseCustmSP = False
            Label3.Text = "認証できませんでした。"
            MessageBox.Show("認証できませんでした。得意先コードとパスワードをご確認下さい。")
            TextBox2.Text = ""
            TextBox2.Focus()
        End If
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Auth_OK = False
        Me.Close()
    End Sub

End Class
