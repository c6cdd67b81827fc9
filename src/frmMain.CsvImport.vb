' Reads a comma-separated text file decoded as Shift_JIS and loads it into one table of the form's
' typed dataset, chosen by a table key string. It then saves every pending dataset change to the
' database through the table adapter manager and deletes the source file. Each record becomes one
' new row whose columns are filled by position. Within each field, CR LF pairs become the letter n
' and, in all cases but one, spaces become underscores. Most tables also have a fixed number of
' leading fields wrapped in commas. Before reading, the row count of every dataset table is saved,
' so that if parsing or adding a row throws, the rows added during this call are removed again; a
' separate logout routine closes the Ftp1 connection when it reports being connected.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CSVファイル登録
    ''' </summary>
    ''' <param name="filename">ファイル名</param>
    Private Sub GetCSV_DATA(ByVal filename As String, ByVal dbname As String)

        ' The Using block disposes the parser on every exit path, including the early Exit Sub
        ' after a failed save further down.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser _
                    (filename, System.Text.Encoding.GetEncoding("shift_jis"))

            ' Column ordinal of the field being stored; each case resets it to 0 for every record
            ' so fields land in columns 0, 1, 2 and so on.
            Dim index As Integer
            ' Holds the fields of the one record just parsed; it is replaced on every pass of the
            ' read loop.
            Dim currentField As String()
            ' Row count per table taken before any record is read, so the outer Catch can tell
            ' which rows this call added. For example, a table holding 10 rows when the import
            ' starts is later trimmed back to exactly those 10.
            Dim rowCounts As New Dictionary(Of DataTable, Integer)
            ' Every table in the dataset is recorded, not just the target, because the rollback
            ' loop in the outer Catch walks all tables and looks each one up here.
            For Each t As DataTable In ALBUM_DBDataSet.Tables
                rowCounts(t) = t.Rows.Count
            Next

            ' Errors from parsing, building or adding rows reach the outer Catch and trigger the
            ' rollback; a failed save is caught by its own inner Try instead and does not roll
            ' anything back.
            Try
                'Microsoft.VisualBasic.FileIO.FieldType.Delimited 
                'フィールドは区切り文字で区切られていることを示す 
                '(Microsoft.VisualBasic.FileIO.FieldType.FixedWidth 
                'フィールド長が固定されていることを示す) 
                MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited

                '区切り文字を指定 (コンマとする) 
                MyReader.SetDelimiters(",")

                ' Each pass consumes exactly one record inside the matching case, and dbname never
                ' changes, so the same case runs for every record of the file.
                While Not MyReader.EndOfData
                    ' The key picks both the target table and how many leading fields are wrapped
                    ' in commas; the cases differ only in those two things, plus the space
                    ' handling of one case.
                    Select Case dbname
                        ' Album records: every field is stored after the line-break and space
                        ' substitutions, with no comma wrapping.
                        Case "CSV_DATA_ALBUM_AL_ALBUM"
                            ' ReadFields honours quoted fields, so one field may itself contain
                            ' commas or line breaks; those embedded line breaks are what the CR LF
                            ' replacement below rewrites.
                            currentField = MyReader.ReadFields
                            index = 0
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUMRow
                            ' The new row stays detached from the table until Rows.Add, so columns
                            ' beyond the number of fields in the record keep their default values.
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM.Newdbo_CSV_DATA_ALBUM_AL_ALBUMRow

                            ' Fields map to columns purely by position; a record with more fields
                            ' than the table has columns makes the indexer throw, which sends
                            ' control to the outer Catch and its rollback.
                            For Each str As String In currentField
                                ' Only the two-character CR LF pair is replaced, e.g. "line1" CR
                                ' LF "line2" becomes "line1nline2"; a bare LF or CR is left
                                ' unchanged.
                                str = str.Replace(vbCrLf, "n")
                                ' Only the ASCII space is replaced, e.g. "A 4" becomes "A_4";
                                ' other whitespace characters pass through unchanged.
                                str = str.Replace(" ", "_")
                                dbRow(index) = str
                                index = index + 1
                            Next

                            ' Adding puts the row in the Added state, so the later UpdateAll
                            ' inserts it; any constraint defined on the table is checked here, and
                            ' a violation throws into the outer Catch.
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM.Rows.Add(dbRow)

                        ' Size records: only field 0 is wrapped, so "S1" is stored as ",S1,".
                        ' Anything that later matches against these columns has to use the same
                        ' wrapped form.
                        Case "CSV_DATA_ALBUM_AL_SIZE"
                            currentField = MyReader.ReadFields
                            index = 0
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Newdbo_CSV_DATA_ALBUM_AL_SIZERow

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                ' With index > 0 as the test, only ordinal 0 takes the wrapping
                                ' branch.
                                If index > 0 Then
                                    dbRow(index) = str
                                Else
                                    ' Wrapping happens after the substitutions, so "A 4" in field
                                    ' 0 ends up as ",A_4,".
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next

                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Rows.Add(dbRow)

                        ' Page records: fields 0 and 1 are wrapped (index > 1). The row is created
                        ' before ReadFields here, which has the same effect because it stays
                        ' detached until Rows.Add.
                        Case "CSV_DATA_ALBUM_AL_PAGE"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Newdbo_CSV_DATA_ALBUM_AL_PAGERow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 1 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next

                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Rows.Add(dbRow)

                        ' Base colour records: only field 0 is wrapped.
                        Case "CSV_DATA_ALBUM_AL_BASE_COL"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Newdbo_CSV_DATA_ALBUM_AL_BASE_COLRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 0 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next

                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Rows.Add(dbRow)

                        ' Fields 0 to 2 are wrapped (index > 2) and the rest are stored as they
                        ' are.
                        Case "CSV_DATA_ALBUM_AL_IN_MEN"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Newdbo_CSV_DATA_ALBUM_AL_IN_MENRow
                            currentField = MyReader.ReadFields
                            index = 0
                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Rows.Add(dbRow)

                        ' Fields 0 to 3 are wrapped (index > 3), one more leading field than the
                        ' previous case.
                        Case "CSV_DATA_ALBUM_AL_IN_UVMEN"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Newdbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
                            currentField = MyReader.ReadFields
                            index = 0
                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 3 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Rows.Add(dbRow)

                        ' Fields 0 and 1 are wrapped (index > 1).
                        Case "CSV_DATA_ALBUM_AL_HYOU"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Newdbo_CSV_DATA_ALBUM_AL_HYOURow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 1 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Rows.Add(dbRow)

                        ' Fields 0 to 2 are wrapped (index > 2).
                        Case "CSV_DATA_ALBUM_AL_HYOU_AUTOADD"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Newdbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Rows.Add(dbRow)

                        ' Fields 0 to 2 are wrapped (index > 2).
                        Case "CSV_DATA_ALBUM_AL_HYOU_COL"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Newdbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Rows.Add(dbRow)

                        ' Fields 0 to 2 are wrapped (index > 2).
                        Case "CSV_DATA_ALBUM_AL_HYOU_TEMP"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Newdbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Rows.Add(dbRow)

                        ' Fields 0 to 3 are wrapped (index > 3).
                        Case "CSV_DATA_ALBUM_AL_HYOU_SECOL"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Newdbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 3 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Rows.Add(dbRow)

                        ' Fields 0 to 4 are wrapped (index > 4). For the record K,1,2,3,4,X the
                        ' stored values are ",K,", ",1,", ",2,", ",3,", ",4," and "X".
                        Case "CSV_DATA_ALBUM_AL_HYOU_ID"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Newdbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 4 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Rows.Add(dbRow)

                        ' Box records: fields 0 and 1 are wrapped (index > 1).
                        Case "CSV_DATA_ALBUM_AL_BOX"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Newdbo_CSV_DATA_ALBUM_AL_BOXRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 1 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Rows.Add(dbRow)

                        ' Fields 0 to 2 are wrapped (index > 2).
                        Case "CSV_DATA_ALBUM_AL_BOX_COL"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Newdbo_CSV_DATA_ALBUM_AL_BOX_COLRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Rows.Add(dbRow)

                        ' Fields 0 to 3 are wrapped (index > 3).
                        Case "CSV_DATA_ALBUM_AL_MINI"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Newdbo_CSV_DATA_ALBUM_AL_MINIRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 3 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Rows.Add(dbRow)

                        ' Rows for this key go into the typed table and row class named
                        ' dbo_SV_DATA_ALBUM_AL_MINI_COL, so renaming either the key or that table
                        ' must keep the two in step; fields 0 to 2 are wrapped.
                        Case "CSV_DATA_ALBUM_AL_MINI_COL"
                            Dim dbRow As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow
                            dbRow = ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Newdbo_SV_DATA_ALBUM_AL_MINI_COLRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Rows.Add(dbRow)

                        ' Option records: fields 0 to 5 are wrapped (index > 5), the widest
                        ' wrapped prefix together with the album code case.
                        Case "CSV_DATA_ALBUM_AL_OPT"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Newdbo_CSV_DATA_ALBUM_AL_OPTRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 5 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Rows.Add(dbRow)
                        ' No field is wrapped; each field is stored after the two substitutions
                        ' only.
                        Case "CSV_DATA_ALBUM_AL_OPT_PAGE_QU"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.Newdbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                dbRow(index) = str
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.Rows.Add(dbRow)

                        ' A separate key and table from the one above despite the similar name;
                        ' likewise no wrapping.
                        Case "CSV_DATA_ALBUM_AL_OPT_PAGE_QUA"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.Newdbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                dbRow(index) = str
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.Rows.Add(dbRow)

                        ' No wrapping; fields are stored after the substitutions only.
                        Case "CSV_DATA_ALBUM_AL_OPT_ORDER_QU"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.Newdbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                dbRow(index) = str
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.Rows.Add(dbRow)

                        ' Unlike every other case, spaces are kept here: only CR LF pairs are
                        ' replaced and no field is wrapped, so "12 34" is stored unchanged.
                        Case "CSV_DATA_ALBUM_AL_ORDER_NUM"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Newdbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                dbRow(index) = str
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Rows.Add(dbRow)
                        ' Fields 0 to 5 are wrapped (index > 5).
                        Case "CSV_DATA_ALBUM_AL_ALBUM_CODE"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Newdbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 5 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Rows.Add(dbRow)
                        ' No wrapping; fields are stored after the substitutions only.
                        Case "CSV_DATA_ALBUM_MAS_SIZE"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE.Newdbo_CSV_DATA_ALBUM_MAS_SIZERow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                dbRow(index) = str
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE.Rows.Add(dbRow)
                        ' Fields 0 to 2 are wrapped (index > 2).
                        Case "CSV_DATA_ALBUM_AL_BB_STYLE"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Newdbo_CSV_DATA_ALBUM_AL_BB_STYLERow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                If index > 2 Then
                                    dbRow(index) = str
                                Else
                                    dbRow(index) = "," & str & ","
                                End If
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Rows.Add(dbRow)
                        ' No wrapping; spaces and CR LF pairs are still substituted.
                        Case "CSV_DATA_ALBUM_AL_PUT_NAMEDATE"
                            Dim dbRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow
                            dbRow = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.Newdbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow
                            currentField = MyReader.ReadFields
                            index = 0

                            For Each str As String In currentField
                                str = str.Replace(vbCrLf, "n")
                                str = str.Replace(" ", "_")
                                dbRow(index) = str
                                index = index + 1
                            Next
                            ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.Rows.Add(dbRow)
                    End Select
                End While

                ' Saving waits until the whole file has been read, so a record that fails to parse
                ' or add stops the import before anything reaches the database.
                Try

                    ' UpdateAll sends every pending change in every table of the dataset,
                    ' including changes made elsewhere before this call, not only the rows just
                    ' imported.
                    TableAdapterManager1.UpdateAll(ALBUM_DBDataSet)
                Catch ex As Exception
                    ' The message shows only the exception text; no rollback runs on this path.
                    MessageBox.Show(ex.Message)
                    ' Returning here keeps the added rows in the dataset as pending inserts and
                    ' leaves the source file in place, because the delete below is skipped.
                    Exit Sub
                End Try

                ' Closing here releases the file before the delete; the Using block alone would
                ' only close it after this whole block finishes.
                MyReader.Close()

                Try
                    ' The file is deleted only after a successful save; a failure to delete is
                    ' swallowed, so the file stays and the user is not told.
                    IO.File.Delete(filename)
                Catch ex As Exception
                End Try

            Catch ex As Exception
                ' Rollback: each table is trimmed back to the row count saved before reading,
                ' whichever table the failed record was meant for.
                For Each t As DataTable In ALBUM_DBDataSet.Tables
                    ' Walks from the last row down to the saved count. With 10 rows saved and 13
                    ' present, i runs 12, 11, 10 and removes three rows; if nothing was added the
                    ' range is empty. Going backwards keeps the remaining indices valid while rows
                    ' are removed.
                    For i As Integer = t.Rows.Count - 1 To rowCounts(t) Step -1
                        ' RemoveAt takes the row out of the collection rather than marking it
                        ' deleted, so the next UpdateAll sends nothing to the database for it.
                        t.Rows.RemoveAt(i)
                    Next
                Next
                ' The error is reported only after the dataset has been restored to its state
                ' before the import.
                MessageBox.Show(ex.Message)
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Closes the Ftp1 connection only when it reports being connected, and swallows any error from
    ''' Close so that a failed close does not stop the caller.
    ''' </summary>
    Private Sub Logout()
        ' The Connected check means Close is not called on a connection that already reports being
        ' closed.
        If Ftp1.Connected = True Then
            'ログアウト
            Try
                Ftp1.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
