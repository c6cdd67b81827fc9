' Builds, in the form field printL, a plain-text order report of KEY=VALUE lines ended by CRLF,
' using global settings and the state of the order panels. The report has a header (customer,
' order number, date and time, OS, program version, memory), a numbered list of order-level
' options, one block per order panel with its own numbered unit options, and then the special
' instructions and a closing "(^^)". On the way it resizes OrderImage and fills it with one image
' file name per panel. reportErr is cleared on entry and set when an item is unchosen or an
' exception occurs. In either case printL is left partly built, so callers should test reportErr
' rather than printL.
Imports System.Security.Cryptography
Imports System.Management
Imports System.IO
Imports System.Data.SqlClient
Imports Leadtools
Imports Leadtools.Codecs   ' IO関連
Imports Leadtools.WinForms
Imports Dart.PowerTCP.Zip ' .NET Framework 4.0 のフレームワークアセンブリのインポート
Imports Dart.PowerTCP.Zip.Zip32
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Drawing.Imaging

Imports PerpetuumSoft.Framework.Licensing
Imports PerpetuumSoft.Chart
Imports PerpetuumSoft.Reporting.Chart
Imports PerpetuumSoft.Reporting.Data
Imports PerpetuumSoft.Reporting.DOM
Imports PerpetuumSoft.Reporting.Export
Imports PerpetuumSoft.Reporting.Export.Csv
Imports PerpetuumSoft.Reporting.Export.Graphics
Imports PerpetuumSoft.Reporting.Export.OpenXml
Imports PerpetuumSoft.Reporting.Export.Pdf
Imports PerpetuumSoft.Reporting.ITextExport
Imports PerpetuumSoft.Reporting.OpenXml2
Imports PerpetuumSoft.Reporting.Object
Imports PerpetuumSoft.Reporting.Providers
Imports PerpetuumSoft.Reporting.RDF
Imports PerpetuumSoft.Reporting.Rendering
Imports PerpetuumSoft.Reporting.Tool

