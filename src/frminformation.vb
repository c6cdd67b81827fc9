Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Shows the lab's information page (お知らせ). ToolStripMenuItem5 checks that the page answers
''' before it opens this window; the page is read again here and shown as plain text.
''' </summary>
Public Class frminformation

    ''' <summary>
    ''' The information page; the same address frmMain.ToolStripMenuItem5_Click checks
    ''' (frmMain.IniSetup.vb), and it must follow that address wherever it is configured.
    ''' </summary>
    Friend Shared InfoUrl As String = My.Settings.PhotolabUrl & "soft/albumkun/information/info.html"

    Private Sub frminformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        Try
            Dim wc As New WebClient
            Dim data() As Byte = wc.DownloadData(InfoUrl)
            Dim contentType As String = wc.ResponseHeaders(HttpResponseHeader.ContentType)
            wc.Dispose()

            TextBox1.Text = HtmlToText(Decode(data, contentType))
        Catch ex As Exception
            TextBox1.Text = "お知らせを取得できませんでした。" & vbCrLf & ex.Message
        End Try
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
    End Sub

    ' The charset comes from the Content-Type header, else from the page's meta tag, else UTF-8.
    Private Function Decode(ByVal data() As Byte, ByVal contentType As String) As String
        Dim cs As String = ""
        Dim m As Match
        If contentType <> "" Then
            m = Regex.Match(contentType, "charset\s*=\s*[""']?([A-Za-z0-9_\-]+)", RegexOptions.IgnoreCase)
            If m.Success Then cs = m.Groups(1).Value
        End If
        If cs = "" Then
            Dim head As String = Encoding.ASCII.GetString(data, 0, Math.Min(data.Length, 2048))
            m = Regex.Match(head, "charset\s*=\s*[""']?([A-Za-z0-9_\-]+)", RegexOptions.IgnoreCase)
            If m.Success Then cs = m.Groups(1).Value
        End If
        Dim enc As Encoding = Encoding.UTF8
        If cs <> "" Then
            Try
                enc = Encoding.GetEncoding(cs)
            Catch ex As Exception
                enc = Encoding.UTF8
            End Try
        End If
        Return enc.GetString(data)
    End Function

    Private Function HtmlToText(ByVal html As String) As String
        Dim t As String = html
        t = Regex.Replace(t, "<(script|style|head)[^>]*>.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        t = Regex.Replace(t, "<br\s*/?>", vbCrLf, RegexOptions.IgnoreCase)
        t = Regex.Replace(t, "</(p|div|li|tr|h[1-6]|table|ul|ol)\s*>", vbCrLf, RegexOptions.IgnoreCase)
        t = Regex.Replace(t, "<[^>]*>", "")
        t = WebUtility.HtmlDecode(t)

        ' Each line is trimmed and runs of empty lines become one.
        Dim sb As New StringBuilder
        Dim blank As Boolean = True
        For Each ln As String In t.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
            Dim s As String = ln.Trim
            If s = "" Then
                If blank = False Then sb.Append(vbCrLf)
                blank = True
            Else
                sb.Append(s & vbCrLf)
                blank = False
            End If
        Next
        Return sb.ToString.Trim
    End Function

    '閉じる
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
