' Builds the album order report as a key=value text in the form field printL, reading the order
' screen's controls and several form-level fields. It writes the header lines first, then numbered
' order options, then one product unit with its code, quantity, image file names and numbered unit
' options, and ends with the special instructions and a closing "(^^)" marker. Callers should
' check reportErr afterwards, since any failure sets it and can leave printL only partly built.
' NonCode is set whenever an option is written with an empty code, and the method also rewrites
' some controls and fields (ComboBox8.Text, txt_DATA_ALBUM_AL_HYOU.Text, CoverCode).
Imports LeadTools
Imports LeadTools.Codecs
Imports LeadTools.WinForms
Imports System.IO
Imports System.Data.SqlClient
Imports Dart.Ftp
Imports Dart.PowerTCP.SecureFtp
Imports ICSharpCode
Imports ICSharpCode.SharpZipLib
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Devices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '**************************************
    Private Sub make_printreport_album()
        '関数名：	make_printreport_album
        '機能：		印刷用レポートの作成
        '返り値：	なし
        '機能説明：	プリントレポートを生成する
        '**************************************
        NonCode = False
        '**************************************
        ' プリントレポートのヘッダー部分を作成
        '**************************************
        Dim redt As System.DateTime = Now
        ' The date parts are written without zero padding, so single-digit months and days stay
        ' single digits in CURRENT_DATE, unlike the HH:mm:ss time below.
        Dim iYear As Integer = 0
        Dim iMonth As Integer = 0
        Dim iDay As Integer = 0
        Dim colorF As Boolean = False
        Dim TemplateF As Boolean = False
        iYear = redt.Year
        iMonth = redt.Month
        iDay = redt.Day
        ' Cleared at the start so that after the call reportErr reflects only this run; every
        ' early exit below sets it back to True.
        reportErr = False
        Try
            ' printL is rebuilt from empty on every call, so nothing from an earlier report
            ' carries over.
            printL = ""
            ' お客様番号
            If gpassword = "" Then
                ' With no password the customer number is just gStCode; otherwise the password is
                ' appended after a hyphen.
                printL = "CUSTOMER_NUMBER=" & gStCode & vbCrLf
            Else
                printL = "CUSTOMER_NUMBER=" & gStCode & "-" & gpassword & vbCrLf
            End If
            '袋No
            Dim FukuroNo As String
            Dim cnt As Integer
            ' The "0000000" format zero-pads the bag number to seven digits, so 123 becomes
            ' "0000123"; the same padded value is reused in CUSTOMER_ORDER_ID below.
            FukuroNo = Format(gFukuroNo, "0000000")
            printL = printL & "LAB_ORDER_ID=" & FukuroNo & vbCrLf
            ' メールアドレス
            printL = printL & "CUSTOMER_EMAIL=" & gemailAdress & vbCrLf
            ' 月日
            printL = printL & "CURRENT_DATE=" & iYear & "/" & iMonth _
                                              & "/" & iDay & vbCrLf
            ' 時刻
            printL = printL & "CURRENT_TIME=" & Format(Now, "HH:mm:ss") & vbCrLf
            'OS情報
            printL = printL & "WINDOWS_TYPE=" & Environment.OSVersion.VersionString & vbCrLf
            'PRO-NETバージョン
            printL = printL & "PRG_VER=" & "PRO-NET:" & gVer & vbCrLf
            'メモリー
            printL = printL & "PRIMARY_MEMORY=" & gmemorySize & vbCrLf
            'オーダータイプ
            printL = printL & "ORDER_TYPE=" & gORDER_TYPE & vbCrLf
            'オーダーコード
            printL = printL & "CUSTOMER_ORDER_ID=" & gMacAdress & "_" & FukuroNo & vbCrLf
            ' The flags are tested in order and only the first true one is written; if none is
            ' set, no WORK_APP line appears at all.
            If delga_send Then
                printL = printL & "WORK_APP=DL" & vbCrLf
            ElseIf FF_send Then
                printL = printL & "WORK_APP=FF" & vbCrLf
            ElseIf UseLauncher Then
                printL = printL & "WORK_APP=Launcher" & vbCrLf
            End If
            'オーダーオプション
            printL = printL & "---------------------------------------" & vbCrLf
            ' cnt numbers the order options from 1 and is advanced after each option block written
            ' below.
            cnt = 1
            ' These two options are considered only when the inner panel is shown and the Office
            ' setting is on; the printer-select option is written when CheckBox18 is unchecked.
            If pnl_inner.Visible = True And gUseOffice = True Then
                If CheckBox18.Checked = False Then
                    'Office操作で印刷
                    printL = printL & "ORDER_OPTION_INDEX=" & cnt & vbCrLf
                    printL = printL & "ORDER_OPTION_LABEL=ON true" & vbCrLf
                    printL = printL & "ORDER_OPTION_ID=printer_select" & vbCrLf
                    printL = printL & "ORDER_OPTION_TEXT=true" & vbCrLf
                    printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    cnt += 1
                End If
                If PCLnumber <> "" Then
                    'Office操作でPCL袋No
                    printL = printL & "ORDER_OPTION_INDEX=" & cnt & vbCrLf
                    printL = printL & "ORDER_OPTION_LABEL=PCL袋番号（バーコード入力） " & vbCrLf
                    printL = printL & "ORDER_OPTION_ID=spec_PCLNUMBER" & vbCrLf
                    printL = printL & "ORDER_OPTION_TEXT=" & PCLnumber & vbCrLf
                    printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    cnt += 1
                End If
            End If
            ' The block runs when either a name or a number is given, and the shooting date is
            ' always written then, even if spec_DATE is empty.
            If spec_NAME <> "" Or spec_NUMBER <> "" Then
                Dim idx As Integer
                ' cnt advances once per pass, including idx 1, which has no case, and passes whose
                ' field is empty. Starting at cnt 1 this gives the date index 1, the name index 3
                ' and the number index 4, and cnt ends at 5.
                For idx = 0 To 3
                    Select Case idx
                        Case 0
                            'spec_DATE 日付
                            printL = printL & "ORDER_OPTION_INDEX=" & cnt & vbCrLf
                            printL = printL & "ORDER_OPTION_LABEL=撮影日 " & vbCrLf
                            printL = printL & "ORDER_OPTION_ID=spec_DATE" & vbCrLf
                            printL = printL & "ORDER_OPTION_TEXT=" & spec_DATE & vbCrLf
                            printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                        Case 2
                            'spec_NAME 商品名
                            If spec_NAME <> "" Then
                                printL = printL & "ORDER_OPTION_INDEX=" & cnt & vbCrLf
                                printL = printL & "ORDER_OPTION_LABEL=貴社お客様名など " & vbCrLf
                                printL = printL & "ORDER_OPTION_ID=spec_NAME" & vbCrLf
                                printL = printL & "ORDER_OPTION_TEXT=" & spec_NAME & vbCrLf
                                printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                            End If
                        Case 3
                            'spec_NUMBER オーダー番号
                            If spec_NUMBER <> "" Then
                                printL = printL & "ORDER_OPTION_INDEX=" & cnt & vbCrLf
                                printL = printL & "ORDER_OPTION_LABEL=貴社管理番号など " & vbCrLf
                                printL = printL & "ORDER_OPTION_ID=spec_NUMBER " & vbCrLf
                                printL = printL & "ORDER_OPTION_TEXT=" & spec_NUMBER & vbCrLf
                                printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                            End If
                    End Select
                    cnt += 1
                Next
            End If
            ' The standard cover option is tied to the cover combo being visible, and its code
            ' comes from txt_DATA_ALBUM_AL_HYOU_ID.
            If Hyoushi_nameComboBox.Visible = True Then
                'CMB_Hyoushi_name 表紙消すな
                If txt_DATA_ALBUM_AL_HYOU_ID.Text <> "" Then
                    CoverCode = txt_DATA_ALBUM_AL_HYOU_ID.Text
                Else
                    CoverCode = ""
                End If
                If CoverCode <> "" Then
                    printL = printL & "ORDER_OPTION_INDEX=" & cnt & vbCrLf
                    printL = printL & "ORDER_OPTION_LABEL=標準表紙種別 " & vbCrLf
                    printL = printL & "ORDER_OPTION_ID=stndrd_Cvr_in" & vbCrLf
                    printL = printL & "ORDER_OPTION_TEXT=" & CoverCode & vbCrLf
                    printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    ' Once written, CoverCode is overwritten with "00", so later readers of
                    ' CoverCode see "00" and not the text-box value.
                    CoverCode = "00"
                    cnt += 1
                End If
            End If
            '*****************************************************************************
            Dim optnm As String
            Dim PrCd As String
            Dim PrName As String
            Dim SelDATA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
            PrCd = ""
            PrName = "0"
            ' Only one of the three photo-run options is written, chosen in the order
            ' MakePhotoRunData, MakePhotoRunData_Orignal, sendPhotoRun.
            If MakePhotoRunData = True Then
                Try
                    'フォトランデータの作成
                    optnm = "フォトランデータの作成"
                    ' The DataTable filter matches the option name as a substring, and only the
                    ' first matching row's ALBM_OPTION_CD is used. With no match or any exception,
                    ' the fixed "9999,9999,11" code is used.
                    SelDATA = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & optnm & "%'")
                    If SelDATA.Length <> 0 Then
                        PrCd = SelDATA(0).ALBM_OPTION_CD
                    Else
                        PrCd = "9999,9999,11"
                    End If
                Catch ex As Exception
                    PrCd = "9999,9999,11"
                End Try
                printL = printL & "ORDER_OPTION_INDEX=" & cnt.ToString & vbCrLf
                printL = printL & "ORDER_OPTION_LABEL=フォトランデータの作成" & vbCrLf
                printL = printL & "ORDER_OPTION_ID=" & PrCd & vbCrLf
                ' Only the file names of PR_SOUCE and PR_Photo are written, not their folders.
                printL = printL & "ORDER_OPTION_TEXT=動画用データ" & Path.GetFileName(PR_SOUCE) & _
                                                    ",ターゲット画像" & Path.GetFileName(PR_Photo) & vbCrLf
                printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                cnt += 1
            ElseIf MakePhotoRunData_Orignal = True Then
                Try
                    'フォトランデータの作成
                    optnm = "フォトランデータの作成"
                    SelDATA = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & optnm & "%'")
                    If SelDATA.Length <> 0 Then
                        PrCd = SelDATA(0).ALBM_OPTION_CD
                    Else
                        PrCd = "9999,9999,11"
                    End If
                Catch ex As Exception
                    PrCd = "9999,9999,11"
                End Try
                printL = printL & "ORDER_OPTION_INDEX=" & cnt.ToString & vbCrLf
                printL = printL & "ORDER_OPTION_LABEL=フォトランデータの作成" & vbCrLf
                printL = printL & "ORDER_OPTION_ID=" & PrCd & vbCrLf
                printL = printL & "ORDER_OPTION_TEXT=アルバム用データを使用してフォトランデータの作成" & vbCrLf
                printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                cnt += 1

            ElseIf sendPhotoRun = True Then
                Try
                    'フォトランのお申し込み
                    optnm = "フォトランのお申し込み"
                    SelDATA = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & optnm & "%'")
                    If SelDATA.Length <> 0 Then
                        PrCd = SelDATA(0).ALBM_OPTION_CD
                    Else
                        PrCd = "9999,9999,11"
                    End If
                Catch ex As Exception
                    ' In this branch a failed lookup falls back to "9107,550,11", while a lookup
                    ' that finds no row still gives "9999,9999,11".
                    PrCd = "9107,550,11"
                End Try
                printL = printL & "ORDER_OPTION_INDEX=" & cnt.ToString & vbCrLf
                printL = printL & "ORDER_OPTION_LABEL=フォトランのお申し込み" & vbCrLf
                printL = printL & "ORDER_OPTION_ID=" & PrCd & vbCrLf
                printL = printL & "ORDER_OPTION_TEXT=動画データ" & Path.GetFileName(PR_Move) & _
                                                    ",ターゲット画像" & Path.GetFileName(PR_Photo) & vbCrLf
                printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                cnt += 1
            End If
            'ユニット情報（写真アイテム）
            printL = printL & "---------------------------------------" & vbCrLf
            Dim sCd As String
            Dim ProductTxt As String
            Dim uQ As String
            Dim cnt1 As Integer
            Dim cnt2 As Integer
            Dim ProductID As Integer
            Dim FileExt As String
            Dim CorrectionCount As Integer
            ProductTxt = ""
            'CMB_Hyoushi_name 表紙消すな
            sCd = ""
            uQ = ""
            cnt1 = 0
            cnt2 = 0
            ' The report always describes exactly one unit, so its index is fixed at 1.
            printL = printL & "UNIT_INDEX=1" & vbCrLf
            ProductID = 0
            CorrectionCount = 0
            ' cnt is reused here as the list index, and its option-numbering role ends. The loop
            ' counts list entries with one of the listed image or package extensions, compared in
            ' lower case, so "a.JPG" counts and "b.txt" does not.
            For cnt = 0 To ListBox1.Items.Count - 1
                FileExt = ""
                FileExt = Path.GetExtension(ListBox1.Items(cnt))
                FileExt = FileExt.ToLower()
                If FileExt = ".jpg" Or FileExt = ".jpeg" Or FileExt = ".tif" Or FileExt = ".raw" Or FileExt = ".png" Or
                FileExt = ".eps" Or FileExt = ".zip" Or FileExt = ".tiff" Or FileExt = ".psd" Or FileExt = ".bmp" Or FileExt = ".scrappackage" Or FileExt = ".dlp" Then
                    CorrectionCount += 1
                End If
            Next
            ' For "その他" the description becomes "修正依頼" plus the counted files plus "カット", for
            ' example 修正依頼3カット. RAW development and postcards use the product name alone, and
            ' every other product joins the product name, the order-number label, the quantity
            ' combo and the unit label.
            If ComboBox6.Text = "その他" Then
                printL = printL & "UNIT_PRODUCT_DESCRIPTION=修正依頼" & CorrectionCount & "カット" & vbCrLf
            ElseIf ComboBox6.Text = "RAW現像" Or ComboBox6.Text = "ポストカード" Then
                'RAW現像 
                printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & ComboBox6.Text & vbCrLf
            Else
                printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & ComboBox6.Text & lbl_DATA_ALBUM_AL_ORDER_NUM.Text & _
                ComboBox4.Text & lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text & vbCrLf
            End If

            ProductTxt = ""
            ' 品種
            If ComboBox6.Text = "その他" Then
                'その他分類
                printL = printL & "UNIT_PRODUCT_CODE=" & "8814,1089,11" & vbCrLf
            ElseIf ComboBox6.Text = "中ページプリント" Or ComboBox6.Text = "デザインプリント" Then
                'CMB_DATA_ALBUM_AL_NAKA_SIZE 品名
                ProductTxt = ""
                ' ComboBox8 holds the page count. When its last character is not "P" or "p", the
                ' text must parse as an integer: "20" becomes "20P", while "1" is left as it is.
                ' Text that does not parse, such as "abc", sets reportErr and leaves the method
                ' with no message.
                Dim KILI As Boolean = True
                Dim proname As String
                Dim proSu As Integer
                ProductTxt = ComboBox8.Text
                If ProductTxt <> "" Then
                    proname = ProductTxt.Substring(ProductTxt.Length - 1, 1)
                    If proname.ToUpper <> "P" Then
                        Try
                            KILI = True
                            proSu = Integer.Parse(ProductTxt)
                            If proSu > 1 Then
                                ComboBox8.Text = ProductTxt & "P"
                            End If
                        Catch ex As Exception
                            KILI = False
                            '数値での指定でなかったら終了
                        End Try
                        If KILI = False Then
                            reportErr = True
                            Exit Sub
                        End If
                    End If
                End If
                ' The page number is the text before the first "P", or the whole text when there
                ' is no "P" past position 0, or "1" when the combo is empty. It is multiplied by
                ' the copy count in ComboBox4. A parse failure there goes to the outer Catch.
                uQ = ""
                ProductTxt = ComboBox8.Text
                Dim [suB] As String = ""
                Dim n As Integer = 0
                If ProductTxt <> "" Then
                    n = ProductTxt.IndexOf("P")
                    If n > 0 Then
                        [suB] = ProductTxt.Substring(0, n)
                    Else
                        [suB] = ProductTxt
                    End If
                Else
                    [suB] = "1"
                End If
                Dim suBN As Integer
                Dim suN1 As Integer = 0
                suBN = Integer.Parse([suB])
                suN1 = Integer.Parse(ComboBox4.Text)
                ' suB is a String, so the product is stored as text; for "20P" and 3 copies it
                ' becomes "60".
                [suB] = suBN * suN1

                If DATA_ALBUM_AL_ALBUM_CODE.Text = "" Then
                    NonCode = True
                End If
                ' The comparison converts suB back to a number. Fewer than 10 pages in total use
                ' the base album code, and 10 or more use the titled code in
                ' DATA_ALBUM_AL_ALBUM_CODE_2 when present. For example, "8P" × 1 uses the base
                ' code and "20P" × 1 uses the titled one.
                If [suB] < 10 Then
                    'タイトル無し
                    printL = printL & "UNIT_PRODUCT_CODE=" & DATA_ALBUM_AL_ALBUM_CODE.Text & vbCrLf
                Else
                    If DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "" Then
                        'あり
                        printL = printL & "UNIT_PRODUCT_CODE=" & DATA_ALBUM_AL_ALBUM_CODE_2.Text & vbCrLf

                    Else
                        'タイトル無し
                        printL = printL & "UNIT_PRODUCT_CODE=" & DATA_ALBUM_AL_ALBUM_CODE.Text & vbCrLf
                    End If

                End If
            Else
                ' Base codes other than the fixed "9999,9999,11" are split into three
                ' comma-separated fields. When that fixed code is selected, it is written
                ' unchanged.
                If DATA_ALBUM_AL_ALBUM_CODE.Text <> "9999,9999,11" Then
                    Dim eila As String
                    Dim cmma1 As String = ","
                    Dim eicnt As Integer
                    Dim eisic As Integer
                    Dim kisyu As String
                    Dim size As String
                    Dim eisuN As String
                    Dim coan As Integer = 0

                    kisyu = ""
                    size = ""
                    eisuN = ""

                    eila = DATA_ALBUM_AL_ALBUM_CODE.Text
                    eila = eila.Trim
                    If eila = "" Then
                        NonCode = True
                    End If
                    Dim sstr As String = ""
                    Dim pos As Integer = 0
                    Try
                        If eila <> "" Then
                            ' The split takes the text before the first comma, the text between
                            ' the first and second comma, and the rest. "9999,120,11" gives
                            ' "9999", "120" and "11". A code with no comma makes Substring(0, -1)
                            ' throw, which lands in the Catch and writes the base code unchanged.
                            coan = eila.IndexOf(cmma1)
                            If coan <> 0 Then
                                kisyu = eila.Substring(0, coan)
                            Else
                                kisyu = ""
                            End If
                            eicnt = eila.Length
                            sstr = eila.Substring(coan + 1, eicnt - coan - 1)
                            pos = sstr.IndexOf(cmma1)
                            If pos <> 0 Then
                                size = sstr.Substring(0, pos)
                            Else
                                size = ""
                            End If
                            eisic = sstr.Length
                            eisuN = sstr.Substring(pos + 1, eisic - (pos + 1))
                        End If
                        Dim kisyu1 As String = ""
                        Dim size1 As String = ""
                        Dim eisuN1 As String = ""
                        ' A first field of "9999" takes its first field from the cover code
                        ' instead. With base "9999,120,11" and cover "3005,1,11", the product code
                        ' becomes "3005,120,11".
                        If kisyu = "9999" Then
                            '枠無し
                            If txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
                                eila = txt_DATA_ALBUM_AL_HYOU.Text.Trim
                                If eila <> "" Then
                                    coan = eila.IndexOf(cmma1)
                                    If coan <> 0 Then
                                        kisyu1 = eila.Substring(0, coan)
                                    Else
                                        kisyu1 = ""
                                    End If
                                    eicnt = eila.Length
                                    sstr = eila.Substring(coan + 1, eicnt - coan - 1)
                                    pos = sstr.IndexOf(cmma1)
                                    If pos <> 0 Then
                                        size1 = sstr.Substring(0, pos)
                                    Else
                                        size1 = ""
                                    End If
                                    eisic = sstr.Length
                                    eisuN1 = sstr.Substring(pos + 1, eisic - (pos + 1))
                                End If
                            End If
                            ' The cover's first field is kept in sCd for the "2冊目以上" option
                            ' further down. The cover text box is then set to "9999,9999,11",
                            ' which is what the cover option later writes as its ID. If the cover
                            ' code has no first field, no UNIT_PRODUCT_CODE line is written here.
                            If kisyu1 <> "" Then
                                kisyu = kisyu1
                                sCd = kisyu1
                                ProductTxt = kisyu1
                                printL = printL & "UNIT_PRODUCT_CODE=" & kisyu & "," & size & "," & eisuN & vbCrLf
                                txt_DATA_ALBUM_AL_HYOU.Text = "9999,9999,11"
                            End If
                        Else
                            'タイトル無し
                            printL = printL & "UNIT_PRODUCT_CODE=" & DATA_ALBUM_AL_ALBUM_CODE.Text & vbCrLf
                        End If

                    Catch ex As Exception
                        ' On any parsing error the form-level hinsyuC and sizeC are cleared as
                        ' well, and the base code is written as is.
                        ProductTxt = ""
                        hinsyuC = ""
                        sizeC = ""
                        'タイトル無し
                        printL = printL & "UNIT_PRODUCT_CODE=" & DATA_ALBUM_AL_ALBUM_CODE.Text & vbCrLf
                    End Try
                Else
                    'タイトル無し
                    printL = printL & "UNIT_PRODUCT_CODE=" & DATA_ALBUM_AL_ALBUM_CODE.Text & vbCrLf
                End If

            End If
            ' For page-print products the page-count check and parse are repeated. Because
            ' ComboBox8 was already normalised above, the check normally changes nothing here, and
            ' the quantity becomes pages × copies, for example "20P" with 3 copies gives 60.
            If ComboBox6.Text = "中ページプリント" Or ComboBox6.Text = "デザインプリント" Then
                'CMB_DATA_ALBUM_AL_NAKA_SIZE 品名
                ProductTxt = ""
                Dim KILI As Boolean = True
                Dim proname As String
                Dim proSu As Integer
                ProductTxt = ComboBox8.Text
                If ProductTxt <> "" Then
                    proname = ProductTxt.Substring(ProductTxt.Length - 1, 1)
                    If proname.ToUpper <> "P" Then
                        Try
                            KILI = True
                            proSu = Integer.Parse(ProductTxt)
                            If proSu > 1 Then
                                ComboBox8.Text = ProductTxt & "P"
                            End If
                        Catch ex As Exception
                            KILI = False
                            '数値での指定でなかったら終了
                        End Try
                        If KILI = False Then
                            reportErr = True
                            Exit Sub
                        End If
                    End If
                End If
                uQ = ""
                ProductTxt = ComboBox8.Text
                Dim [suB] As String = ""
                Dim n As Integer = 0
                If ProductTxt <> "" Then
                    n = ProductTxt.IndexOf("P")
                    If n > 0 Then
                        [suB] = ProductTxt.Substring(0, n)
                    Else
                        [suB] = ProductTxt
                    End If
                Else
                    [suB] = "1"
                End If
                Dim suBN As Integer
                Dim suN1 As Integer = 0
                suBN = Integer.Parse([suB])
                suN1 = Integer.Parse(ComboBox4.Text)
                [suB] = suBN * suN1
                printL = printL & "UNIT_QUANTITY=" & [suB] & vbCrLf
            Else
                ' For other products the quantity comes from the first source that applies: the
                ' visible TextBox13, the counted files for "その他", 1 when a titled code other than
                ' "0" exists, and otherwise the copy count in ComboBox4.
                If TextBox13.Visible = True Then
                    printL = printL & "UNIT_QUANTITY=" & TextBox13.Text & vbCrLf
                Else
                    If ComboBox6.Text = "その他" Then
                        printL = printL & "UNIT_QUANTITY=" & CorrectionCount & vbCrLf
                    Else
                        If DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "" And DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "0" Then
                            'タイトル有の際の点数設定
                            printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                        Else
                            'タイトル無のとき
                            printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                        End If
                    End If
                End If
            End If
            '画像設定
            If ListBox1.Items.Count <> 0 Then
                ' One PRODUCT_IMAGE_FILE_NAME line is written per list entry, in list order and
                ' with its text unchanged. An empty list still writes one line with no name.
                For cnt1 = 0 To ListBox1.Items.Count - 1
                    Dim strA As String
                    strA = ListBox1.Items(cnt1)
                    printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & strA & vbCrLf
                Next
            Else
                printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & "" & vbCrLf
            End If

            ' cnt2 numbers the unit options from 1, and each block below raises it just before
            ' writing its index.
            cnt2 = 0
            '面 / パージ 設定
            If ComboBox7.Text <> "" Then
                If ComboBox7.Text <> "----------" Then
                    If ComboBox7.Text <> "RAW現像" Then
                        cnt2 = cnt2 + 1
                        printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                        printL = printL & "UNIT_OPTION_LABEL=サイズ " & ComboBox7.Text & vbCrLf
                        printL = printL & "UNIT_OPTION_ID=" & "9999,9999,11" & vbCrLf
                        printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                    End If
                End If
            End If
            '便設定
            ProductTxt = ""
            ' This third check of ComboBox8 also accepts a "面" suffix, so "2面" is kept. Unlike the
            ' earlier checks, a failure here shows a message box asking for the input again before
            ' setting reportErr and leaving.
            Dim KILL As Boolean = True
            Dim nm_su As Integer
            nm_su = 0
            ProductTxt = ComboBox8.Text
            If ProductTxt <> "" Then
                Dim pgene As String
                pgene = ProductTxt.Substring(ProductTxt.Length - 1, 1)
                If pgene.ToUpper <> "P" And pgene <> "面" Then
                    Try
                        KILL = True
                        nm_su = Integer.Parse(ProductTxt)
                        If nm_su > 1 Then
                            ComboBox8.Text = ProductTxt & "P"
                        End If
                    Catch ex As Exception
                        KILL = False
                        '数値での指定でなかったら終了
                    End Try
                    If KILL = False Then
                        MessageBox.Show("入力内容に不備があります。" & vbCrLf & "再度ご入力お願いいたします。")
                        reportErr = True
                        Exit Sub
                    End If
                End If
            End If
            ' The page-count option is written whenever the combo is visible and not on the
            ' separator, even when its text is empty.
            If ComboBox8.Visible = True Then
                If ComboBox8.Text <> "----------" Then
                    'CMB_PODUCT_size3  ページ数
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=ページ数 " & ComboBox8.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=" & "9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                End If
            End If
            'サイズ設定
            ProductTxt = ""
            uQ = ""
            Dim n1 As Integer = 0
            Dim proSu1 As Integer
            proSu1 = 0
            ProductTxt = ComboBox8.Text
            ' uQ becomes the number before "面" if there is one, or else the number before "P", or
            ' else the whole text. "4面" gives "4", "20P" gives "20" and an empty combo gives "".
            n1 = ProductTxt.IndexOf("面")
            If n1 > 0 Then
                uQ = ProductTxt.Substring(0, n1)
            Else
                uQ = ProductTxt
                n1 = ProductTxt.IndexOf("P")
                If n1 > 0 Then
                    uQ = ProductTxt.Substring(0, n1)
                Else
                    uQ = ProductTxt
                End If
            End If
            Dim pageS As Integer = 0
            Dim SU As Integer = 0
            ' The number of sides or pages counts as 1 when empty or "0". The copy count comes
            ' from ComboBox4, or from TextBox13 when only that is visible, or stays 0 when neither
            ' is. pageS is their product, so "20P" with 3 copies gives 60. Any parse error sets
            ' pageS to 0, though SU may already hold a value.
            Try
                If uQ = "0" Or uQ = "" Then
                    proSu1 = 1
                Else
                    proSu1 = Integer.Parse(uQ)
                End If

                If ComboBox4.Visible = True Then
                    SU = Integer.Parse(ComboBox4.Text)
                ElseIf TextBox13.Visible = True Then
                    SU = Integer.Parse(TextBox13.Text)
                End If
                pageS = SU * proSu1
            Catch ex As Exception
                pageS = 0
            End Try
            ' The "2冊目以上" option is written only when there are at least two copies, the product
            ' is not a page print and a titled code exists. Its quantity is the number of extra
            ' copies, so 3 copies give 2.
            If SU > 1 Then
                Dim cnt3 As Integer = 0
                cnt3 = SU - 1
                If ComboBox6.Text = "中ページプリント" Or ComboBox6.Text = "デザインプリント" Then
                    'CMB_PODUCT_size3  ページ数
                ElseIf DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "" Then
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=2冊目以上" & vbCrLf
                    Dim eila As String
                    Dim cmma1 As String = ","
                    Dim eicnt As Integer
                    Dim eisic As Integer
                    Dim kisyu As String
                    Dim size As String
                    Dim eisuN As String
                    Dim coan As Integer = 0

                    kisyu = ""
                    size = ""
                    eisuN = ""

                    eila = DATA_ALBUM_AL_ALBUM_CODE_2.Text
                    eila = eila.Trim
                    If eila = "" Then
                        NonCode = True
                    End If
                    Dim sstr As String = ""
                    Dim pos As Integer = 0
                    ' The titled code is split the same way as the base code. A first field of
                    ' "9999" is replaced by the cover field saved in sCd, and when sCd is empty no
                    ' UNIT_OPTION_ID line is written for this option.
                    Try
                        If eila <> "" Then
                            coan = eila.IndexOf(cmma1)
                            If coan <> 0 Then
                                kisyu = eila.Substring(0, coan)
                            Else
                                kisyu = ""
                            End If
                            eicnt = eila.Length
                            sstr = eila.Substring(coan + 1, eicnt - coan - 1)
                            pos = sstr.IndexOf(cmma1)
                            If pos <> 0 Then
                                size = sstr.Substring(0, pos)
                            Else
                                size = ""
                            End If
                            eisic = sstr.Length
                            eisuN = sstr.Substring(pos + 1, eisic - (pos + 1))
                        End If
                        Dim kisyu1 As String = ""
                        Dim size1 As String = ""
                        Dim eisuN1 As String = ""
                        If kisyu = "9999" Then
                            If sCd = "" Then
                            Else
                                printL = printL & "UNIT_OPTION_ID=" & sCd & "," & size & "," & eisuN & vbCrLf
                            End If
                        Else
                            'タイトル無し
                            printL = printL & "UNIT_OPTION_ID=" & DATA_ALBUM_AL_ALBUM_CODE_2.Text & vbCrLf
                        End If

                    Catch ex As Exception
                        hinsyuC = ""
                        sizeC = ""
                        'タイトル無し
                        printL = printL & "UNIT_OPTION_ID=" & DATA_ALBUM_AL_ALBUM_CODE_2.Text & vbCrLf
                    End Try
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=" & cnt3.ToString & vbCrLf
                End If
            End If
            'ユニット内オプション
            Dim ii As Integer
            ' The twelve option name and code boxes are scanned in order. cnt2 is raised as soon
            ' as a name is found, so an exception later in the slot is swallowed by the empty
            ' Catch but the index stays used.
            For ii = 0 To 11
                Dim opname As String = ""
                Dim opcode As String = ""
                Dim r As Integer = 0
                Try
                    If optNameTxt(ii).Text <> "" Then
                        cnt2 = cnt2 + 1
                        opname = optNameTxt(ii).Text
                        opcode = optCodeTxt(ii).Text
                        If opcode = "" Then
                            NonCode = True
                        End If
                        ' A name listed in the OPT_PAGE_QUA table takes uQ, the per-copy page or
                        ' side count, as its quantity. Exit Try then leaves the slot so that no
                        ' later branch writes it a second time.
                        Dim csvitem4() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow
                        csvitem4 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.Select()
                        If csvitem4.Length > 0 Then
                            For r = 0 To csvitem4.Length - 1
                                If opname = csvitem4(r).OPTION_NM Then
                                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                                    printL = printL & "UNIT_OPTION_LABEL=" & opname & vbCrLf
                                    printL = printL & "UNIT_OPTION_ID=" & opcode & vbCrLf
                                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                                    printL = printL & "UNIT_QUANTITY=" & uQ & vbCrLf
                                    Exit Try
                                End If
                            Next
                        End If
                        ' A name listed in the OPT_PAGE_QU table takes pageS, the page count ×
                        ' copies, as its quantity. It is checked only after the first table, so a
                        ' name in both tables uses uQ.
                        Dim csvitem5() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow
                        csvitem5 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.Select()
                        If csvitem5.Length > 0 Then
                            For r = 0 To csvitem5.Length - 1
                                If opname = csvitem5(r).OPTION_NM Then
                                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                                    printL = printL & "UNIT_OPTION_LABEL=" & opname & vbCrLf
                                    printL = printL & "UNIT_OPTION_ID=" & opcode & vbCrLf
                                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                                    printL = printL & "UNIT_QUANTITY=" & pageS.ToString & vbCrLf
                                    Exit Try
                                End If
                            Next
                        End If
                        '枚数
                        If opname = "修正依頼" Then
                            printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                            printL = printL & "UNIT_OPTION_LABEL=" & opname & vbCrLf
                            printL = printL & "UNIT_OPTION_ID=" & opcode & vbCrLf
                            printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                            printL = printL & "UNIT_QUANTITY=" & CorrectionCount & vbCrLf
                        Else
                            printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                            printL = printL & "UNIT_OPTION_LABEL=" & opname & vbCrLf
                            printL = printL & "UNIT_OPTION_ID=" & opcode & vbCrLf
                            printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                            If CheckQuantitySet(opname) = True Then
                                printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                            Else
                                printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
            'CMB_Hyoushi_nameTemp
            If ComboBox9.Visible = True And ComboBox9.Text <> "" And ComboBox9.Text <> "-" Then
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & lbl_ALBUM_AL_IN_UVMEN.Text & " " & ComboBox9.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_ALBUM_AL_IN_UVMEN_CODE.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                printL = printL & "UNIT_QUANTITY=" & pageS & vbCrLf
                If txt_ALBUM_AL_IN_UVMEN_CODE.Text = "" Then
                    NonCode = True
                End If
            End If
            'CMB_Hyoushi_nameTemp
            If mensituComboBox.Visible = True And mensituComboBox.Text <> "" Then
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & lbl_ALBUM_AL_IN_MEN.Text & " " & mensituComboBox.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_ALBUM_AL_IN_MEN_CODE.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                If txt_ALBUM_AL_IN_MEN_CODE.Text = "" Then
                    NonCode = True
                End If
            End If
            'ALBUM_AL_BASE_COL
            If ComboBox2.Visible = True And ComboBox2.Text <> "" Then
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & lbl_ALBUM_AL_BASE_COL.Text & " " & ComboBox2.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_ALBUM_AL_BASE_COL_CODE.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                printL = printL & "UNIT_QUANTITY=1" & vbCrLf

                If txt_ALBUM_AL_BASE_COL_CODE.Text = "" Then
                    NonCode = True
                End If
            End If
            'CMB_PODUCT_size3  色調 
            If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True And cmb_DATA_ALBUM_AL_BB_STYLE.Text <> "" Then
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text & " " & cmb_DATA_ALBUM_AL_BB_STYLE.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_BB_STYLE_code.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                printL = printL & "UNIT_QUANTITY=1" & vbCrLf

                If txt_DATA_ALBUM_AL_BB_STYLE_code.Text = "" Then
                    NonCode = True
                End If
            End If
            'CMB_Hyoushi_nameTemp
            If Hyoushi_nameComboBox.Visible = True And Hyoushi_nameComboBox.Text <> "" Then
                ' colorF is cleared before the cover option and is set only when the cover colour
                ' code is used as the cover's own ID. The colour option further down reads it.
                colorF = False
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & lbl_DATA_ALBUM_AL_HYOU.Text & " " & Hyoushi_nameComboBox.Text & vbCrLf
                '表紙の枠の処理
                If txt_DATA_ALBUM_AL_HYOU.Text = "0" Then
                    If grpOption1.Visible = True And ComboBox15.Text <> "" Then
                        If txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text <> "" And txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text <> "9999,9999,11" Then
                            printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text & vbCrLf
                            colorF = True
                        End If
                    ElseIf grpOption2.Visible = True And ComboBox1.Text <> "" And colorF = False Then
                        If txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text <> "" And txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text <> "9999,9999,11" Then
                            printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text & vbCrLf
                            TemplateF = True
                        End If
                    Else
                        printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU.Text & vbCrLf
                    End If
                Else
                    printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU.Text & vbCrLf
                End If
                If txt_DATA_ALBUM_AL_HYOU.Text = "" Then
                    NonCode = True
                End If
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                If CheckQuantitySet(Hyoushi_nameComboBox.Text) = True Then
                    printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                Else
                    printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                End If
                ' An automatically added cover item, when named, follows the cover as its own
                ' option with the same quantity rule.
                If txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text <> "" Then
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=" & txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    If CheckQuantitySet(Hyoushi_nameComboBox.Text) = True Then
                        printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                    Else
                        printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                    End If
                    If txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = "" Then
                        NonCode = True
                    End If
                End If
            End If
            If grpOption1.Visible = True And ComboBox15.Text <> "" And ComboBox15.Text <> "-" Then
                'CMB_Hyoushi_nameTemp
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & grpOption1.Text & " " & ComboBox15.Text & vbCrLf
                ' When the colour code has already served as the cover's ID, this option writes
                ' the fixed code instead of repeating it, and it resets colorF.
                If colorF = True Then
                    printL = printL & "UNIT_OPTION_ID=" & "9999,9999,11" & vbCrLf
                    colorF = False
                Else
                    printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text & vbCrLf
                    If txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = "" Then
                        NonCode = True
                    End If
                End If
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                If CheckQuantitySet(ComboBox15.Text) = True Then
                    printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                Else
                    printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                End If
            End If
            If grpOption2.Visible = True And ComboBox1.Text <> "" And ComboBox1.Text <> "-" Then
                'CMB_Hyoushi_nameTemp
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & grpOption2.Text & " " & ComboBox1.Text & vbCrLf
                ' TemplateF works like colorF for the template code; when the cover has already
                ' used the template code as its ID, this option writes the fixed code instead.
                If TemplateF = True Then
                    printL = printL & "UNIT_OPTION_ID=" & "9999,9999,11" & vbCrLf
                    TemplateF = False
                Else
                    printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text & vbCrLf
                    If txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = "" Then
                        NonCode = True
                    End If
                End If
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                If CheckQuantitySet(ComboBox1.Text) = True Then
                    printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                Else
                    printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                End If
            End If
            If grpOption3.Visible = True And ComboBox10.Text <> "" And ComboBox10.Text <> "-" Then
                'CMB_Hyoushi_nameTemp
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & grpOption3.Text & " " & ComboBox10.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                If CheckQuantitySet(ComboBox10.Text) = True Then
                    printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                Else
                    printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                End If
                'CMB_Hyoushi_name_ShadowKokuin
                If txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = "" Then
                    NonCode = True
                End If
            End If
            'ALBM_NM
            'CMB_Hyoushi_nameTemp

            If gNameTok = True Then
                If Alb_Plate_name <> "" Then
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=" & "プレート&箔押し用ネーム" & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=" & "9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & Alb_Plate_name & vbCrLf
                    If CheckQuantitySet("プレート&箔押し用ネーム") = True Then
                        printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                    Else
                        printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                    End If
                End If
                If Alb_Plate_Date <> "" Then
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=" & "プレート&箔押し用日付" & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=" & "9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & Alb_Plate_Date & vbCrLf
                    If CheckQuantitySet("プレート&箔押し用日付") = True Then
                        printL = printL & "UNIT_QUANTITY=" & ComboBox4.Text & vbCrLf
                    Else
                        printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                    End If
                End If
            End If
            ' The box option takes its quantity straight from cmbBoxQuantity, not from the copy
            ' count.
            If Box_nameComboBox.Text <> "-" And Box_nameComboBox.Text <> "" And Box_nameComboBox.Text <> "-" Then
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=" & Box_nameComboBox.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_BOX.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                printL = printL & "UNIT_QUANTITY=" & cmbBoxQuantity.Text & vbCrLf
                If txt_DATA_ALBUM_AL_BOX.Text = "" Then
                    NonCode = True
                End If
            End If
            If ComboBox11.Visible = True And ComboBox11.Text <> "" And ComboBox11.Text <> "-" Then
                cnt2 = cnt2 + 1
                printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                printL = printL & "UNIT_OPTION_LABEL=ボックスカラー  " & ComboBox11.Text & vbCrLf
                printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_BOX_COL.Text & vbCrLf
                printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf

                If txt_DATA_ALBUM_AL_BOX_COL.Text = "" Then
                    NonCode = True
                End If
            End If
            'ミニブック関連
            Dim opflag As Integer = 0
            opflag = 0
            ' min_a is the number of mini books, defaulting to 1 when the field is empty, "0" or
            ' not a number. When a second code exists, one mini book uses the first code and more
            ' than one use the second code. A value below 1 writes no mini-book option. The
            ' quantity line repeats cmbMiniQuantity_1's text as it stands.
            If MinibookComboBox.Visible = True And MinibookComboBox.Text <> "-" And MinibookComboBox.Text <> "" And MinibookComboBox.Text <> "-" Then

                Dim min_a As Integer
                min_a = 1
                If cmbMiniQuantity_1.Text <> "" And cmbMiniQuantity_1.Text <> "0" Then
                    Try
                        min_a = Integer.Parse(cmbMiniQuantity_1.Text)
                    Catch ex As Exception
                        min_a = 1
                    End Try
                End If
                If txt_DATA_ALBUM_AL_MINI2.Text <> "" And txt_DATA_ALBUM_AL_MINI2.Text <> "0" Then
                    If min_a = 1 Then
                        cnt2 = cnt2 + 1
                        printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                        printL = printL & "UNIT_OPTION_LABEL=ミニブック " & MinibookComboBox.Text & vbCrLf
                        printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_MINI.Text & vbCrLf
                        printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL = printL & "UNIT_QUANTITY=" & cmbMiniQuantity_1.Text & vbCrLf
                        If txt_DATA_ALBUM_AL_MINI.Text = "" Then
                            NonCode = True
                        End If
                    ElseIf min_a > 1 Then
                        If txt_DATA_ALBUM_AL_MINI2.Text <> "" And txt_DATA_ALBUM_AL_MINI2.Text <> "0" Then
                            cnt2 = cnt2 + 1
                            printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                            printL = printL & "UNIT_OPTION_LABEL=ミニブック" & MinibookComboBox.Text & vbCrLf
                            printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_MINI2.Text & vbCrLf
                            printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                            printL = printL & "UNIT_QUANTITY=" & cmbMiniQuantity_1.Text & vbCrLf
                            If txt_DATA_ALBUM_AL_MINI2.Text = "" Then
                                NonCode = True
                            End If
                        End If

                    End If
                Else
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=ミニブック " & MinibookComboBox.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_MINI.Text & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=" & cmbMiniQuantity_1.Text & vbCrLf
                    If txt_DATA_ALBUM_AL_MINI.Text = "" Then
                        NonCode = True
                    End If
                End If

                ' The mini-book colour option is considered only inside the mini-book block, so it
                ' is never written without a mini book.
                If ComboBox12.Visible = True And ComboBox12.Text <> "" And ComboBox12.Text <> "-" Then
                    cnt2 = cnt2 + 1
                    printL = printL & "UNIT_OPTION_INDEX=" & cnt2.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=ミニブックカラー " & ComboBox12.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=" & txt_DATA_ALBUM_AL_MINI_COL_CODE.Text & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=" & "1" & vbCrLf
                    If txt_DATA_ALBUM_AL_MINI_COL_CODE.Text = "" Then
                        NonCode = True
                    End If
                End If
            End If
            printL = printL & "---------------------------------------" & vbCrLf
            printL = printL & "---------------------------------------" & vbCrLf
            ' The special instruction value starts on the same line as its key. The plate name and
            ' date are listed here whether or not gNameTok is set.
            printL = printL & "Special_Instraction="
            If Alb_Plate_name <> "" Then
                printL = printL & "プレート&箔押し用ネーム : " & Alb_Plate_name & vbCrLf
            End If
            If Alb_Plate_Date <> "" Then
                printL = printL & "プレート&箔押し用日付 : " & Alb_Plate_Date & vbCrLf
            End If

            ' A visible custom-template combo adds the template name before the free text from
            ' TextBox2.
            If ComboBox13.Visible = True Then
                printL = printL & "カスタムテンプレート名:" & ComboBox13.Text & vbCrLf & TextBox2.Text & vbCrLf
            Else
                printL = printL & TextBox2.Text & vbCrLf
            End If
            ' The report ends with this marker and no trailing line break.
            printL = printL & "(^^)"

        Catch ex As Exception
            ' Any unexpected error is logged with the current time and its message, and reportErr
            ' is set; printL keeps whatever was built up to that point.
            lstInfo.Items.Add("プリントレポート作成時にエラー発生" & Now)
            lstInfo.Items.Add(ex.Message)
            reportErr = True
            Exit Sub
        End Try

    End Sub

End Class
