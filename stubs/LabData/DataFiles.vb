' Stand-in: writes the lab's databases and album CSV with made-up products (no real lab data).
' dataDir\db_print_new.mdb   SQLite file standing in for the Access print database (print, resize,
'                            school and customer-specific (CSTM) product tables)
' dataDir\ALBUM_DB.mdb       SQLite file standing in for the empty Access album database the program
'                            copies from NullDB before it loads the album CSV (tables, no rows)
' dataDir\FENVINIX_MASTER.db SQLite file standing in for the SQL Server customer master (PCTORHK_DB)
' webDir\album_csvs_realtime_7.html  the album CSV in the sectioned format Remake_CSV splits, Shift_JIS
' The tables and columns are those of the program's typed DataSets (src/*DataSet*.Designer.vb,
' src/order_set_*.Designer.vb).
Imports System.IO
Imports System.Text
Imports Mono.Data.Sqlite

''' <summary>
''' Write creates both folders and then builds four files from scratch: three SQLite databases and
''' one HTML page that holds the album CSV. Open deletes any existing database file first, so a
''' rerun replaces the old contents rather than adding to them. The print database is filled inside
''' one transaction using IdTable, Rows and Links. Rows takes each row as its id followed by the
''' column values, and Links numbers its link rows from 1 over a flat list of id pairs, so "1, 1, 1,
''' 2" gives rows (1, 1, 1) and (2, 1, 2). The album database gets its tables but no rows, and the
''' customer master gets three rows whose unnamed columns hold empty text or zero. The CSV page
''' wraps each section's lines between two copies of its "#" marker inside a pre block and is
''' written as Shift_JIS.
''' </summary>
Public Module DataFiles

    Public Sub Write(ByVal dataDir As String, ByVal webDir As String)
        Directory.CreateDirectory(dataDir)
        Directory.CreateDirectory(webDir)
        WritePrintDb(Path.Combine(dataDir, "db_print_new.mdb"))
        WriteAlbumDb(Path.Combine(dataDir, "ALBUM_DB.mdb"))
        WriteCustomerDb(Path.Combine(dataDir, "FENVINIX_MASTER.db"))
        WriteAlbumCsv(Path.Combine(webDir, "album_csvs_realtime_7.html"))
    End Sub

    ' ---------------------------------------------------------------- helpers

    Private Function Open(ByVal file As String) As SqliteConnection
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Dim cn As New SqliteConnection("Data Source=" & file & ";Version=3")
        cn.Open()
        Return cn
    End Function

    Private Sub Exec(ByVal cn As SqliteConnection, ByVal sql As String)
        Using cmd As New SqliteCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Inserts one row; the values go in as parameters.</summary>
    Private Sub Insert(ByVal cn As SqliteConnection, ByVal table As String, ByVal columns As String(), ByVal values As Object())
        Dim marks As New List(Of String)
        For i As Integer = 0 To columns.Length - 1
            marks.Add("@p" & i)
        Next
        Dim quoted As New List(Of String)
        For Each c In columns
            quoted.Add("[" & c & "]")
        Next
        Using cmd As New SqliteCommand("INSERT INTO [" & table & "] (" & String.Join(", ", quoted) & ") VALUES (" & String.Join(", ", marks) & ")", cn)
            For i As Integer = 0 To columns.Length - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i, If(values(i), DBNull.Value)))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>A table with an integer key "id" and the given columns (*_id integer, others text).</summary>
    Private Sub IdTable(ByVal cn As SqliteConnection, ByVal table As String, ByVal ParamArray columns As String())
        Dim defs As New List(Of String) From {"[id] INTEGER PRIMARY KEY AUTOINCREMENT"}
        For Each c In columns
            defs.Add("[" & c & "] " & If(c.EndsWith("_id"), "INTEGER", "TEXT"))
        Next
        Exec(cn, "CREATE TABLE [" & table & "] (" & String.Join(", ", defs) & ")")
    End Sub

    ''' <summary>Rows given as id followed by the column values.</summary>
    Private Sub Rows(ByVal cn As SqliteConnection, ByVal table As String, ByVal columns As String(), ByVal ParamArray rows As Object()())
        Dim cols As New List(Of String) From {"id"}
        cols.AddRange(columns)
        For Each r In rows
            Insert(cn, table, cols.ToArray(), r)
        Next
    End Sub

    ''' <summary>Link rows (a_id, b_id) for each pair, ids numbered from 1.</summary>
    Private Sub Links(ByVal cn As SqliteConnection, ByVal table As String, ByVal a As String, ByVal b As String, ByVal ParamArray pairs As Integer())
        Dim id As Integer = 1
        For i As Integer = 0 To pairs.Length - 1 Step 2
            Insert(cn, table, {"id", a, b}, {id, pairs(i), pairs(i + 1)})
            id += 1
        Next
    End Sub

    ' ---------------------------------------------------------------- print database

    Private Sub WritePrintDb(ByVal file As String)
        Using cn = Open(file)
            Using tx = cn.BeginTransaction()
                ' print
                IdTable(cn, "tb_print_list", "name")
                IdTable(cn, "tb_print_size", "list_id", "name", "code", "label")
                IdTable(cn, "tb_print_surface", "name", "code", "label")
                IdTable(cn, "tb_print_laminate", "name", "code", "label")
                IdTable(cn, "tb_print_size_surface_link", "size_id", "surface_id")
                IdTable(cn, "tb_print_size_laminate_link", "size_id", "laminate_id")
                Exec(cn, "CREATE TABLE [xml_ver] ([id] INTEGER PRIMARY KEY AUTOINCREMENT, [ver_no] INTEGER, [ver_date] DATETIME)")
                Rows(cn, "tb_print_list", {"name"},
                     {1, "ポートレート"}, {2, "デジタルスナップ"}, {3, "ポストカード"})
                Rows(cn, "tb_print_size", {"list_id", "name", "code", "label"},
                     {1, 1, "六切", "P6G", ""}, {2, 1, "四切", "P4G", "大きいサイズは仕上がりまで3日かかります"},
                     {3, 2, "L判", "DL", ""}, {4, 2, "2L判", "D2L", ""}, {5, 3, "はがき", "PCH", ""})
                Rows(cn, "tb_print_surface", {"name", "code", "label"},
                     {1, "光沢", "GL", ""}, {2, "ディープマット", "DM", "落ち着いた質感の面です"},
                     {3, "メタリック", "MT", ""}, {4, "絹目", "SL", ""})
                Rows(cn, "tb_print_laminate", {"name", "code", "label"},
                     {1, "マットラミネート", "LM", ""}, {2, "光沢ラミネート", "LG", "ラミネートは四切以下のみ"})
                Links(cn, "tb_print_size_surface_link", "size_id", "surface_id", 1, 1, 1, 2, 1, 3, 2, 1, 2, 2, 3, 1, 3, 4, 4, 1, 4, 2, 4, 4, 5, 1)
                Links(cn, "tb_print_size_laminate_link", "size_id", "laminate_id", 1, 1, 1, 2, 2, 1)
                Insert(cn, "xml_ver", {"id", "ver_no", "ver_date"}, {1, 3, New DateTime(2024, 4, 1)})

                ' resize
                IdTable(cn, "tb_resize_list", "name")
                IdTable(cn, "tb_resize_size", "list_id", "name", "code", "resize_pix", "coment")
                IdTable(cn, "tb_resize_surface", "name", "code")
                IdTable(cn, "tb_resize_size_surface_link", "size_id", "surface_id")
                IdTable(cn, "tb_resize_goods", "name", "code", "cut")
                IdTable(cn, "tb_resize_size_goods_link", "size_id", "goods_id")
                IdTable(cn, "tb_resize_goods_option", "name", "code", "resize_pix")
                IdTable(cn, "tb_resize_goods_goods_option_link", "goods_id", "goods_option_id")
                Rows(cn, "tb_resize_list", {"name"},
                     {1, "データリサイズ"}, {2, "アルバム用リサイズ"})
                Rows(cn, "tb_resize_size", {"list_id", "name", "code", "resize_pix", "coment"},
                     {1, 1, "2L (1500px)", "R2L", "1500", ""},
                     {2, 1, "A4 (3000px)", "RA4", "3000", "長辺3000pxに縮小します"},
                     {3, 2, "スクエア (2000px)", "RSQ", "2000", ""})
                Rows(cn, "tb_resize_surface", {"name", "code"},
                     {1, "光沢", "SG"}, {2, "ディープマット", "SDM"})
                Links(cn, "tb_resize_size_surface_link", "size_id", "surface_id", 1, 1, 1, 2, 2, 1, 3, 1, 3, 2)
                Rows(cn, "tb_resize_goods", {"name", "code", "cut"},
                     {1, "トリミングなし", "GN", "0"}, {2, "全面トリミング", "GC", "1"})
                Links(cn, "tb_resize_size_goods_link", "size_id", "goods_id", 1, 1, 1, 2, 2, 1, 3, 1, 3, 2)
                Rows(cn, "tb_resize_goods_option", {"name", "code", "resize_pix"},
                     {1, "製本なし", "ON", ""}, {2, "簡易製本", "OB", "1800"})
                Links(cn, "tb_resize_goods_goods_option_link", "goods_id", "goods_option_id", 1, 1, 1, 2, 2, 1)

                ' school
                IdTable(cn, "tb_school_list", "name")
                IdTable(cn, "tb_school_size", "list_id", "name", "code")
                IdTable(cn, "tb_school_surface", "name", "code")
                IdTable(cn, "tb_school_laminate", "name", "code")
                IdTable(cn, "tb_school_size_surface_link", "size_id", "surface_id")
                IdTable(cn, "tb_school_size_laminate_link", "size_id", "laminate_id")
                Rows(cn, "tb_school_list", {"name"},
                     {1, "卒業アルバム用"}, {2, "行事写真"})
                Rows(cn, "tb_school_size", {"list_id", "name", "code"},
                     {1, 1, "六切", "S6"}, {2, 1, "四切", "S4"}, {3, 2, "L判", "SL"}, {4, 2, "2L判", "S2L"})
                Rows(cn, "tb_school_surface", {"name", "code"},
                     {1, "光沢", "SSG"}, {2, "絹目", "SSS"})
                Rows(cn, "tb_school_laminate", {"name", "code"},
                     {1, "マットラミネート", "SLM"}, {2, "光沢ラミネート", "SLG"})
                Links(cn, "tb_school_size_surface_link", "size_id", "surface_id", 1, 1, 1, 2, 2, 1, 3, 1, 3, 2, 4, 1, 4, 2)
                Links(cn, "tb_school_size_laminate_link", "size_id", "laminate_id", 1, 1, 1, 2, 2, 1)

                ' customer-specific (CSTM) products
                IdTable(cn, "tb_cstm", "name", "code", "code_increase", "code_sample")
                IdTable(cn, "tb_page", "name", "code")
                IdTable(cn, "tb_minibook", "name", "code", "code_increase", "code_sample")
                IdTable(cn, "tb_option", "name", "code", "code_sample")
                IdTable(cn, "tb_cstm_page_link", "cstm_id", "page_id")
                IdTable(cn, "tb_cstm_minibook_link", "cstm_id", "minibook_id")
                IdTable(cn, "tb_cstm_option_link", "cstm_id", "option_id")
                IdTable(cn, "tb_minibook_option_link", "minibook_id", "option_id")
                ' names from the fixed list frmMain_Shown puts in CSTM_Tb_albmNameComboBox (frmMain.FormShown.vb)
                Rows(cn, "tb_cstm", {"name", "code", "code_increase", "code_sample"},
                     {1, "ジュレ", "CS1", "CS1P", "CS1S"}, {2, "プライム", "CS2", Nothing, Nothing})
                Rows(cn, "tb_page", {"name", "code"},
                     {1, "20ページ", "20"}, {2, "30ページ", "30"}, {3, "40ページ", "40"})
                Rows(cn, "tb_minibook", {"name", "code", "code_increase", "code_sample"},
                     {1, "ミニブック", "MB1", "MB1P", "MB1S"}, {2, "ミニブック(2冊)", "MB2", Nothing, Nothing})
                Rows(cn, "tb_option", {"name", "code", "code_sample"},
                     {1, "化粧箱", "OPB", Nothing}, {2, "名入れ", "OPN", "OPN-S"},
                     {3, "色校正", "OPC", Nothing}, {4, "同じ表紙", "OPM", Nothing})
                Links(cn, "tb_cstm_page_link", "cstm_id", "page_id", 1, 1, 1, 2, 2, 2, 2, 3)
                Links(cn, "tb_cstm_minibook_link", "cstm_id", "minibook_id", 1, 1, 2, 1, 2, 2)
                Links(cn, "tb_cstm_option_link", "cstm_id", "option_id", 1, 1, 1, 3, 2, 1, 2, 2, 2, 3)
                Links(cn, "tb_minibook_option_link", "minibook_id", "option_id", 1, 4, 2, 4)
                tx.Commit()
            End Using
        End Using
    End Sub

    ' ---------------------------------------------------------------- album database (empty)

    ''' <summary>Album tables and their columns, in the column order GetCSV_DATA fills them; each
    ''' table also has the key ID.</summary>
    Private ReadOnly AlbumTables As String()() = {
        New String() {"dbo_CSV_DATA_ALBUM_AL_ALBUM", "ALBM_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE", "ALBM_NM", "ALBM_SZ", "PG_NM", "TXTR_NM", "LMNT_NM", "CVR_NM", "ALBM_CD", "RPRNT_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_BASE_COL", "ALBM_NM", "CLR_NM", "BS_COL", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_BB_STYLE", "ALBM_NM", "ALBM_SZ", "LMNT_NM", "CVR_NM", "ALBM_OPTION_NM", "STYLE_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_BOX", "ALBM_NM", "ALBM_SZ", "BOX_NM", "BOX_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_BOX_COL", "ALBM_NM", "ALBM_SZ", "BOX_NM", "BOX_OPTION", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_HYOU", "ALBM_NM", "SZ_NM", "CVR_NM", "PG_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD", "ALBM_NM", "SZ_NM", "CVR_NM", "ADD_OPTN_NM", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_HYOU_COL", "ALBM_NM", "SZ_NM", "CVR_NM", "CLR_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_HYOU_ID", "ALBM_NM", "SZ_NM", "PG_NM", "OPTION_CD", "CVR_NM", "CVR_ID"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL", "ALBM_NM", "SZ_NM", "CVR_NM", "TMP_NM", "BK_CLR_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP", "ALBM_NM", "SZ_NM", "CVR_NM", "TMP_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_IN_MEN", "ALBM_NM", "SZ_NM", "CVR_NM", "TXTR_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_IN_UVMEN", "ALBM_NM", "SZ_NM", "TXTR_NM", "CVR_NM", "LMNT_NM", "LABEL", "OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_MINI", "ALBM_NM", "ALBM_SZ", "PG_NM", "IN_UVMEN_NM", "MNBK_NM", "OPTION_CD", "RPRNT_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_OPT", "ALBM_NM", "ALBM_SZ", "PG_NM", "CVR_NM", "LMNT_NM", "DODAISI_COL", "ALBM_OPTION_NM", "ALBM_OPTION_CD"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU", "OPTION_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU", "OPTION_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA", "OPTION_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_ORDER_NUM", "ALBM_NM", "LABEL", "UNIT_NM", "TYPE"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_PAGE", "ALBM_NM", "SZ_NM", "PG_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE", "ALBM_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_AL_SIZE", "ALBM_NM", "SZ_NM"},
        New String() {"dbo_CSV_DATA_ALBUM_MAS_SIZE", "SZ_NM", "REAL_SZ_NM"},
        New String() {"dbo_SV_DATA_ALBUM_AL_MINI_COL", "ALBM_NM", "ALBM_SZ", "MNBK_NM", "MNBK_OPTIN_NM", "OPTION_CD"}}

    Private Sub WriteAlbumDb(ByVal file As String)
        Using cn = Open(file)
            For Each t In AlbumTables
                Dim defs As New List(Of String)
                For i As Integer = 1 To t.Length - 1
                    defs.Add("[" & t(i) & "] TEXT")
                Next
                defs.Add("[ID] INTEGER PRIMARY KEY AUTOINCREMENT")
                Exec(cn, "CREATE TABLE [" & t(0) & "] (" & String.Join(", ", defs) & ")")
            Next
        End Using
    End Sub

    ' ---------------------------------------------------------------- customer master

    ''' <summary>The PCTORHK_DB columns; the text ones are listed in TextColumns, all others are
    ''' numeric.</summary>
    Private ReadOnly CustomerColumns As String() = (
        "MFA_TOKCD MFA_TOKNM MFA_TOKRK MFA_TKKNM1 MFA_TKKNM2 MFA_YUBIN MFA_ADRES1 MFA_ADRES2 MFA_SIME MFA_TEL MFA_FAX MFA_FKISU " &
        "MFA_SDSCD MFA_DSKBN MFA_DNOKBN MFA_DNO MFA_NTKBN MFA_UKKBN MFA_TAXKN1 MFA_TAXKN2 MFA_UKSYA MFA_SKKBN MFA_SKTUKI MFA_SKHI " &
        "MFA_TKKBN MFA_CSCD MFA_DMNM MFA_SHKBN1 MFA_SHKBN2 MFA_SHKBN3 MFA_SHKBN4 MFA_SHKBN5 MFA_SHKBN6 MFA_SHKBN7 MFA_SHKBN8 " &
        "MFA_HONTEN MFA_EIGCD MFA_HIKBN MFA_TOKREI MFA_SKMEI MFA_TKSEI MFA_HTJUN MFA_SHKBN MFA_BKKETA MFA_OKURI MFA_FCSCD MFA_HKSBR " &
        "MFA_GTKBN MFA_SDFMT MFA_MEIGYO MFA_INKBN MFA_SNJKBN MFA_SYATNO MFA_TRHCD MFA_WSKBN MFA_SMKBN MFA_CSKBN MFA_PCLKBN MFA_NENGJ " &
        "MFA_HSKBN MFA_YOBI MFA_RHKBN MFA_RKING MFA_SNKBN MFA_KHKBN MFA_SPNKBN MFA_YUBIN2 MFA_SYKOZA MFA_GENZ1 MFA_GENZ2 MFA_GENZ3 " &
        "MFA_GENZ4 MFA_GENZ5 MFA_GENZ6 MFA_GENZ7 MFA_GENZ8 MFA_GENZ9 MFA_GENZ10 MFA_PJDKBN MFA_PLNSKN MFA_SKSOUF MFA_SPKBN MFA_LSTFY " &
        "MFA_KSUMU MFA_EGPCD1 MFA_EGPRT1 MFA_EGPCD2 MFA_EGPRT2 MFA_EGSYA1 MFA_EGSYR1 MFA_EGSYA2 MFA_EGSYR2 MFA_EGSYA3 MFA_EGSYR3 " &
        "MFA_YJKN1 MFA_YJKN2 MFA_YJKN3 MFA_YJKN4 MFA_YJKN5 MFA_YJKN6 MFA_YJKN7 MFA_YJKN8 MFA_YJKN9 MFA_YJKN10 MFA_111 MFA_YJKN11 " &
        "MFA_YJKN12 MFA_YJKN13 MFA_YJKN14 MFA_YJKN15 MFA_YJKN16 MFA_YJKN17 MFA_YJKN18 MFA_YJKN19 MFA_ROKCD2 MFA_INPUT MAF_UPDATE " &
        "MFA_INBSYO MFA_INSYA MFA_UPSYA MFA_UPKBN1 MFA_UPKBN2 MFA_UPKBN3 MFA_UPKBN4 MFA_UPKBN5 MFA_YJKN20").Split(" "c)

    Private ReadOnly TextColumns As New HashSet(Of String)(
        "MFA_TOKNM MFA_TOKRK MFA_TKKNM1 MFA_TKKNM2 MFA_YUBIN MFA_ADRES1 MFA_ADRES2 MFA_TEL MFA_FAX MFA_DMNM MFA_HKSBR MFA_SDFMT MFA_INKBN MFA_SNJKBN MFA_SYATNO MFA_TRHCD MFA_KSUMU".Split(" "c))

    Private Sub WriteCustomerDb(ByVal file As String)
        Using cn = Open(file)
            Dim defs As New List(Of String)
            For Each c In CustomerColumns
                If c = "MFA_TOKCD" Then
                    defs.Add("[MFA_TOKCD] NUMERIC NOT NULL PRIMARY KEY")
                Else
                    defs.Add("[" & c & "] " & If(TextColumns.Contains(c), "TEXT", "NUMERIC"))
                End If
            Next
            Exec(cn, "CREATE TABLE [PCTORHK_DB] (" & String.Join(", ", defs) & ")")
            ' code, name, short name (shown after a barcode scan), kana 1, kana 2, postcode (the column holds 6 characters), address 1, address 2, phone
            Customer(cn, 123456D, "フォトスタジオ見本 本店", "見本写真館", "ﾐﾎﾝｼｬｼﾝｶﾝ", "", "100001", "東京都千代田区見本町1-1", "見本ビル1F", "03-0000-0001")
            Customer(cn, 20001D, "写真工房テスト", "工房テスト", "ｼｬｼﾝｺｳﾎﾞｳ", "", "530001", "大阪府大阪市北区例町2-2", "", "06-0000-0002")
            Customer(cn, 30002D, "スタジオ架空 駅前店", "架空駅前", "ｽﾀｼﾞｵｶｸｳ", "ｴｷﾏｴﾃﾝ", "460001", "愛知県名古屋市中区仮町3-3", "", "052-000-0003")
        End Using
    End Sub

    Private Sub Customer(ByVal cn As SqliteConnection, ByVal code As Decimal, ByVal name As String, ByVal shortName As String,
                         ByVal kana1 As String, ByVal kana2 As String, ByVal postcode As String, ByVal address1 As String,
                         ByVal address2 As String, ByVal tel As String)
        Dim values As New List(Of Object)
        For Each c In CustomerColumns
            Select Case c
                Case "MFA_TOKCD" : values.Add(code)
                Case "MFA_TOKNM" : values.Add(name)
                Case "MFA_TOKRK" : values.Add(shortName)
                Case "MFA_TKKNM1" : values.Add(kana1)
                Case "MFA_TKKNM2" : values.Add(kana2)
                Case "MFA_YUBIN" : values.Add(postcode)
                Case "MFA_ADRES1" : values.Add(address1)
                Case "MFA_ADRES2" : values.Add(address2)
                Case "MFA_TEL" : values.Add(tel)
                Case "MFA_FAX" : values.Add("")
                Case "MFA_PCLKBN" : values.Add(1D)
                Case Else
                    values.Add(If(TextColumns.Contains(c), CObj(""), CObj(0D)))
            End Select
        Next
        Insert(cn, "PCTORHK_DB", CustomerColumns, values.ToArray())
    End Sub

    ' ---------------------------------------------------------------- album CSV

    ''' <summary>Sections of the album CSV: the section's marker line, the CSV lines, the marker
    ''' line again. A marker that is the start of a longer one (AL_HYOU / AL_HYOU_COL, AL_OPT /
    ''' AL_OPT_PAGE_QU / AL_OPT_PAGE_QUA, AL_BOX / AL_BOX_COL, AL_MINI / AL_MINI_COL, AL_ALBUM /
    ''' AL_ALBUM_CODE) comes first, so each section starts at its own marker. Fields that hold
    ''' several values are quoted ("A4,A5"); the loader wraps the leading columns in commas and
    ''' the later list columns are written wrapped already. 0 stands for "any" (a cover's page list
    ''' PG_NM is "0" or a list such as ",20P,30P,", frmMain.AlbumCoverSelect.vb).
    ''' The text is plain ASCII, so it reads the same as Shift_JIS or as UTF-8.</summary>
    Private ReadOnly AlbumSections As String()() = {
        New String() {"CSV_DATA_ALBUM_MAS_SIZE",
            "A4,A4(297x210)", "A5,A5(210x148)", "SQ20,SQUARE20(200x200)"},
        New String() {"CSV_DATA_ALBUM_AL_ALBUM",
            "PHOTOBOOK_S", "PHOTOBOOK_P"},
        New String() {"CSV_DATA_ALBUM_AL_ALBUM_CODE",
            "PHOTOBOOK_S,A4,20P,0,0,0,PBS-A4-20,RPS-A4",
            "PHOTOBOOK_S,A4,30P,0,0,0,PBS-A4-30,RPS-A4",
            "PHOTOBOOK_S,A5,0,0,0,0,PBS-A5,RPS-A5",
            "PHOTOBOOK_P,0,0,0,0,0,PBP-ALL,RPP"},
        New String() {"CSV_DATA_ALBUM_AL_SIZE",
            "PHOTOBOOK_S,A4", "PHOTOBOOK_S,A5", "PHOTOBOOK_P,A4", "PHOTOBOOK_P,SQ20"},
        New String() {"CSV_DATA_ALBUM_AL_PAGE",
            """PHOTOBOOK_S"",""A4,A5"",20P", "PHOTOBOOK_S,A4,30P",
            "PHOTOBOOK_P,0,20P", "PHOTOBOOK_P,SQ20,40P"},
        New String() {"CSV_DATA_ALBUM_AL_BASE_COL",
            "PHOTOBOOK_S,0,WHITE_BASE,Base color,BC1", "PHOTOBOOK_S,BLACK,BLACK_BASE,Base color,BC2"},
        New String() {"CSV_DATA_ALBUM_AL_IN_MEN",
            "PHOTOBOOK_S,""A4,A5"",""HARD_COVER,SOFT_COVER"",GLOSSY,Paper,M01",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,MATTE,Paper,M02",
            "PHOTOBOOK_P,0,LEATHER,PEARL,Paper,M11"},
        New String() {"CSV_DATA_ALBUM_AL_IN_UVMEN",
            "PHOTOBOOK_S,""A4,A5"",""GLOSSY,MATTE"",0,NO_LAMINATE,Laminate,U00",
            "PHOTOBOOK_S,A4,GLOSSY,0,UV_COAT,Laminate,U01",
            "PHOTOBOOK_P,0,PEARL,0,UV_COAT,Laminate,U11"},
        New String() {"CSV_DATA_ALBUM_AL_HYOU",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,0,Cover,C01",
            "PHOTOBOOK_S,""A4,A5"",SOFT_COVER,0,Cover,C02",
            "PHOTOBOOK_P,0,LEATHER,0,Cover,C11"},
        New String() {"CSV_DATA_ALBUM_AL_HYOU_AUTOADD",
            "PHOTOBOOK_P,0,LEATHER,GIFT_SLEEVE,A91"},
        New String() {"CSV_DATA_ALBUM_AL_HYOU_COL",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,BLACK,Cover color,K01",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,WHITE,Cover color,K02",
            "PHOTOBOOK_P,0,LEATHER,BROWN,Leather color,K11"},
        New String() {"CSV_DATA_ALBUM_AL_HYOU_TEMP",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,SIMPLE,Cover design,T01",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,CLASSIC,Cover design,T02"},
        New String() {"CSV_DATA_ALBUM_AL_HYOU_SECOL",
            "PHOTOBOOK_S,""A4,A5"",HARD_COVER,CLASSIC,NAVY,Back color,B01"},
        New String() {"CSV_DATA_ALBUM_AL_HYOU_ID",
            "PHOTOBOOK_S,""A4,A5"",0,C01,HARD_COVER,CV001",
            "PHOTOBOOK_S,""A4,A5"",0,C02,SOFT_COVER,CV002",
            "PHOTOBOOK_P,0,0,C11,LEATHER,CV011"},
        New String() {"CSV_DATA_ALBUM_AL_BOX",
            "PHOTOBOOK_S,""A4,A5"",PAPER_BOX,X01", "PHOTOBOOK_P,0,WOOD_BOX,X11"},
        New String() {"CSV_DATA_ALBUM_AL_BOX_COL",
            "PHOTOBOOK_S,""A4,A5"",PAPER_BOX,WHITE,XC1", "PHOTOBOOK_P,0,WOOD_BOX,NATURAL,XC2"},
        New String() {"CSV_DATA_ALBUM_AL_MINI",
            "PHOTOBOOK_S,""A4,A5"",0,0,MINI_BOOK,N01,R01"},
        New String() {"CSV_DATA_ALBUM_AL_MINI_COL",
            "PHOTOBOOK_S,""A4,A5"",MINI_BOOK,SAME_COVER,NC1"},
        New String() {"CSV_DATA_ALBUM_AL_OPT",
            "PHOTOBOOK_S,""A4,A5"",0,0,0,0,NAME_PRINT,O01",
            "PHOTOBOOK_S,A4,0,HARD_COVER,0,0,FOIL_STAMP,O02",
            "PHOTOBOOK_P,0,0,0,0,0,GIFT_BOX,O11"},
        New String() {"CSV_DATA_ALBUM_AL_OPT_PAGE_QU",
            "2", "4", "6"},
        New String() {"CSV_DATA_ALBUM_AL_OPT_PAGE_QUA",
            "10", "20"},
        New String() {"CSV_DATA_ALBUM_AL_OPT_ORDER_QU",
            "1", "2", "3"},
        New String() {"CSV_DATA_ALBUM_AL_ORDER_NUM",
            "PHOTOBOOK_S,Quantity,books,1", "PHOTOBOOK_P,Quantity,books,1"},
        New String() {"CSV_DATA_ALBUM_AL_BB_STYLE",
            "PHOTOBOOK_S,""A4,A5"",0,"",0,"",0,FLAT,Binding,S01",
            "PHOTOBOOK_P,0,0,"",0,"",0,LAY_FLAT,Binding,S11"},
        New String() {"CSV_DATA_ALBUM_MAS_CATALOG",
            "PHOTOBOOK_S,http://127.0.0.1:8080/soft/albumkun/information/info.html"}}

    Private Sub WriteAlbumCsv(ByVal file As String)
        Dim sb As New StringBuilder()
        sb.Append("<html><head><title>album csv</title></head><body><pre>" & vbCrLf)
        For Each s In AlbumSections
            sb.Append("#" & s(0) & vbCrLf)
            For i As Integer = 1 To s.Length - 1
                sb.Append(s(i) & vbCrLf)
            Next
            sb.Append("#" & s(0) & vbCrLf)
        Next
        sb.Append("</pre></body></html>" & vbCrLf)
        IO.File.WriteAllText(file, sb.ToString(), Encoding.GetEncoding("shift_jis"))
    End Sub
End Module
