' Helpers for showing an FTP directory listing in a ListView. ListingToListView adds one row per
' directory, file or link entry, with size, last-write time and permission text. It stores each
' ListEntry in its row's Tag and returns link targets keyed by row index. GetIconKey and
' GetPermissions supply each row's image key and permission column. Path cleaning, an error box
' for unsupported listing formats and a transfer-rate formatter complete the shared helpers.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class FtpHelper

    ''' <summary>
    ''' This is a regex character class of every invalid path character, escaped so that characters
    ''' special to regex match literally; CleanString deletes its matches.
    ''' </summary>
    Public Shared regexIllegal As String = String.Format("[{0}]", Regex.Escape(New [String](Path.GetInvalidPathChars())))

    'ListViewにFTPで取得したファイルの一覧をセットする
    'シンボリックリンクなどのリンクファイルを所定の辞書に入れる
    Public Shared Function ListingToListView(ByVal listView As ListView, ByVal ls As Dart.Ftp.Listing) As Dictionary(Of Integer, String)
        ' The rows are cleared first, so each call replaces the previous listing instead of
        ' appending to it.
        listView.Items.Clear()
        Dim item As ListViewItem
        Dim dix As New Dictionary(Of Integer, String)

        If ls.Format <> Dart.Ftp.ListingFormat.Invalid Then
            For Each le As Dart.Ftp.ListEntry In ls
                If le.Type = Dart.Ftp.EntryType.Directory AndAlso le.Name <> "." AndAlso le.Name <> ".." Then
                    item = listView.Items.Add(le.Name, "POWERTCP_FOLDER")
                    item.SubItems.Add(le.Length.ToString())
                    item.SubItems.Add(le.LastWriteTime.ToString())
                    If ls.Format = Dart.Ftp.ListingFormat.Unix Then
                        'UNIXの場合はパーミッション情報がある
                        item.SubItems.Add(GetPermissions(le.Permissions))
                    Else
                        'パーミッション情報がない
                        item.SubItems.Add("-")
                    End If

                    'ここでTAGにListEntryをセットする..
                    item.Tag = le
                End If
                If le.Type = Dart.Ftp.EntryType.File Then
                    item = listView.Items.Add(le.Name, GetIconKey(le.Name))
                    item.SubItems.Add(le.Length.ToString())
                    item.SubItems.Add(le.LastWriteTime.ToString())
                    If ls.Format = Dart.Ftp.ListingFormat.Unix Then
                        item.SubItems.Add(GetPermissions(le.Permissions))
                    Else
                        item.SubItems.Add("-")
                    End If

                    'ここでTAGにListEntryオブジェクトをセットする..
                    item.Tag = le
                ElseIf le.Type = Dart.Ftp.EntryType.Link Then
                    ' Links use Source as the row text, and Destination goes into the returned
                    ' dictionary under this row's index, so a caller can find a selected link's
                    ' target by row index.
                    item = listView.Items.Add(le.Source, "POWERTCP_LINKFILE")
                    item.SubItems.Add(le.Length.ToString())
                    item.SubItems.Add(le.LastWriteTime.ToString())
                    item.SubItems.Add(GetPermissions(le.Permissions))

                    'ここでTAGにListEntryオブジェクトをセットする..
                    item.Tag = le
                    dix.Add(item.Index, le.Destination)
                End If
            Next
        ElseIf ls.ToString() <> "" Then
            ' For an unrecognised format, an error box appears only when the raw listing text is
            ' non-empty, and the returned dictionary stays empty.
            InvalidList(ls.[Text])
        End If

        If listView.SelectedItems.Count > 0 Then
            listView.SelectedItems.Clear()
        End If
        Return dix
    End Function


    'LISTの形式がDOS # UNIXでない場合に使用します。
    Public Shared Sub InvalidList(ByVal ln As [String])
        Dim s As [String] = "DOS あるいは UNIX 以外のリストに遭遇しました。" & vbCrLf
        s += "このサンプルでは、DOS および UNIX のリストのみサポートします。" & vbCrLf & vbCrLf
        s = s & "失敗したラインは以下の通りです：" & vbCrLf & vbCrLf & ln

        MessageBox.Show(s, "無効なリスト形式", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    'フォルダのパスの文字列から、使用できない文字を削除します
    Public Shared Function CleanString(ByVal path As String) As String
        Return Regex.Replace(path, regexIllegal, [String].Empty, RegexOptions.CultureInvariant)
    End Function


    'パーミッションをUNIX形式から数字形式に変換する
    Public Shared Function GetPermissions(ByVal [entry] As String) As String
        Dim digit As Integer
        Dim index As Integer

        Dim s As New StringBuilder()

        ' The input is read as a ten-character Unix mode string, with a type flag first and then
        ' three rwx triplets, each becoming one octal digit; for example, "-rwxr-xr--" gives 7, 5
        ' and 4, producing "754 -rwxr-xr--", while a shorter string makes Substring throw.
        For index = 0 To 2
            'リセット
            digit = 0

            If entry.Substring(index * 3 + 1, 1) = "r" Then
                digit += 4
            End If
            If entry.Substring(index * 3 + 2, 1) = "w" Then
                digit += 2
            End If
            If entry.Substring(index * 3 + 3, 1) = "x" Then
                digit += 1
            End If

            s.Append(digit.ToString())
        Next

        s.Append(" ")
        s.Append(entry)


        Return s.ToString()
    End Function


    'ファイルのアイコンを取得する
    Public Shared Function GetIconKey(ByVal name As String) As String
        ' Names under four characters get the generic icon without any extension check, so "a.z"
        ' never gets the archive icon.
        If name.Length < 4 Then
            Return "POWERTCP_FILE"
        End If
        'ファイルの種類を拡張子から判定する
        Dim Extension As String = Path.GetExtension(CleanString(name).ToUpper())
        ' The extension is compared after invalid path characters are removed and the name is
        ' upper-cased, so "Data.Zip" maps to the archive icon.
        If Extension = ".TXT" OrElse Extension = ".RTF" Then
            Return "POWERTCP_TEXTFILE"
        ElseIf Extension = ".ZIP" OrElse Extension = ".7Z" OrElse _
            Extension = ".ACE" OrElse Extension = ".ARJ" OrElse _
            Extension = ".BZ2" OrElse Extension = ".CAB" OrElse _
            Extension = ".GZ" OrElse Extension = ".LZ" OrElse _
            Extension = ".LZA" OrElse Extension = ".LZH" OrElse _
            Extension = ".LZMA" OrElse Extension = ".RAR" OrElse _
            Extension = ".TAR" OrElse Extension = ".TGZ" OrElse _
            Extension = ".Z" Then
            Return "POWERTCP_ZIPFILE"
        ElseIf Extension = ".EXE" OrElse Extension = ".COM" OrElse Extension = ".BAT" Then
            Return "POWERTCP_EXE"
        Else
            Return "POWERTCP_FILE"
        End If
    End Function
    'Ftp a listviewの転送速度の表示単位を変換する
    Public Shared Function GetTransferRate(ByVal TransferRate As Long) As [String]
        Dim fileLength As Decimal = TransferRate

        If fileLength > 0 Then

            ' Rates above 1,048,576 are shown in MB per second and rates above 1000 in KB per
            ' second, to one decimal; for example, 1500 gives 1500/1024 = 1.46, shown as "1.5
            ' KBps". A zero or negative rate returns an empty string.
            If fileLength > 1048576 Then
                ' 1 MB = 1,048,576 B
                Return (Math.Round(fileLength / 1048576, 1)).ToString() + " MBps"
            ElseIf fileLength > 1000 Then
                ' Convert it to KB.
                ' 1 KB = 1,024 B
                Return (Math.Round(fileLength / 1024, 1)).ToString() + " KBps"
            End If

            ' Convert it to bytes.
            Return (Math.Round(fileLength, 2)).ToString() + " Bps"
        End If

        Return ""
    End Function

End Class
