' Builds the text of a resize print order report in the shared printL string from form controls
' and module-level values. A first pass over lstPN2_2 counts the image files into dataCnt, and the
' product code tarPCode is then assembled from the code text boxes. The report then gets its
' header, the numbered order options and one unit section. Which of three quantity rules the unit
' section uses depends on tarPcut. The same image filter is reapplied wherever file names are
' listed, and reportErr tells the caller whether the build failed.
Option Explicit On
Imports DALNOLOR.Common
Imports System.data.oledb
Imports System.IO

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Imports Dart.PowerTCP.Ftp
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.Management

Imports System.xml
Imports System.Drawing.Printing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "プリントレポート作成"
    ''' <summary>
    ''' Leaves its result in printL, tarPCode and tarPname. These are read after the call, so they
    ''' must not be used when reportErr is True.
    ''' </summary>
    Private Sub make_printreport_resize()
        Dim i As Integer
        Dim temphen() As String
        Dim templ As String
        Dim segcheck As Boolean
        Dim fn As String
        Dim ext_lower As String
        Dim gam As String

        Dim datetime As Date = Now
        Dim year As Integer = 0
        Dim month As Integer = 0
        Dim day As Integer = 0
        ' dataCnt is the number of image files and feeds both the per-image and the per-sheet
        ' quantity rules. daicount stays 0 unless the tarPcut = "999" branch finds at least one
        ' image.
        Dim dataCnt As Integer = 0
        Dim daicount As Integer = 0

        'データ件数をカウントする
        Try
        ' The first pass exists only to fill dataCnt. Any file that vanished from disk aborts the
        ' whole report here, before printL is touched.
        For i = 0 To lstPN2_2.Items.Count - 1
            ' Not applies to the attribute flags before And, so the test is True exactly when the
            ' Hidden bit is clear, and hidden files are skipped. A path that no longer exists
            ' makes GetAttributes throw, and the report is then abandoned with reportErr set.
            If Not System.IO.File.GetAttributes(lstPN2_2.Items(i)) And FileAttributes.Hidden Then
                fn = System.IO.Path.GetFileName(lstPN2_2.Items(i))
                ext_lower = ""
                ' Lowering the extension makes the filter case-insensitive, so "PHOTO.PDF" and
                ' "Book.XLSX" are excluded just like their lower-case forms.
                ext_lower = System.IO.Path.GetExtension(fn)
                ext_lower = ext_lower.ToLower()
                ' Anything not in this document-type list counts as an image, including files with
                ' no extension at all. The same list is repeated in every branch below, so changes
                ' must be made in all four places.
                If ext_lower <> ".xls" And ext_lower <> ".csv" And ext_lower <> ".txt" And ext_lower <> ".text" And ext_lower <> ".doc" And ext_lower <> ".docx" And ext_lower <> ".xlsx" And ext_lower <> ".pdf" Then
                    dataCnt += 1
                End If
            End If
        Next
        Catch ex As Exception
            ' This failure exits before reportErr is cleared further down, so the flag stays True
            ' for the caller.
            lstInfo.Items.Add("プリントレポート作成に失敗しました。")
            reportErr = True
            Exit Sub
        End Try

        If lstPN2_2.Items.Count = 0 Then
            printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & vbCrLf
        End If
        '
        '年月日
        year = VB.DateAndTime.Year(datetime)
        month = VB.DateAndTime.Month(datetime)
        day = VB.DateAndTime.Day(datetime)

        ' The product code is the non-empty codes joined with commas in the order size, collation,
        ' binding, surface. For example, "A4", "", "B2" and "M1" give "A4,B2,M1".
        tarPCode = ""
        Dim tmppcode(2) As String
        '2016.02.02
        segcheck = False
        '2016.02.02
        Try
            If txtSizecode.Text <> "" Then  'サイズ
                tarPCode = txtSizecode.Text & ","
            Else
                tarPCode = tarPCode
            End If
            If txtGoodCode.Text <> "" Then   '丁合
                tarPCode = tarPCode & txtGoodCode.Text & ","
            End If
            If txtOptioncode.Text <> "" Then '製本
                tarPCode = tarPCode & txtOptioncode.Text & ","
            End If
            ' With the surface name "ディープマット", the surface code replaces everything gathered so
            ' far instead of being appended. The code then holds only that one value.
            If txtSurfaceCode.Text <> "" Then
                If NameTextBox6.Text = "ディープマット" Then
                    tarPCode = txtSurfaceCode.Text
                Else
                    tarPCode = tarPCode & txtSurfaceCode.Text
                End If
            End If

            '最後の,を削除する
            Dim tempF As String = tarPCode.Substring(tarPCode.Length - 1, 1)
            ' When no code box has text, tarPCode is empty and the Substring call above throws.
            ' The empty Catch then skips the rest of this block, and tarPCode stays "".
            If tempF = "," Then
                tarPCode = tarPCode.Substring(0, tarPCode.Length - 1)
            End If

            ' Splitting keeps at most the first three non-empty parts in tmppcode. segcheck turns
            ' True only when a third part is found, which also ends the loop.
            temphen = tarPCode.Split(","c)
            Dim tmpacount As Integer = 0
            For Each tmpOP As String In temphen
                If tmpOP <> "" Then
                    If tmpacount = 0 Then
                        tmppcode(0) = tmpOP
                    ElseIf tmpacount = 1 Then
                        tmppcode(1) = tmpOP
                    ElseIf tmpacount = 2 Then
                        tmppcode(2) = tmpOP
                        segcheck = True
                        Exit For
                    End If
                    tmpacount += 1
                End If
            Next
        Catch ex As Exception

        End Try

        ' This is cleared here and set by the Catch blocks of this method, so it reflects this
        ' call alone.
        reportErr = False
        Try
            ' tarPname comes only from the size combo box and is empty when nothing is selected
            ' there.
            tarPname = ""
            If cmbRszSize.Text <> "" Then  'サイズ
                tarPname = cmbRszSize.Text
            End If
            ' Clearing printL starts the report afresh, so text from an earlier call never leaks
            ' into this one.
            printL = ""
            ' With a password, the customer number takes the form code-password; otherwise it is
            ' the code alone.
            If gpassword = "" Then
                printL = "CUSTOMER_NUMBER=" & gStCode & vbCrLf
            Else
                printL = "CUSTOMER_NUMBER=" & gStCode & "-" & gpassword & vbCrLf
            End If

            Dim StrPrintL As String

            ' The bag number is zero-padded to seven digits, for example 42 becomes "0000042". The
            ' padded string is reused in CUSTOMER_ORDER_ID after the MAC address and an
            ' underscore.
            StrPrintL = Format(gFukuroNo, "0000000")
            printL = printL & "LAB_ORDER_ID=" & StrPrintL & vbCrLf
            printL = printL & "CUSTOMER_EMAIL=" & gemailAdress & vbCrLf
            ' Month and day are not zero-padded, so single-digit values are written as one digit.
            ' The time, by contrast, is always two-digit HH:mm:ss.
            printL = printL & "CURRENT_DATE=" & year & "/" & month & "/" & day & vbCrLf
            printL = printL & "CURRENT_TIME=" & Format(Now, "HH:mm:ss") & vbCrLf
            printL = printL & "WINDOWS_TYPE=" & Environment.OSVersion.VersionString & vbCrLf
            printL = printL & "PRG_VER=PRO-NET RESIZE:" & gVer & vbCrLf
            printL = printL & "PRIMARY_MEMORY=" & gmemorySize & vbCrLf
            printL = printL & "ORDER_TYPE=" & gORDER_TYPE & vbCrLf
            printL = printL & "CUSTOMER_ORDER_ID=" & gMacAdress & "_" & StrPrintL & vbCrLf
            printL = printL & "---------------------------------------" & vbCrLf

            '社内入稿
            Dim InCnt As Integer = 1
            ' InCnt numbers every ORDER_OPTION entry across all three blocks that follow, so each
            ' block continues from where the previous one stopped.
            If pnl_inner.Visible And gUseOffice Then
                If CheckBox18.Checked = False Then
                    printL = printL & "ORDER_OPTION_INDEX=" & InCnt & vbCrLf
                    printL = printL & "ORDER_OPTION_LABEL=ON true" & vbCrLf   '2014.02.05
                    printL = printL & "ORDER_OPTION_ID=printer_select" & vbCrLf
                    printL = printL & "ORDER_OPTION_TEXT=true" & vbCrLf
                    printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    InCnt += 1
                End If

                ' The PCL bag number entry is written only in this in-house case, where the panel
                ' is visible and gUseOffice is set.
                If PCLnumber <> "" Then
                    printL = printL & "ORDER_OPTION_INDEX=" & InCnt & vbCrLf
                    printL = printL & "ORDER_OPTION_LABEL=PCL袋番号（バーコード入力） " & vbCrLf
                    printL = printL & "ORDER_OPTION_ID=spec_PCLNUMBER" & vbCrLf
                    printL = printL & "ORDER_OPTION_TEXT=" & PCLnumber & vbCrLf
                    printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    InCnt += 1
                End If
            End If

            ' This loop advances InCnt on all four passes, but pass 1 never writes and passes 2
            ' and 3 write only when their value is set. For example, starting at 1 with only
            ' spec_NAME set, the shooting date gets index 1 and the name gets index 3, and InCnt
            ' ends at 5.
            If spec_NAME <> "" Or spec_NUMBER <> "" Then
                For index As Integer = 0 To 3
                    ' The shooting date is written whenever this block runs, even if spec_DATE
                    ' itself is empty.
                    If index = 0 Then
                        printL = printL & "ORDER_OPTION_INDEX=" & InCnt & vbCrLf
                        printL = printL & "ORDER_OPTION_LABEL=撮影日 " & vbCrLf
                        printL = printL & "ORDER_OPTION_ID=spec_DATE" & vbCrLf
                        printL = printL & "ORDER_OPTION_TEXT=" & spec_DATE & vbCrLf
                        printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    ElseIf index = 2 And spec_NAME <> "" Then
                        printL = printL & "ORDER_OPTION_INDEX=" & InCnt & vbCrLf
                        printL = printL & "ORDER_OPTION_LABEL=貴社お客様名など " & vbCrLf
                        printL = printL & "ORDER_OPTION_ID=spec_NAME" & vbCrLf
                        printL = printL & "ORDER_OPTION_TEXT=" & spec_NAME & vbCrLf
                        printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    ElseIf index = 3 And spec_NUMBER <> "" Then
                        printL = printL & "ORDER_OPTION_INDEX=" & InCnt & vbCrLf
                        printL = printL & "ORDER_OPTION_LABEL=貴社管理番号など " & vbCrLf
                        printL = printL & "ORDER_OPTION_ID=spec_NUMBER " & vbCrLf
                        printL = printL & "ORDER_OPTION_TEXT=" & spec_NUMBER & vbCrLf
                        printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                    End If
                    InCnt += 1
                Next
            End If

            ' This entry depends only on the panel being visible, unlike the first in-house block,
            ' which also needs gUseOffice.
            If pnl_inner.Visible = True Then
                printL = printL & "ORDER_OPTION_INDEX=" & InCnt & vbCrLf
                printL = printL & "ORDER_OPTION_LABEL=社内入稿" & vbCrLf
                printL = printL & "ORDER_OPTION_ID=9999,9999,11" & vbCrLf
                printL = printL & "ORDER_OPTION_TEXT=サンプル工房内より入稿処理" & vbCrLf
                printL = printL & "ORDER_OPTION_QUANTITY=1" & vbCrLf
                InCnt += 1
            End If

            printL = printL & "---------------------------------------" & vbCrLf
            ' tarPcut picks the quantity rule. "1" uses the entered quantity as is, "999"
            ' multiplies it by the image count, and any other value is treated as cuts per sheet.
            If tarPcut = "1" Then
                printL = printL & "UNIT_INDEX=1" & vbCrLf
                printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & tarPname
                If cmbRszOption.Text <> "----------" Then
                    printL = printL & "(" & cmbRszOption.Text & ")"
                End If
                printL = printL & vbCrLf
                printL = printL & "UNIT_PRODUCT_CODE=" & tarPCode & vbCrLf
                ' The text is parsed only to test that it is numeric; the original text is what
                ' gets written. Text that fails the parse becomes 1 after a message box, and an
                ' empty box also means 1.
                If cmbRszQuantity.Text <> "" Then  '数
                    templ = cmbRszQuantity.Text
                    Dim seeok As Boolean
                    Try
                        seeok = True
                        Integer.Parse(templ)
                    Catch ex As Exception
                        seeok = False
                    End Try
                    If seeok = False Then
                        MessageBox.Show("数字を入力して下さい。")
                        templ = 1
                    End If
                Else
                    templ = 1
                End If
                printL = printL & "UNIT_QUANTITY=" & templ & vbCrLf  '数量
                '当日データ件数
                If lstPN2_2.Items.Count <> 0 Then
                    ' This listing repeats the image filter from the counting pass. When no name
                    ' qualifies, no PRODUCT_IMAGE_FILE_NAME line is written at all; the empty line
                    ' appears only when the list itself is empty.
                    For countG As Integer = 0 To lstPN2_2.Items.Count - 1
                        If Not System.IO.File.GetAttributes(lstPN2_2.Items(countG)) And FileAttributes.Hidden Then
                            fn = System.IO.Path.GetFileName(lstPN2_2.Items(countG))
                            gam = ""
                            gam = System.IO.Path.GetExtension(fn)
                            gam = gam.ToLower()
                            If gam <> ".xls" And gam <> ".csv" And gam <> ".txt" And gam <> ".text" And gam <> ".doc" And gam <> ".docx" And gam <> ".xlsx" And gam <> ".pdf" Then
                                printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & fn & vbCrLf
                            End If
                        End If
                    Next
                Else
                    printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & vbCrLf
                End If
                ' tCNT numbers the unit options from 1. The surface always comes first, so a lone
                ' option2 entry gets index 1.
                Dim tCNT As Integer = 0
                If cmbRszSurface.Text <> "" Then  '面質
                    tCNT += 1
                    printL = printL & "UNIT_OPTION_INDEX=" & tCNT.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=面質 " & cmbRszSurface.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                End If
                ' "----------" is the combo box placeholder and counts as no selection, just like
                ' empty text.
                If cmbRszOption2.Text <> "----------" And cmbRszOption2.Text <> "" Then  'オプション
                    tCNT += 1
                    printL = printL & "UNIT_OPTION_INDEX=" & tCNT.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=オプション " & cmbRszOption2.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                End If
                printL = printL & "---------------------------------------" & vbCrLf
                printL = printL & "---------------------------------------" & vbCrLf
                ' The instruction text goes in verbatim, so line breaks typed into txtPN2_4 become
                ' extra report lines.
                printL = printL & "Special_Instraction=" & txtPN2_4.Text & vbCrLf 'スペシャルインストラクション

                '2014.02.04
                If ResizeMemo <> "" Then
                    ' The non-image file note is emitted between this header line and the closing
                    ' "(^^)" marker. The "(^^)" marker is written with no line break after it and
                    ' ends every complete unit section.
                    printL = printL & "画像以外のファイル" & vbCrLf
                    printL = printL & ResizeMemo & vbCrLf
                End If
                '2014.02.04
                printL = printL & "(^^)"
            ElseIf tarPcut = "999" Then
                printL = printL & "UNIT_INDEX=1" & vbCrLf
                printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & tarPname
                If cmbRszOption.Text <> "----------" Then
                    printL = printL & "(" & cmbRszOption.Text & ")"
                End If
                printL = printL & vbCrLf
                printL = printL & "UNIT_PRODUCT_CODE=" & tarPCode & vbCrLf
                If cmbRszQuantity.Text <> "" Then  '数
                    templ = cmbRszQuantity.Text
                    Dim seeok As Boolean
                    Try
                        seeok = True
                        Integer.Parse(templ)
                    Catch ex As Exception
                        seeok = False
                    End Try
                    If seeok = False Then
                        MessageBox.Show("数字を入力して下さい。")
                        templ = 1
                    End If
                Else
                    templ = 1
                End If
                ' The quantity is per image. For example, 5 images with a quantity of 3 give
                ' UNIT_QUANTITY=15, while no images leave daicount at 0 whatever was entered.
                If dataCnt > 0 Then
                    daicount = dataCnt * Integer.Parse(templ)
                End If
                '数量*枚数
                printL = printL & "UNIT_QUANTITY=" & daicount & vbCrLf  '数量
                '当日データ件数
                If lstPN2_2.Items.Count <> 0 Then
                    For countG As Integer = 0 To lstPN2_2.Items.Count - 1
                        If Not System.IO.File.GetAttributes(lstPN2_2.Items(countG)) And FileAttributes.Hidden Then
                            fn = System.IO.Path.GetFileName(lstPN2_2.Items(countG))
                            gam = ""
                            gam = System.IO.Path.GetExtension(fn)
                            gam = gam.ToLower()
                            If gam <> ".xls" And gam <> ".csv" And gam <> ".txt" And gam <> ".text" And gam <> ".doc" And gam <> ".docx" And gam <> ".xlsx" And gam <> ".pdf" Then
                                printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & fn & vbCrLf
                            End If
                        End If
                    Next
                Else
                    printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & vbCrLf
                End If
                Dim tCNT As Integer = 0
                If cmbRszSurface.Text <> "" Then  '面質
                    tCNT += 1
                    printL = printL & "UNIT_OPTION_INDEX=" & tCNT.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=面質 " & cmbRszSurface.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                End If
                If cmbRszOption2.Text <> "----------" And cmbRszOption2.Text <> "" Then  'オプション
                    tCNT += 1
                    printL = printL & "UNIT_OPTION_INDEX=" & tCNT.ToString & vbCrLf
                    printL = printL & "UNIT_OPTION_LABEL=オプション " & cmbRszOption2.Text & vbCrLf
                    printL = printL & "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                    printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                    printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                End If
                printL = printL & "---------------------------------------" & vbCrLf
                printL = printL & "---------------------------------------" & vbCrLf
                printL = printL & "Special_Instraction=" & txtPN2_4.Text & vbCrLf 'スペシャルインストラクション
                '2014.02.04
                If ResizeMemo <> "" Then
                    printL = printL & "画像以外のファイル" & vbCrLf
                    printL = printL & ResizeMemo & vbCrLf
                End If
                printL = printL & "(^^)"
                '2014.02.04
            Else
                ' In this branch tarPcut is read as the number of cuts printed on one sheet.
                Dim intMaxPage As Integer
                Dim mstCNT As Integer
                Dim divpage As Integer
                Try
                    ' A tarPcut that is not an integer, such as "" or "abc", is treated as one cut
                    ' per sheet.
                    intMaxPage = Integer.Parse(Global_Module.tarPcut)
                Catch ex As Exception
                    intMaxPage = 1
                End Try
                ' This test uses lstpic, not lstPN2_2. When lstpic is empty or the cut count is 0,
                ' no unit section is written, and the report ends after the order options.
                If lstpic.Items.Count <> 0 Then
                    If intMaxPage <> 0 Then
                        ' The sheet count is dataCnt divided by the cut count, rounded up.
                        divpage = dataCnt Mod intMaxPage
                        If divpage = 0 Then
                            mstCNT = CInt(dataCnt / intMaxPage)
                        Else
                            ' Adding 0.5 before CInt yields the ceiling whenever there is a
                            ' remainder. For example, 7 images at 4 cuts gives 1.75 + 0.5 = 2.25,
                            ' which becomes 2 sheets, so a quantity of 3 writes UNIT_QUANTITY=6.
                            mstCNT = CInt(dataCnt / intMaxPage + 0.5)
                        End If
                        printL = printL & "UNIT_INDEX=1" & vbCrLf
                        If tarPcut <> "" Then
                            ' For e-select categories whose tarPcut is "10000", the cut count
                            ' shown in the description comes from SerchRialCut for the chosen
                            ' option instead of from tarPcut.
                            If cmbRszCategory.Text.Contains("らくらくかんたんe-select") = True Then
                                '2017.06.21
                                If Global_Module.tarPcut = "10000" Then
                                    Dim MnCut As String = SerchRialCut(cmbRszOption.Text)
                                    ' An empty result from SerchRialCut drops the cut suffix and
                                    ' leaves the bare product name.
                                    If MnCut <> "" Then
                                        printL &= "UNIT_PRODUCT_DESCRIPTION=" & tarPname & "(" & MnCut & "カット/枚)"
                                    Else
                                        printL &= "UNIT_PRODUCT_DESCRIPTION=" & tarPname
                                    End If
                                Else
                                    '2017.06.21
                                    printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & tarPname & "(" & tarPcut & "カット/枚)"
                                End If
                            Else
                                printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & tarPname & "(" & tarPcut & "カット/枚)"
                            End If
                        Else
                            printL = printL & "UNIT_PRODUCT_DESCRIPTION=" & tarPname
                        End If
                        printL = printL & vbCrLf
                        printL = printL & "UNIT_PRODUCT_CODE=" & tarPCode & vbCrLf
                        ' Validation matches the other branches. Here, though, the checked text is
                        ' parsed again and multiplied by the sheet count.
                        If cmbRszQuantity.Text <> "" Then  '数
                            templ = cmbRszQuantity.Text
                            Dim seeok As Boolean
                            Try
                                seeok = True
                                Integer.Parse(templ)
                            Catch ex As Exception
                                seeok = False
                            End Try
                            If seeok = False Then
                                MessageBox.Show("数字を入力して下さい。")
                                templ = 1
                            End If
                        Else
                            templ = 1
                        End If
                        '数量*枚数*カット数
                        printL = printL & "UNIT_QUANTITY=" & (Integer.Parse(templ) * mstCNT).ToString & vbCrLf  '数量
                        '当日データ件数
                        If lstPN2_2.Items.Count <> 0 Then
                            ' File names are listed after the quantity, in the same filtered form
                            ' as in the other branches.
                            For countG As Integer = 0 To lstPN2_2.Items.Count - 1
                                If Not System.IO.File.GetAttributes(lstPN2_2.Items(countG)) And FileAttributes.Hidden Then
                                    fn = System.IO.Path.GetFileName(lstPN2_2.Items(countG))
                                    gam = ""
                                    gam = System.IO.Path.GetExtension(fn)
                                    gam = gam.ToLower()
                                    If gam <> ".xls" And gam <> ".csv" And gam <> ".txt" And gam <> ".text" And gam <> ".doc" And gam <> ".docx" And gam <> ".xlsx" And gam <> ".pdf" Then
                                        printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & fn & vbCrLf
                                    End If
                                End If
                            Next
                        Else
                            printL = printL & "PRODUCT_IMAGE_FILE_NAME=" & vbCrLf
                        End If
                        Dim tCNT As Integer = 0
                        If cmbRszSurface.Text <> "" Then  '面質
                            tCNT += 1
                            printL = printL & "UNIT_OPTION_INDEX=" & tCNT.ToString & vbCrLf
                            printL = printL & "UNIT_OPTION_LABEL=面質 " & cmbRszSurface.Text & vbCrLf
                            printL = printL & "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                            printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                            printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                        End If
                        If cmbRszOption2.Text <> "----------" And cmbRszOption2.Text <> "" Then  'オプション
                            tCNT += 1
                            printL = printL & "UNIT_OPTION_INDEX=" & tCNT.ToString & vbCrLf
                            printL = printL & "UNIT_OPTION_LABEL=オプション " & cmbRszOption2.Text & vbCrLf
                            printL = printL & "UNIT_OPTION_ID=9999,9999,11" & vbCrLf
                            printL = printL & "UUNIT_OPTION_TEXT=" & vbCrLf
                            printL = printL & "UNIT_QUANTITY=1" & vbCrLf
                        End If
                        printL = printL & "---------------------------------------" & vbCrLf
                        printL = printL & "---------------------------------------" & vbCrLf
                        printL = printL & "Special_Instraction=" & txtPN2_4.Text & vbCrLf 'スペシャルインストラクション
                        '2014.02.04
                        If ResizeMemo <> "" Then
                            printL = printL & "画像以外のファイル" & vbCrLf
                            printL = printL & ResizeMemo & vbCrLf
                        End If
                        printL = printL & "(^^)"
                        '2014.02.04
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception in the build sets reportErr, and printL then holds whatever was
            ' appended before the failure.
            lstInfo.Items.Add("プリントレポート作成に失敗しました。")
            reportErr = True
        End Try
    End Sub
#End Region
End Class
