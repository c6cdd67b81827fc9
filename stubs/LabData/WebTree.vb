' Stand-in: lays out the lab web server's static pages (served by stubs/LabServer from <root>/web) with a
' made-up information page: soft/albumkun/information/info.html, the page ToolStripMenuItem5 checks.
' (The album CSV in the same folder is written by DataFiles.)
Imports System
Imports System.IO
Imports System.Text

Public Module WebTree

    ''' <summary>Writes the information page under webDir.</summary>
    Public Sub Write(webDir As String)
        Dim infoDir = Path.Combine(webDir, "soft", "albumkun", "information")
        Directory.CreateDirectory(infoDir)
        Dim today = DateTime.Now.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture)
        Dim page As New StringBuilder()
        page.AppendLine("<!DOCTYPE html>")
        page.AppendLine("<html lang=""ja"">")
        page.AppendLine("<head>")
        page.AppendLine("<meta charset=""utf-8"">")
        page.AppendLine("<title>お知らせ (stand-in)</title>")
        page.AppendLine("</head>")
        page.AppendLine("<body>")
        page.AppendLine("<h1>お知らせ</h1>")
        page.AppendLine("<p>これは試験用の架空のお知らせページです。実在のラボの情報ではありません。</p>")
        page.AppendLine("<ul>")
        page.AppendLine("<li>" & today & " 試験用ラボサーバーが起動しました。</li>")
        page.AppendLine("<li>アルバム商品表は album_csvs_realtime_7.html から取得できます。</li>")
        page.AppendLine("</ul>")
        page.AppendLine("</body>")
        page.AppendLine("</html>")
        File.WriteAllText(Path.Combine(infoDir, "info.html"), page.ToString(), New UTF8Encoding(False))
    End Sub

End Module
