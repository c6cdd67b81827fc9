' Builds an order report as a text block of KEY=value lines and stores it in the shared printL
' field; it reads form controls, global order values and two in-memory data tables. The report is
' written top to bottom in a fixed order: a customer and order header, numbered order options
' (optional spec fields and at most one photo-run entry), then one product unit with its code,
' quantity, image file names and numbered unit options, and finally the special instructions and a
' closing marker. Order options are numbered by item_ctr and unit options by opt_id, so each
' counter only counts its own section. Any exception stops the build, leaves printL holding the
' part already appended, and logs the error to lstInfo.
Imports System.IO
Imports System.Resources
Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Math
Imports ICSharpCode.SharpZipLib.Checksums
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Net.NetworkInformation


Imports System.Threading.Thread

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns nothing; callers must read printL after the call. The report is rebuilt from scratch
    ''' on every call, and later sections rely on HITSU2 and opt_id values computed earlier in the
    ''' same pass.
    ''' </summary>
    Private Sub make_printreport_CSTM()

        Try
            Dim ss As String
            Dim selctd As Boolean
            Dim opt_id As Integer = 0
            Dim item_ctr As Integer = 1

            ' Clearing first keeps repeated calls from appending to the previous report.
            printL = ""


            ' The password is joined with a hyphen only when it is non-empty. For example, gStCode
            ' "123" with gpassword "ab" gives CUSTOMER_NUMBER=123-ab, and an empty gpassword gives
            ' CUSTOMER_NUMBER=123.
            If gpassword = "" Then
                printL = "CUSTOMER_NUMBER=" & gStCode & vbCrLf
            Else
                printL = "CUSTOMER_NUMBER=" & gStCode & "-" & gpassword & vbCrLf
            End If

            ' Zero-pads gFukuroNo to seven digits, so 42 becomes 0000042. The same padded value is
            ' reused in both LAB_ORDER_ID and CUSTOMER_ORDER_ID.
            ss = Format((gFukuroNo), "0000000")


            printL &= "LAB_ORDER_ID=" & ss & vbCrLf
            printL &= "CUSTOMER_EMAIL=" & gemailAdress & vbCrLf

            ' Date and time come from two separate clock reads, Today and Now.
            printL &= "CURRENT_DATE=" & Format(Today, "yyyy/MM/dd") & vbCrLf

            printL &= "CURRENT_TIME=" & Format(Now, "HH:mm:ss") & vbCrLf

            printL &= "WINDOWS_TYPE=" & Environment.OSVersion.VersionString & vbCrLf
            printL &= "PRG_VER=Transporter:" & gVer & vbCrLf
            ' The customer order id joins gMacAdress and the padded number with an underscore.
            printL &= "CUSTOMER_ORDER_ID=" & gMacAdress & "_" & ss & vbCrLf
            printL &= "---------------------------------------" & vbCrLf

            ' opt_id numbers the UNIT_OPTION entries below and is raised just before each one is
            ' written, so the first unit option gets index 1.
            opt_id = 0

            item_ctr = 1
            ' The spec block is written only when a name or a number is present. In that case the
            ' date entry is always written, even if spec_DATE is empty.
            If spec_NAME <> "" Or spec_NUMBER <> "" Then


                ' item_ctr goes up on every pass, including passes where an empty slot writes
                ' nothing, so indexes can skip. For example, an empty spec_NAME with a set
                ' spec_NUMBER gives indexes 1 and 3, and a following photo-run option then gets 4.
                ' If the block is skipped entirely, the photo-run option gets index 1.
                For cntt As Integer = 0 To 2


                    Select Case cntt
                        Case 0
                            printL &= "ORDER_OPTION_INDEX=" & CStr(item_ctr) & vbCrLf
                            printL &= "ORDER_OPTION_LABEL=撮影日 " & vbCrLf
                            printL &= "ORDER_OPTION_ID=spec_DATE" & vbCrLf
                            printL &= "ORDER_OPTION_TEXT=" & spec_DATE & vbCrLf

                            printL &= "ORDER_OPTION_QUANTITY=1" & vbCrLf

                        Case 1
                            If spec_NAME <> "" Then
                                printL &= "ORDER_OPTION_INDEX=" & CStr(item_ctr) & vbCrLf
                                printL &= "ORDER_OPTION_LABEL=貴社お客様名など " & vbCrLf
                                printL &= "ORDER_OPTION_ID=spec_NAME" & vbCrLf
                                printL &= "ORDER_OPTION_TEXT=" & spec_NAME & vbCrLf

                                printL &= "ORDER_OPTION_QUANTITY=1" & vbCrLf
                            End If
                        Case 2
                            If spec_NUMBER <> "" Then
                                printL &= "ORDER_OPTION_INDEX=" & CStr(item_ctr) & vbCrLf
                                printL &= "ORDER_OPTION_LABEL=貴社管理番号など " & vbCrLf
                                printL &= "ORDER_OPTION_ID=spec_NUMBER " & vbCrLf
                                printL &= "ORDER_OPTION_TEXT=" & spec_NUMBER & vbCrLf

                                printL &= "ORDER_OPTION_QUANTITY=1" & vbCrLf

                            End If

                    End Select

                    item_ctr = item_ctr + 1

                Next


            End If


            ' At most one of the three photo-run options is written, chosen in the order
            ' MakePhotoRunData, MakePhotoRunData_Orignal, sendPhotoRun. Each option looks up its
            ' code by label name.
            Dim opt_id_ As String = ""
            Dim opt_Name_ As String = ""
            If MakePhotoRunData = True Then



                Try
                    opt_Name_ = "フォトランデータの作成"

                    ' category
                    Dim foundd As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()
                    ' A LIKE filter finds album option rows whose ALBM_NM contains the fixed
                    ' label, and the first match's ALBM_OPTION_CD is used. If nothing matches, or
                    ' the lookup throws, the fixed fallback code is used instead.
                    foundd = DirectCast(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & opt_Name_ & "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                    If foundd.Length <> 0 Then

                        opt_id_ = foundd(0).ALBM_OPTION_CD

                    Else
                        opt_id_ = "9999,9999,11"
                    End If


                Catch ex As Exception

                    opt_id_ = "9999,9999,11"

                End Try


                printL &= "ORDER_OPTION_INDEX=" & item_ctr.ToString & vbCrLf
                printL &= "ORDER_OPTION_LABEL=フォトランデータの作成" & vbCrLf
                printL &= "ORDER_OPTION_ID=" & opt_id_ & vbCrLf
                ' Only the file names of PR_SOUCE and PR_Photo are written, not their full paths.
                printL &= "ORDER_OPTION_TEXT=" & "動画用データ" & Path.GetFileName(PR_SOUCE) & ",ターゲット画像" & Path.GetFileName(PR_Photo) & vbCrLf

                printL &= "ORDER_OPTION_QUANTITY=1" & vbCrLf
                item_ctr = item_ctr + 1

            ElseIf MakePhotoRunData_Orignal = True Then



                Try
                    opt_Name_ = "フォトランデータの作成"

                    ' category
                    Dim foundd As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()
                    ' Same lookup and fallback as the first branch. This branch differs only in
                    ' its fixed option text.
                    foundd = DirectCast(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & opt_Name_ & "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                    If foundd.Length <> 0 Then

                        opt_id_ = foundd(0).ALBM_OPTION_CD

                    Else
                        opt_id_ = "9999,9999,11"
                    End If


                Catch ex As Exception

                    opt_id_ = "9999,9999,11"

                End Try


                printL &= "ORDER_OPTION_INDEX=" & item_ctr.ToString & vbCrLf
                printL &= "ORDER_OPTION_LABEL=フォトランデータの作成" & vbCrLf
                printL &= "ORDER_OPTION_ID=" & opt_id_ & vbCrLf
                ' The text is fixed here and names no files.
                printL &= "ORDER_OPTION_TEXT=" & "アルバム用データを使用してフォトランデータの作成" & vbCrLf

                printL &= "ORDER_OPTION_QUANTITY=1" & vbCrLf
                item_ctr = item_ctr + 1

            ElseIf sendPhotoRun = True Then


                Try
                    opt_Name_ = "フォトランのお申し込み"

                    ' category
                    Dim foundd As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()
                    ' This lookup uses a different label. Its no-match fallback differs from the
                    ' fallback used when the lookup throws.
                    foundd = DirectCast(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & opt_Name_ & "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                    If foundd.Length <> 0 Then

                        opt_id_ = foundd(0).ALBM_OPTION_CD

                    Else
                        opt_id_ = "9999,9999,11"
                    End If


                Catch ex As Exception

                    opt_id_ = "9107,550,11"

                End Try


                printL &= "ORDER_OPTION_INDEX=" & item_ctr.ToString & vbCrLf
                printL &= "ORDER_OPTION_LABEL=フォトランのお申し込み" & vbCrLf
                printL &= "ORDER_OPTION_ID=" & opt_id_ & vbCrLf
                ' The text names the PR_Move and PR_Photo files without their paths.
                printL &= "ORDER_OPTION_TEXT=" & "動画データ" & Path.GetFileName(PR_Move) & ",ターゲット画像" & Path.GetFileName(PR_Photo) & vbCrLf
                printL &= "ORDER_OPTION_QUANTITY=1" & vbCrLf
                item_ctr = item_ctr + 1
            End If

            printL &= "---------------------------------------" & vbCrLf


            ' HITSU2 is a suffix concatenated onto product and option codes before ",11". For any
            ' product other than the DVD case, it holds CSTM_CodeTextBox2's text, or "40" when
            ' that box is empty. For the DVD case it stays empty.
            Dim HITSU2 As String = ""
            If CSTM_Tb_albmNameComboBox.Text <> "ＤＶＤケース" Then
                If CSTM_CodeTextBox2.Text <> "" Then
                    HITSU2 = CStr(CSTM_CodeTextBox2.Text)
                Else
                    HITSU2 = CStr(40)
                End If
            Else
                HITSU2 = ""
            End If

            printL &= "UNIT_INDEX=1" & vbCrLf
            ' The description joins the album name with the per-title copy count from
            ' CSTM_ComboBox4.
            printL &= "UNIT_PRODUCT_DESCRIPTION=" & CSTM_Tb_albmNameComboBox.Text & "各" & CSTM_ComboBox4.Text & "冊" & vbCrLf
            ' In the DVD-case branch the album name cannot equal the other product name, so the
            ' inner test always takes its first arm. There, a product code line is written only
            ' when CSTM_ComboBox23 is exactly "0"; otherwise the unit has no UNIT_PRODUCT_CODE
            ' line at all.
            If CSTM_Tb_albmNameComboBox.Text <> "ＤＶＤケース" Then
                printL &= "UNIT_PRODUCT_CODE=" & CSTM_CodeTextBox.Text & HITSU2 & ",11" & vbCrLf
            Else


                If CSTM_Tb_albmNameComboBox.Text <> "セレクトブック A4 タテ" Then
                    If CSTM_ComboBox23.Text = "0" Then
                        printL &= "UNIT_PRODUCT_CODE=9999,9999,11" & vbCrLf

                    End If
                Else
                    printL &= "UNIT_PRODUCT_CODE=" & CSTM_CodeTextBox.Text & vbCrLf

                End If

            End If

            ' When an increase code is present, the base unit is counted once. The remaining
            ' copies are reported by the extra-copies option further down.
            If CSTM_Code_increaseTextBox.Text <> "" Then
                printL &= "UNIT_QUANTITY=1" & vbCrLf
            Else

                printL &= "UNIT_QUANTITY=" & CSTM_ComboBox4.Text & vbCrLf
            End If


            'print image_file_name
            If CSTM_ListBox1.Items.Count <> 0 Then

                ' Writes one PRODUCT_IMAGE_FILE_NAME line per list entry, in list order.
                For cnt8 As Integer = 0 To CSTM_ListBox1.Items.Count - 1
                    Dim selct_item As String
                    selct_item = CSTM_ListBox1.Items(cnt8)
                    printL &= "PRODUCT_IMAGE_FILE_NAME=" & selct_item & vbCrLf

                Next

            Else
                ' With an empty list, a single empty PRODUCT_IMAGE_FILE_NAME line is still
                ' written, so the key is always present.
                printL &= "PRODUCT_IMAGE_FILE_NAME=" & vbCrLf
            End If

            Dim item_id As String = ""

            selctd = True

            Dim oppp_ As Integer = 0

            item_id = CSTM_ComboBox23.Text

            ' Any non-empty page selection becomes a unit option, with its text placed in the
            ' label and a fixed code.
            If CStr(CSTM_ComboBox23.Text) <> "" Then
                opt_id = opt_id + 1
                printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                printL &= "UNIT_OPTION_LABEL=ページ数 " & CSTM_ComboBox23.Text & vbCrLf
                printL &= "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                printL &= "UNIT_QUANTITY=1" & vbCrLf

            End If


            oppp_ = 0

            ' Integer.Parse throws on empty or non-numeric copy text, which jumps to the outer
            ' Catch and drops the rest of the report. For example, 3 copies gives oppp_ = 2, so an
            ' extra-copies option with quantity 2 is written next to UNIT_QUANTITY=1. With 1 copy,
            ' no extra-copies option is written.
            oppp_ = Integer.Parse(CSTM_ComboBox4.Text)
            oppp_ = oppp_ - 1
            If oppp_ > 0 Then
                If CSTM_Code_increaseTextBox.Text <> "" Then
                    opt_id = opt_id + 1
                    printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                    printL &= "UNIT_OPTION_LABEL=2冊目以上" & vbCrLf
                    ' The code is built like the product code: increase code, then HITSU2, then
                    ' ",11".
                    printL &= "UNIT_OPTION_ID=" & CSTM_Code_increaseTextBox.Text & HITSU2 & ",11" & vbCrLf
                    printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL &= "UNIT_QUANTITY=" & oppp_.ToString & vbCrLf
                End If

            End If

            'print sai
            If CSTM_CheckBox2.Checked = True Then
                Dim NO_OPT_ As String = ""
                Dim CD_OPT_ As String = ""
                NO_OPT_ = CSTM_CheckBox2.Text


                Dim foundd As order_set_custom.tb_optionRow()
                ' Looks up the option row whose name exactly equals the checkbox caption, sorted
                ' by id, and uses the first row. If no row matches, the checked option writes
                ' nothing.
                foundd = DirectCast(Order_set_custom.tb_option.Select("name = '" & NO_OPT_ & "'", "id"), order_set_custom.tb_optionRow())

                If foundd.Length <> 0 Then
                    CD_OPT_ = ""
                    CD_OPT_ = foundd(0).code

                    ' A row without code_sample gives one option. A row with code_sample gives
                    ' two: the regular option counted by CSTM_ComboBox4 and the sponsored-copy
                    ' option counted by CSTM_ComboBox18.
                    If foundd(0).code_sample Is DBNull.Value Then
                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & NO_OPT_ & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & CD_OPT_ & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox4.Text & vbCrLf
                    Else

                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & NO_OPT_ & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & CD_OPT_ & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox4.Text & vbCrLf


                        opt_id = opt_id + 1

                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & NO_OPT_ & "(特典協賛分)" & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & foundd(0).code_sample & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox18.Text & vbCrLf


                    End If


                End If

            End If


            'meta
            If (CSTM_CheckBox18.Checked = True) And CSTM_CheckBox18.Visible = True Then
                ' The metallic cover option is written only when its checkbox is both checked and
                ' visible. Its quantity follows the main copy count.
                opt_id = opt_id + 1
                printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                printL &= "UNIT_OPTION_LABEL=光沢表紙(メタリック)" & vbCrLf
                printL &= "UNIT_OPTION_ID=9990,1901,11" & vbCrLf
                printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                printL &= "UNIT_QUANTITY=" & CSTM_ComboBox4.Text & vbCrLf
            End If


            'kasenn
            If (CSTM_ComboBox1.Text <> "") And (CSTM_ComboBox1.Text <> "----------") Then

                ' The additional product line chosen in CSTM_ComboBox1 is written only when its
                ' copy count is not "0" and an increase code exists. Its code uses the same HITSU2
                ' suffix as the main product.
                If CSTM_ComboBox5.Text <> "0" Then
                    If CSTM_Code_increaseTextBox1.Text <> "" Then

                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & CSTM_ComboBox1.Text & "増刷分" & CSTM_ComboBox5.Text & "冊" & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & CSTM_Code_increaseTextBox1.Text & HITSU2 & ",11" & vbCrLf

                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf

                        If CSTM_Code_increaseTextBox1.Text <> "" Then

                            printL &= "UNIT_QUANTITY=" & CSTM_ComboBox5.Text & vbCrLf
                        Else

                            printL &= "UNIT_QUANTITY=" & CSTM_ComboBox5.Text & vbCrLf
                        End If

                    End If

                End If
            End If

            ' Works like the CSTM_CheckBox2 option above, except that the regular quantity comes
            ' from CSTM_ComboBox5, the additional-line copy count.
            If CSTM_CheckBox1.Checked = True Then
                Dim NO_OPT_ As String = ""
                Dim CD_OPT_ As String = ""
                NO_OPT_ = CSTM_CheckBox1.Text


                Dim foundd As order_set_custom.tb_optionRow()
                foundd = DirectCast(Order_set_custom.tb_option.Select("name = '" & NO_OPT_ & "'", "id"), order_set_custom.tb_optionRow())

                If foundd.Length <> 0 Then
                    CD_OPT_ = ""
                    CD_OPT_ = foundd(0).code

                    If foundd(0).code_sample Is DBNull.Value Then
                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & NO_OPT_ & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & CD_OPT_ & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox5.Text & vbCrLf
                    Else

                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & NO_OPT_ & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & CD_OPT_ & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox5.Text & vbCrLf


                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & NO_OPT_ & "(特典協賛分)" & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & foundd(0).code_sample & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox18.Text & vbCrLf


                    End If


                End If

            End If


            'print alb
            If CSTM_CheckBox12.Checked = True Then
                ' Sponsored copies of the main album are counted by CSTM_ComboBox18. For the DVD
                ' case the sample code is written as is, without HITSU2 and ",11".
                If CSTM_Code_sampleTextBox.Text <> "" Then


                    opt_id = opt_id + 1
                    printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf

                    printL &= "UNIT_OPTION_LABEL=" & CSTM_Tb_albmNameComboBox.Text & "(特典協賛分) " & "各" & CSTM_ComboBox18.Text & "冊" & vbCrLf
                    If CSTM_Tb_albmNameComboBox.Text <> "ＤＶＤケース" Then
                        printL &= "UNIT_OPTION_ID=" & CSTM_Code_sampleTextBox.Text & HITSU2 & ",11" & vbCrLf
                    Else
                        printL &= "UNIT_OPTION_ID=" & CSTM_Code_sampleTextBox.Text & vbCrLf
                    End If

                    printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL &= "UNIT_QUANTITY=" & CSTM_ComboBox18.Text & vbCrLf

                End If


            End If

            ' Sponsored copies of the additional product line are written only when a line is
            ' chosen, its count in CSTM_ComboBox19 is not "0", and a sample code exists.
            If (CSTM_ComboBox1.Text <> "") And (CSTM_ComboBox1.Text <> "----------") Then

                If CSTM_ComboBox19.Text <> "0" Then
                    If CSTM_Code_sampleTextBox1.Text <> "" Then

                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=" & CSTM_ComboBox1.Text & "(特典協賛分) " & "各" & CSTM_ComboBox19.Text & "冊" & vbCrLf
                        printL &= "UNIT_OPTION_ID=" & CSTM_Code_sampleTextBox1.Text & HITSU2 & ",11" & vbCrLf

                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=" & CSTM_ComboBox19.Text & vbCrLf

                    End If

                End If


            End If
            '-----


            Dim ppp As String = ""
            Dim pppne As String = ""

            Dim inpage As Integer = 0

            Try

                ' The page count is the text before the first "P"; for example, "40P" parses to
                ' 40, which selects the A-M e-book tier. Text without "P" makes IndexOf return -1,
                ' so Substring throws. That error, like a parse failure, is swallowed, and no
                ' e-book option is written.
                ppp = CSTM_ComboBox23.Text
                inpage = ppp.IndexOf("P")

                pppne = ppp.Substring(0, inpage)

                Dim inpageint As Integer = Integer.Parse(pppne)

                If CSTM_CheckBox19.Checked = True Then
                    ' The tiers are strict ranges: 6–20 gives A-S, 22–60 gives A-M, and 62–100
                    ' gives A-L. Exactly 21, exactly 61, below 6 or above 100 writes no e-book
                    ' option.
                    If inpageint > 5 And inpageint < 21 Then
                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=電子ブック A-S" & vbCrLf
                        printL &= "UNIT_OPTION_ID=7990,1671,11" & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=1" & vbCrLf
                    ElseIf inpageint > 21 And inpageint < 61 Then
                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=電子ブック A-M" & vbCrLf
                        printL &= "UNIT_OPTION_ID=7990,1672,11" & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=1" & vbCrLf
                    ElseIf inpageint > 61 And inpageint < 101 Then
                        opt_id = opt_id + 1
                        printL &= "UNIT_OPTION_INDEX=" & opt_id.ToString & vbCrLf
                        printL &= "UNIT_OPTION_LABEL=電子ブック A-L" & vbCrLf
                        printL &= "UNIT_OPTION_ID=7990,1673,11" & vbCrLf
                        printL &= "UUNIT_OPTION_TEXT=" & vbCrLf
                        printL &= "UNIT_QUANTITY=1" & vbCrLf
                    End If
                End If


            Catch ex2 As Exception

            End Try


            ' Two separator lines close the unit section before the instructions.
            printL &= "---------------------------------------" & vbCrLf

            printL &= "---------------------------------------" & vbCrLf


            ' The special instructions are copied from TextBox12 as entered.
            printL &= "Special_Instraction=" & TextBox12.Text & vbCrLf

            ' The report ends with this marker and no trailing line break.
            printL &= "(^^)"


        Catch ex As Exception

            ' The error is logged with a timestamp and its message. printL is not cleared, so it
            ' keeps whatever was built before the failure.
            lstInfo.Items.Add("プリントレポート作成時にエラー発生" & Now)

            lstInfo.Items.Add(ex.Message)


        End Try

    End Sub


End Class
