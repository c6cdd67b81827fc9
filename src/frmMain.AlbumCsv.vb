' Downloads a single album CSV, splits it into one CSV file per section marker, and hands each
' section to a loader: the catalog section fills a URL list and array, and the other sections go
' to GetCSV_DATA. Get_AST_DB is the entry point. It keeps the previous download, fetches a new
' one, resets ALBUM_DB.mdb from NullDB, and puts the text into ast_txt. Remake_CSV then reads
' ast_txt and calls read_URL_csv or GetCSV_DATA for each section.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub Get_AST_DB()
        Dim WriteMc_DT As Date
        Dim Temp_SOURCE_CSV As String
        Temp_SOURCE_CSV = gCSVfile & "\album_data.csv"

        Dim pTXT As String = ""
        Dim csvTXT As String = ""

        Dim OLD_SOURCE_CSV As String
        Dim NEW_COPY_CSV As String

        NEW_COPY_CSV = ""
        OLD_SOURCE_CSV = OLD_CSVfile & "\album_data.csv"

        ' The flag is set to True first so that later code sees False only when the move or the
        ' download throws.
        Download_Sucssess = True
        Try

            ' The last download is kept in OLD_CSVfile before it is overwritten, and any older
            ' copy there is deleted first so that File.Move does not fail.
            If File.Exists(Temp_SOURCE_CSV) Then

                If File.Exists(OLD_SOURCE_CSV) = True Then
                    File.Delete(OLD_SOURCE_CSV)
                End If
                File.Move(Temp_SOURCE_CSV, OLD_SOURCE_CSV)

            End If

            ' An empty ALBUM_CSV_URL falls back to the AlbumCsvUrl setting.
            If ALBUM_CSV_URL <> "" Then
                pTXT = ALBUM_CSV_URL
            Else
                pTXT = My.Settings.AlbumCsvUrl

            End If

            Using web As System.Net.WebClient = New System.Net.WebClient
                web.DownloadFile(pTXT, Temp_SOURCE_CSV)
            End Using

        Catch ex As Exception
            Download_Sucssess = False
            Exit Sub
        End Try

        If Download_Sucssess = True Then
            Dim myPath As String = System.IO.Path.GetDirectoryName( _
                                 System.Reflection.Assembly.GetExecutingAssembly().Location)
            If System.IO.File.Exists(NullDB) Then
                ' Overwriting with NullDB resets ALBUM_DB.mdb beside the executable to a blank
                ' database before any section is loaded into it.
                File.Copy(NullDB, myPath & "\ALBUM_DB.mdb", True)
            End If
            If File.Exists(Temp_SOURCE_CSV) Then
                Try

                    Dim mySR As StreamReader = New StreamReader(Temp_SOURCE_CSV)
                    csvTXT = mySR.ReadToEnd()


                    mySR.Close()
                Catch ex As Exception

                End Try

                ' Empty or unreadable CSV text leaves ast_txt unchanged, and Remake_CSV still runs
                ' on whatever it already holds.
                If csvTXT <> "" Then

                    ast_txt.Text = ""
                    ast_txt.Text = csvTXT


                End If
                Remake_CSV()
            End If
            Try
                WriteMc_DT = DateTime.Now
                ' The database file's write time is stamped with the current time even when no CSV
                ' was read.
                System.IO.File.SetLastWriteTime(myPath & "\ALBUM_DB.mdb", WriteMc_DT)
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub Remake_CSV()
        Dim line_count As Integer
        Dim Torima_count As Integer

        Dim searchWord1 As String

        Dim csvSaveText As String
        line_count = ast_txt.MaxLength
        Dim lines() As String = ast_txt.Lines
        searchWord1 = ""
        csvSaveText = ""


        ' Each entry in SearchWord names one section, and the whole of ast_txt is scanned again
        ' for each name.
        For Torima_count = 0 To SearchWord.Length - 1
            searchWord1 = SearchWord(Torima_count)
            Dim flagStart As Boolean = False
            csvSaveText = ""

            For i As Integer = 0 To lines.GetUpperBound(0)
                Dim line As String = lines(i)
                ' Lines are kept only after the first line containing the marker and before the
                ' next such line, so neither marker line is saved. For example, lines "M", "a",
                ' "b", "M" save "a" and "b". If no second marker appears, collection runs to the
                ' end.
                If flagStart Then
                    If line.Contains(searchWord1) Then
                        If (flagStart = True) Then
                            Exit For
                        End If
                    Else
                        csvSaveText = csvSaveText & line & vbCrLf
                    End If
                End If
                Try

                    If (line.Contains(searchWord1) AndAlso flagStart = False) Then
                        flagStart = True
                        Continue For
                    End If
                Catch ex As Exception

                End Try

            Next

            ' A section with no lines is neither written nor loaded, and a failed write skips to
            ' the next section.
            If csvSaveText <> "" Then
                Try
                    Using sw As StreamWriter = New StreamWriter(Temp_CSVfile & "\" & searchWord1 & ".csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
                        sw.Write(csvSaveText)
                        sw.Close()
                    End Using
                Catch ex As Exception
                    Continue For
                End Try
                ' Only the catalog section is parsed as URL records, and all other sections go to
                ' GetCSV_DATA with their section name.
                If searchWord1 = "CSV_DATA_ALBUM_MAS_CATALOG" Then
                    read_URL_csv(Temp_CSVfile & "\" & searchWord1 & ".csv")
                Else
                    GetCSV_DATA(Temp_CSVfile & "\" & searchWord1 & ".csv", searchWord1)


                End If

            End If


        Next


    End Sub
    Public Sub read_URL_csv(ByRef codePath2 As String)
        Try
            If IO.File.Exists(codePath2) Then
                Dim lineBuffer As String = ""

                ' The first pass only counts non-blank lines, and that count fixes the size of
                ' A_URL.
                lstURL.Items.Clear()
                Dim myStreamReader As StreamReader = New StreamReader(codePath2, System.Text.Encoding.GetEncoding(932))

                Do While (myStreamReader.Peek() > -1)
                    lineBuffer = myStreamReader.ReadLine()
                    If lineBuffer <> "" Then
                        lstURL.Items.Add(lineBuffer)
                    End If

                Loop
                myStreamReader.Close()
            End If


            lstURL.Refresh()
            If lstURL.Items.Count = 0 Then Exit Sub

            Dim MaxLine As Integer
            MaxLine = lstURL.Items.Count
            ReDim A_URL(MaxLine - 1)

            Dim ii As Integer = FreeFile()

            ' ファイルのオープン
            FileOpen(ii, codePath2, OpenMode.Input)
            Dim line_count As Integer
            line_count = 0
            Do Until EOF(ii)
                Try
                    ' Each record is read as two comma-separated fields, a category name and a
                    ' URL. Any read error, such as running past the array, ends the loop quietly.
                    Input(ii, A_URL(line_count).a_CategryName)
                    Input(ii, A_URL(line_count).a_URL)

                Catch ex As Exception
                    Exit Do
                End Try

                line_count = line_count + 1
            Loop

            FileClose(ii)
            Exit Sub

        Catch ex As Exception
            ' Any error abandons the load silently, leaving lstURL and A_URL as far as they got.
            Exit Sub
        End Try
    End Sub

End Class
