' Loads the customer album presets from an XML file into the c_order_New array and the ComboBox13
' drop-down, then sets the menu items that switch between customer and velnovik product names. A
' pending new_custum.xml in DName's db folder first replaces custum_xml. The file is then
' deserialized as a CustumClass_New array, and its named presets are counted before any are
' copied. A preset with a blank name is kept as "errName" and sets xmlErr, which opens
' frmCustomSetEdit instead of refreshing the backup copy. On a read failure the file may be
' deleted and the customer-name state is reset.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports DealDataSetTableAdapters
Imports Dart.PowerTCP.Ftp
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Media
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.Compatibility


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "カスタム設定の読込み_New"

    ''' <summary>
    ''' Writes the form fields NewCustum_Use, add_custumcnt, c_order_New, xmlErr, hensyu and
    ''' ReadCustumSet, and reads DName and custum_xml, which must hold valid paths before the call.
    ''' </summary>
    Public Sub resd_custumsetting_New()

        NewCustum_Use = True

        custum_xml_path = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
        chackRightChar(custum_xml_path)

        ' Reset before reading, so a missing file or one with no named preset leaves zero presets
        ' counted. Only the copy loop below raises it again.
        add_custumcnt = 0

        Dim New_XMLfilePath As String = ""
        New_XMLfilePath = DName & "db\new_custum.xml"

        ' A new_custum.xml waiting in the db folder overwrites custum_xml and is then deleted, so
        ' it is applied only once.
        If File.Exists(New_XMLfilePath) Then

            File.Copy(New_XMLfilePath, custum_xml, True)
            File.Delete(New_XMLfilePath)

        End If

        ' The backup folder is created up front. The copy into it happens only after a load that
        ' raised no name error.
        custum_xml_path_backup = DName & "db\backup"
        custum_xml_backup = custum_xml_path_backup & "\new_custom.xml"

        If Directory.Exists(custum_xml_path_backup) = False Then
            Directory.CreateDirectory(custum_xml_path_backup)
        End If

        ' Cleared before loading so the combo holds only this read's presets. If custum_xml is
        ' missing, it stays empty and nothing else here changes.
        ComboBox13.Items.Clear()

        If File.Exists(custum_xml) Then

            Dim fs As IO.FileStream

            ' The serializer expects the array form that XmlSerializer writes for
            ' CustumClass_New().
            Dim xs As XmlSerializer = New XmlSerializer(GetType(CustumClass_New()))

            ' The stream is opened before the Try, so an error opening the file is not handled by
            ' the Catch below and reaches the caller.
            fs = New IO.FileStream(custum_xml, IO.FileMode.Open)

            ' Any exception from here on ends in the Catch handler, whether it comes from
            ' malformed XML, the backup copy or the edit dialog.
            Try

                'XMLファイル読み込み
                Dim c_instance As CustumClass_New() = CType(xs.Deserialize(fs), CustumClass_New())

                'ファイルクローズ
                fs.Close()
                fs.Dispose()

                ' The first pass counts only presets that have a name; c_order_New is sized for
                ' every preset. For example, 3 presets with one blank name give cnt = 2 and slots 0
                ' to 2.
                Dim cnt As Integer = 0

                For Each acinstance As CustumClass_New In c_instance
                    ' A preset whose name read throws is skipped and not counted.
                    Try

                        Dim chakName As String = ""

                        chakName = acinstance.cutum_abmName

                        If chakName <> "" Then

                            cnt += 1

                        End If

                    Catch ex As Exception

                    End Try
                Next

                ' If no preset has a name, nothing is copied, the combo stays empty and the menu
                ' items keep their state. Control still reaches the backup step below.
                If cnt > 0 Then

                    'ファイルクローズ
                    fs.Close()
                    fs.Dispose()

                    ' Sized for every preset, blank-named ones included, because those are stored
                    ' too, as "errName".
                    ReDim c_order_New(c_instance.Length - 1)
                    cnt = 0

                    'カスタム設定情報にセット
                    For Each acinstance As CustumClass_New In c_instance
                        ' cnt advances only after a preset's whole copy succeeds. If one throws,
                        ' the next preset overwrites its slot, while the combo entry it already
                        ' added stays.
                        Try

                            c_order_New(cnt).c_abmName = acinstance.cutum_abmName

                            If c_order_New(cnt).c_abmName <> "" Then
                                'コンボボックスにセット
                                ComboBox13.Items.Add(c_order_New(cnt).c_abmName)

                            Else

                                ' An empty entry is still added so that combo indices line up with
                                ' c_order_New slots.
                                ComboBox13.Items.Add("")

                                MessageBox.Show("カスタムアルバム名が記入されていません。再度設定をお願いします。")
                                ' Replaces the blank name so the slot never holds an empty name.
                                ' xmlErr then routes the method to the edit dialog instead of the
                                ' backup.
                                c_order_New(cnt).c_abmName = "errName"
                                xmlErr = True

                            End If

                            c_order_New(cnt).c_ALBUM_AL_ALBUM_ALBM_NM = acinstance.cutum_ALBUM_AL_ALBUM_ALBM_NM

                            c_order_New(cnt).c_ALBUM_AL_SIZE_SZ_NM = acinstance.cutum_ALBUM_AL_SIZE_SZ_NM
                            c_order_New(cnt).c_ALBUM_AL_PAGE_PG_NM = acinstance.cutum_ALBUM_AL_PAGE_PG_NM
                            c_order_New(cnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM = acinstance.cutum_ALBUM_AL_IN_UVMEN_LMNT_NM
                            c_order_New(cnt).c_ALBUM_AL_HYOU_CVR_NM = acinstance.cutum_ALBUM_AL_HYOU_CVR_NM
                            c_order_New(cnt).c_ALBUM_AL_BASE_COL_BS_COL = acinstance.cutum_ALBUM_AL_BASE_COL_BS_COL
                            c_order_New(cnt).c_ALBUM_AL_IN_MEN_TXTR_NM = acinstance.cutum_ALBUM_AL_IN_MEN_TXTR_NM
                            c_order_New(cnt).c_ALBUM_AL_BOX_BOX_NM = acinstance.cutum_ALBUM_AL_BOX_BOX_NM
                            c_order_New(cnt).c_ALBUM_AL_BOX_COL_BOX_OPTION = acinstance.cutum_ALBUM_AL_BOX_COL_BOX_OPTION
                            c_order_New(cnt).c_ALBUM_AL_BOX_BOX_QUANTITY = acinstance.cutum_ALBUM_AL_BOX_QUANTITY
                            c_order_New(cnt).c_ALBUM_AL_MINI_MNBK_NM = acinstance.cutum_ALBUM_AL_MINI_MNBK_NM
                            c_order_New(cnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = acinstance.cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                            c_order_New(cnt).c_ALBUM_AL_MINI_MNBK_QUANTITY = acinstance.cutum_ALBUM_AL_MINI_QUANTITY

                            c_order_New(cnt).c_ALBUM_AL_HYOU_COL_CLR_NM = acinstance.cutum_ALBUM_AL_HYOU_COL_CLR_NM
                            c_order_New(cnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = acinstance.cutum_ALBUM_AL_HYOU_TEMP_TMP_NM
                            c_order_New(cnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = acinstance.cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM

                            ' In Visual Basic, a Nothing string compares equal to "", so an option
                            ' that is Nothing or empty fails this test and is stored as "". The
                            ' twelve options and the style name therefore never hold Nothing.
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                            End If
                            If acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = acinstance.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11
                            Else
                                c_order_New(cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                            End If

                            If acinstance.cutum_ALBUM_AL_BB_STYLE_STYLE_NM <> "" Then
                                c_order_New(cnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = acinstance.cutum_ALBUM_AL_BB_STYLE_STYLE_NM
                            Else
                                c_order_New(cnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                            End If

                            cnt += 1

                        Catch ex As Exception

                        End Try
                    Next

                    ' Shows the first preset's name as the combo text.
                    ComboBox13.Text = ComboBox13.Items.Item(0)

                    ' Counts every preset copied, blank-named ones included. For example, 3
                    ' presets with one blank name give 3 here, though the first pass gave 2.
                    add_custumcnt = cnt

                    ' The customer-name menu is usable only when at least one preset was copied.
                    ' Otherwise the display falls back to the velnovik names.
                    If add_custumcnt > 0 Then

                        お客様専用商品名で表示ToolStripMenuItem.Enabled = True


                    Else

                        お客様専用商品名で表示ToolStripMenuItem.Enabled = False
                        velnovik商品名で表示ToolStripMenuItem.Checked = True

                    End If


                End If

                ' xmlErr is not cleared in this method, so a True left from an earlier call also
                ' leads to the dialog. Only a load without that flag overwrites the backup
                ' new_custom.xml.
                If xmlErr = False Then

                    File.Copy(custum_xml, custum_xml_backup, True)

                Else
                    ' hensyu is set before frmCustomSetEdit is shown modally. This method resumes
                    ' only after the dialog closes.
                    hensyu = True
                    frmCustomSetEdit.ShowDialog(Me)

                End If

            Catch ex As Exception

                ' If the failure came after the earlier close, Close and Dispose run a second
                ' time, which FileStream allows.
                fs.Close()
                fs.Dispose()

                MessageBox.Show("カスタム設定の読み込みに失敗しました。再度設定をお願いします。")
                ' When xmlErr is set, the file is kept. Otherwise it is deleted so the next load
                ' does not read the same unreadable file again.
                If xmlErr = False Then
                    If File.Exists(custum_xml) Then
                        File.Delete(custum_xml)
                    End If
                End If

                ' On failure the preset count is reset, the customer-name menu is disabled, and
                ' the velnovik names are checked.
                ReadCustumSet = False
                add_custumcnt = 0
                お客様専用商品名で表示ToolStripMenuItem.Enabled = False
                velnovik商品名で表示ToolStripMenuItem.Checked = True

            End Try
        End If


    End Sub
#End Region

End Class