Imports WIA
Imports DSOFramer.AxFramerControl


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub make_printreport_print()

        ' Year, month and day come from one snapshot and are written without zero padding, while
        ' CURRENT_TIME below reads Now again and is padded by the HH:mm:ss format.
        Dim dateY As Date = Now
        Dim Yr As Integer = 0
        Dim Mt As Integer = 0
        Dim Dy As Integer = 0

        Yr = Year(dateY)
        Mt = Month(dateY)
        Dy = DateAndTime.Day(dateY)


        Dim insReportline As String


        ' Cleared first so a failure left over from an earlier run cannot stick; only the two
        ' error paths below set it again.
        reportErr = False
        Try

            ' The report is built only by appending, so it must start empty on each call.
            printL = ""

            ' With a password the customer number becomes "code-password"; without one the code is
            ' written alone.
            If gpassword = "" Then
                printL += "CUSTOMER_NUMBER" & "=" & gStCode & vbCrLf

            Else
                printL += "CUSTOMER_NUMBER" & "=" & gStCode & "-" & gpassword & vbCrLf

            End If



            ' Pads the bag number to seven digits, e.g. 42 becomes "0000042"; the same padded text
            ' is reused in CUSTOMER_ORDER_ID.
            insReportline = Format(gFukuroNo, "0000000")
            printL += "LAB_ORDER_ID" & "=" & insReportline & vbCrLf

            printL += "CUSTOMER_EMAIL" & "=" & gemailAdress & vbCrLf
            printL += "CURRENT_DATE" & "=" & Yr & "/" & Mt & "/" & Dy & vbCrLf
            printL += "CURRENT_TIME" & "=" & Format(Now, "HH:mm:ss") & vbCrLf
            '2014.09.07追加
            printL += "WINDOWS_TYPE" & "=" & System.Environment.OSVersion.VersionString & vbCrLf
            '2014.09.07追加

            printL += "PRG_VER" & "=" & "PRO-NET:" & gVer & vbCrLf
            '2014.09.07追加
            printL += "PRIMARY_MEMORY" & "=" & gmemorySize & vbCrLf


            printL += "ORDER_TYPE" & "=" & gORDER_TYPE & vbCrLf

            ' Joins the stored MAC address and the padded number with an underscore, e.g.
            ' "<mac>_0000042".
            printL += "CUSTOMER_ORDER_ID" & "=" & gMacAdress & "_" & insReportline & vbCrLf


            ' At most one WORK_APP line is written: DL wins when both flags are set, and the key
            ' is left out when neither is.
            If delga_send = True Then
                printL += "WORK_APP" & "=" & "DL" & vbCrLf

            ElseIf (FF_send = True) Then
                printL += "WORK_APP" & "=" & "FF" & vbCrLf

            End If

            ' Dashed lines divide the header, the order options and the unit blocks; the same
            ' divider appears again before the instructions.
            printL += "---------------------------------------" & vbCrLf

            '--------------------------------------------------------------------------
            ''----------------------------

            '.. おまかせオプション（テキスト）
            Dim opNo As Integer = 1


            ' Options in this block are written only while the inner panel is shown and office use
            ' is on; opNo numbers each option block from 1 in the order it is written.
            If pnl_inner.Visible = True And gUseOffice = True Then

                ' An unchecked box, not a checked one, is what adds the printer_select option.
                If CheckBox18.Checked = False Then

                    printL += "ORDER_OPTION_INDEX" & "=" & opNo & vbCrLf
                    printL += "ORDER_OPTION_LABEL" & "=" & "ON true" & vbCrLf

                    printL += "ORDER_OPTION_ID" & "=" & "printer_select" & vbCrLf

                    printL += "ORDER_OPTION_TEXT" & "=" & "true" & vbCrLf

                    printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf
                    opNo += 1

                End If

                ' The PCL bag number becomes an option only when one was entered.
                If PCLnumber <> "" Then

                    printL += "ORDER_OPTION_INDEX" & "=" & opNo & vbCrLf
                    printL += "ORDER_OPTION_LABEL" & "=" & "PCL袋番号（バーコード入力） " & vbCrLf

                    printL += "ORDER_OPTION_ID" & "=" & "spec_PCLNUMBER" & vbCrLf

                    printL += "ORDER_OPTION_TEXT" & "=" & PCLnumber & vbCrLf

                    printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf
                    opNo += 1

                End If

            End If
            ''----------------------------
            If spec_NAME <> "" Or spec_NUMBER <> "" Then
                Dim sp_ As Integer
                ''DATE付与
                sp_ = 0
                ' Runs four passes, but only cases 0, 2 and 3 write lines. The date option is
                ' written whenever a name or a number exists, even if spec_DATE is empty.
                For sp_ = 0 To 3
                    Select Case sp_
                        Case 0
                            printL += "ORDER_OPTION_INDEX" & "=" & opNo & vbCrLf
                            printL += "ORDER_OPTION_LABEL" & "=" & "撮影日 " & vbCrLf

                            printL += "ORDER_OPTION_ID" & "=" & "spec_DATE" & vbCrLf

                            printL += "ORDER_OPTION_TEXT" & "=" & spec_DATE & vbCrLf

                            printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf

                        Case 2
                            If spec_NAME <> "" Then
                                printL += "ORDER_OPTION_INDEX" & "=" & opNo & vbCrLf
                                printL += "ORDER_OPTION_LABEL" & "=" & "貴社お客様名など " & vbCrLf

                                printL += "ORDER_OPTION_ID" & "=" & "spec_NAME" & vbCrLf

                                printL += "ORDER_OPTION_TEXT" & "=" & spec_NAME & vbCrLf

                                printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf

                            End If

                        Case 3
                            If spec_NUMBER <> "" Then
                                printL += "ORDER_OPTION_INDEX" & "=" & opNo & vbCrLf
                                printL += "ORDER_OPTION_LABEL" & "=" & "貴社管理番号など " & vbCrLf

                                printL += "ORDER_OPTION_ID" & "=" & "spec_NUMBER " & vbCrLf


                                printL += "ORDER_OPTION_TEXT" & "=" & spec_NUMBER & vbCrLf

                                printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf

                            End If
                    End Select
                    ' opNo goes up on every pass, including the one that writes nothing and those
                    ' whose value is empty. For example, starting at 1, the date gets index 1, the
                    ' name 3 and the number 4, and the next option starts at 5.
                    opNo += 1

                Next
            End If
            ''-----------------------------------
            ''フォトランデータの作成のオプション追加
            Dim OpID As String = ""
            ' The three photo-run flags are checked in this order, and only the first true one
            ' adds an option, so at most one photo-run option is written.
            If MakePhotoRunData = True Then

                Try
                    Dim SoStr As String = "フォトランデータの作成"
                    Dim foundRows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                    ' Finds option rows whose ALBM_NM contains the search text, using
                    ' DataTable.Select with a LIKE wildcard; only the first match's code is used.
                    foundRows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & SoStr & "%'")
                    If foundRows.Length Then
                        OpID = foundRows(0).ALBM_OPTION_CD

                    Else
                        ' Used when no row matches; the catch below gives the same code when the
                        ' lookup throws.
                        OpID = "9999,9999,11"
                    End If

                Catch ex As Exception
                    OpID = "9999,9999,11"
                End Try

                printL += "ORDER_OPTION_INDEX" & "=" & opNo.ToString & vbCrLf
                printL += "ORDER_OPTION_LABEL" & "=" & "フォトランデータの作成" & vbCrLf

                printL += "ORDER_OPTION_ID" & "=" & OpID & vbCrLf

                ' Path.GetFileName drops the folders, so only the bare names of the source and
                ' target files reach the report.
                printL += "ORDER_OPTION_TEXT" & "=" & "動画用データ" & Path.GetFileName(PR_SOUCE) & ",ターゲット画像" & Path.GetFileName(PR_Photo) & vbCrLf

                printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf


                opNo += 1

            ElseIf MakePhotoRunData_Orignal = True Then

                Try
                    Dim SoStr As String = "フォトランデータの作成"
                    Dim foundRows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                    foundRows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & SoStr & "%'")
                    If foundRows.Length Then
                        OpID = foundRows(0).ALBM_OPTION_CD

                    Else
                        OpID = "9999,9999,11"
                    End If

                Catch ex As Exception
                    OpID = "9999,9999,11"
                End Try

                printL += "ORDER_OPTION_INDEX" & "=" & opNo.ToString & vbCrLf
                printL += "ORDER_OPTION_LABEL" & "=" & "フォトランデータの作成" & vbCrLf

                printL += "ORDER_OPTION_ID" & "=" & OpID & vbCrLf

                ' This variant writes fixed text instead of file names, since it works from the
                ' album data.
                printL += "ORDER_OPTION_TEXT" & "=" & "アルバム用データを使用してフォトランデータの作成" & vbCrLf

                printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf

                opNo += 1

            ElseIf sendPhotoRun = True Then

                Try
                    Dim SoStr As String = "フォトランのお申し込み"

                    Dim foundRows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                    foundRows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & SoStr & "%'")
                    If foundRows.Length Then
                        OpID = foundRows(0).ALBM_OPTION_CD

                    Else
                        OpID = "9999,9999,11"

                    End If

                Catch ex As Exception
                    ' In this branch a failed lookup gives a different code than a lookup that
                    ' finds no row.
                    OpID = "9107,550,11"

                End Try

                printL += "ORDER_OPTION_INDEX" & "=" & opNo.ToString & vbCrLf

                printL += "ORDER_OPTION_LABEL" & "=" & "フォトランのお申し込み" & vbCrLf

                printL += "ORDER_OPTION_ID" & "=" & OpID & vbCrLf

                printL += "ORDER_OPTION_TEXT" & "=" & "動画データ" & Path.GetFileName(PR_Move) & ",ターゲット画像" & Path.GetFileName(PR_Photo) & vbCrLf

                printL += "ORDER_OPTION_QUANTITY" & "=" & "1" & vbCrLf


                opNo += 1

            End If
            '' ------------------------------
            printL += "---------------------------------------" & vbCrLf


            ''----------------------------------------------
            '' プリント点数確認思定なし
            If orderPanel.Length <> 0 Then

                ' ReDim without Preserve drops earlier entries and makes one slot per panel,
                ' indexed like orderPanel.
                ReDim OrderImage(orderPanel.Length - 1)
                Dim unit As Integer = 0
                For i = 0 To orderPanel.Length - 1

                    ' A panel still showing the "please choose an item" placeholder ends the whole
                    ' report; see the Else branch.
                    If orderPanel(i).purint_list.target_category <> "アイテムをお選び下さい" Then

                        ''繰り返し部分

                        unit = i + 1


                        ' UNIT_INDEX is the 1-based panel position, e.g. orderPanel(0) is unit 1.
                        printL += "UNIT_INDEX" & "=" & unit.ToString & vbCrLf
                        ' The description is the category, a space, the quantity and the
                        ' sheet-count suffix.
                        printL += "UNIT_PRODUCT_DESCRIPTION" & "=" & orderPanel(i).purint_list.target_category + " " + orderPanel(i).purint_list.target_quantity & "枚" & vbCrLf

                        Dim Wstr As String = ""
                        Dim WstrB As String = ""
                        Dim compStr As String = ""
                        Wstr = orderPanel(i).purint_list.tar_sizeCode
                        WstrB = orderPanel(i).purint_list.tar_surfaceCode
                        ' get_hinsyu2 leaves its result in compCode_Surface. If the size code
                        ' passes, it alone is the product code; otherwise the surface code is
                        ' tried next.
                        get_hinsyu2(Wstr)
                        If compCode_Surface = True Then
                            compStr = Wstr

                        ElseIf WstrB <> "" Then
                            get_hinsyu2(WstrB)
                            ' If the surface code passes, it alone is used. Postcards and wood
                            ' frames fall back to the size code, and every other case sends
                            ' "size,surface".
                            If compCode_Surface = True Then
                                compStr = WstrB
                            ElseIf orderPanel(i).purint_list.target_category = "ポストカード" Then
                                compStr = Wstr
                            ElseIf orderPanel(i).purint_list.target_size.Contains("ウッドフレーム") Then
                                compStr = Wstr
                            ElseIf orderPanel(i).purint_list.target_size.Contains("ウッドフレーム") Then
                                compStr = Wstr
                            Else
                                compStr = Wstr & "," & WstrB
                            End If

                        ElseIf orderPanel(i).purint_list.target_surface = "ディープマット" Then
                            ' With no surface code, both remaining branches send the size code
                            ' alone.
                            compStr = Wstr
                        Else
                            compStr = Wstr
                        End If

                        printL += "UNIT_PRODUCT_CODE" & "=" & compStr & vbCrLf

                        printL += "UNIT_QUANTITY" & "=" & orderPanel(i).purint_list.target_quantity & vbCrLf

                        Dim prIname As String
                        '写真名前
                        prIname = orderPanel(i).purint_list.tar_Fpath & "\" & orderPanel(i).purint_list.tar_Fname
                        ' Only the file name goes here; the next key carries the full path, joined
                        ' with a backslash.
                        printL += "PRODUCT_IMAGE_FILE_NAME" & "=" & Path.GetFileName(prIname) & vbCrLf

                        'アップロード写真名前
                        printL += "ROES_OriginalFileName" & "=" & prIname & vbCrLf
                        ' The bare file name is stored per panel for later use of OrderImage;
                        ' slots after an aborted panel stay empty.
                        OrderImage(i) = Path.GetFileName(prIname)
                        Dim tarQi As Integer = 0

                        ''

                        tarQi = 0
                        ' Unit option numbering restarts at 1 for each panel, and the size option
                        ' always takes index 1.
                        tarQi += 1
                        printL += "UNIT_OPTION_INDEX" & "=" & tarQi.ToString & vbCrLf

                        '- サイズ
                        printL += "UNIT_OPTION_LABEL" & "=" & "サイズ: " & orderPanel(i).purint_list.target_size & vbCrLf

                        printL += "UNIT_OPTION_ID" & "=" & "9999,9999,11" & vbCrLf


                        ' Each unit option block is five lines: index, label, id, an empty text
                        ' value and the panel's quantity.
                        printL += "UUNIT_OPTION_TEXT" & "=" & vbCrLf

                        printL += "UNIT_QUANTITY" & "=" & orderPanel(i).purint_list.target_quantity & vbCrLf

                        ' A surface option is added only when a surface is set. Postcards and wood
                        ' frames take their id from tar_surfaceCode with their own label, and
                        ' other items use the fixed id with a surface label.
                        If orderPanel(i).purint_list.target_surface <> "" Then


                            ''- はがきの面質
                            If orderPanel(i).purint_list.target_category = "ポストカード" Then

                                tarQi += 1
                                printL += "UNIT_OPTION_INDEX" & "=" & tarQi.ToString & vbCrLf


                                printL += "UNIT_OPTION_LABEL" & "=" & "はがき種/切手: " & orderPanel(i).purint_list.target_surface & vbCrLf

                                printL += "UNIT_OPTION_ID" & "=" & orderPanel(i).purint_list.tar_surfaceCode & vbCrLf


                                printL += "UUNIT_OPTION_TEXT" & "=" & vbCrLf


                                printL += "UNIT_QUANTITY" & "=" & orderPanel(i).purint_list.target_quantity & vbCrLf


                            ElseIf orderPanel(i).purint_list.target_size.Contains("ウッドフレーム") Then

                                tarQi += 1
                                printL += "UNIT_OPTION_INDEX" & "=" & tarQi.ToString & vbCrLf


                                printL += "UNIT_OPTION_LABEL" & "=" & "イーゼル: " & orderPanel(i).purint_list.target_surface & vbCrLf

                                printL += "UNIT_OPTION_ID" & "=" & orderPanel(i).purint_list.tar_surfaceCode & vbCrLf


                                printL += "UUNIT_OPTION_TEXT" & "=" & vbCrLf


                                printL += "UNIT_QUANTITY" & "=" & orderPanel(i).purint_list.target_quantity & vbCrLf

                            Else

                                ''- 面質
                                tarQi += 1
                                printL += "UNIT_OPTION_INDEX" & "=" & tarQi.ToString & vbCrLf


                                printL += "UNIT_OPTION_LABEL" & "=" & "面質: " & orderPanel(i).purint_list.target_surface & vbCrLf


                                printL += "UNIT_OPTION_ID" & "=" & "9999,9999,11" & vbCrLf


                                printL += "UUNIT_OPTION_TEXT" & "=" & vbCrLf


                                printL += "UNIT_QUANTITY" & "=" & orderPanel(i).purint_list.target_quantity & vbCrLf

                            End If
                        End If

                        ''

                        If orderPanel(i).purint_list.target_laminate <> "" And orderPanel(i).purint_list.target_category <> "アイテムをお選び下さい" And _
                            orderPanel(i).purint_list.target_laminate <> "ラミネートなし" Then


                            ''- オプション（ラミネートとか）
                            tarQi += 1
                            ' Reached only when a laminate other than "no laminate" is chosen; the
                            ' category test in the condition is already true inside the loop. Its
                            ' id comes from tar_Optionode.
                            printL += "UNIT_OPTION_INDEX" & "=" & tarQi.ToString & vbCrLf


                            printL += "UNIT_OPTION_LABEL" & "=" & orderPanel(i).purint_list.target_laminate & vbCrLf


                            printL += "UNIT_OPTION_ID" & "=" & orderPanel(i).purint_list.tar_Optionode & vbCrLf


                            printL += "UUNIT_OPTION_TEXT" & "=" & vbCrLf


                            printL += "UNIT_QUANTITY" & "=" & orderPanel(i).purint_list.target_quantity & vbCrLf

                        End If
                        ''
                    Else
                        ' Warns the user, flags the error and leaves at once, so printL stops
                        ' partway through the unit list.
                        MsgBox("アイテムが決まっていません。", MsgBoxStyle.Information, "注意")
                        reportErr = True
                        Exit Sub
                    End If
                Next

            End If
            '' ----------------------------------------------------------------

            printL += "---------------------------------------" & vbCrLf

            '..おまかせオプション（IMAGE）
            printL += "---------------------------------------" & vbCrLf
            ' The value begins on the next line and holds both text boxes on separate lines, so it
            ' can span many lines.
            printL += "Special_Instraction" & "=" & vbCrLf & txtPN2_4.Text & vbCrLf & txtPN2_2.Text & vbCrLf

            ' The end marker has no line break after it.
            printL += "(^^)"

        Catch ex As Exception
            ' Any exception is logged to the info list with the current time and its message, and
            ' the flag is set for the caller.
            lstPN2Info.Items.Add("プリントレポート作成時にエラー発生" & Now)
            lstPN2Info.Items.Add(ex.Message)
            reportErr = True
            Exit Sub
        End Try
    End Sub


End Class
