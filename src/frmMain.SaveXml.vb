' Writes the custom album presets held in c_order_New to an XML file with XmlSerializer, then
' copies that file to a backup path; if the write fails, the backup is copied back over the file
' when one exists, and the form closes. Other members read a MAC address through a WMI query,
' check the quantity combo boxes as their text changes, and handle the cancel button by setting
' the shared canceled flag and aborting a running FTP transfer. In the quantity handlers, a zero
' or blank quantity sets a related quantity field to "1", and replacing invalid text raises the
' same handler again.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.IO
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility
Imports PerpetuumSoft.Reporting
Imports PerpetuumSoft.Reporting.Rendering
Imports PerpetuumSoft.Reporting.DOM
Imports PerpetuumSoft.Reporting.View
Imports Microsoft.Win32
Imports PerpetuumSoft.Framework.Licensing
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Web
Imports System.Data.OleDb
Imports Leadtools
Imports Leadtools.Codecs


Partial Public Class frmMain

    Inherits System.Windows.Forms.Form


#Region "GDI向け"
    Private Sub SaveXML()
        Dim xmlSer As System.Xml.Serialization.XmlSerializer
        Dim xmlStream As System.IO.FileStream
        Dim ary As CustumClass_New()

        Dim j As Integer = Nothing

        ' With no entries, the method deletes whatever path custum_xml holds at that point, before
        ' it is reassigned below, and then returns without serializing.
        Dim dim_int As Integer = c_order_New.Length
        If dim_int = 0 Then
            File.Delete(custum_xml)
            Exit Sub
        End If
        custum_xml_path = System.IO.Path.GetDirectoryName( _
                             System.Reflection.Assembly.GetExecutingAssembly.Location)
        chackRightChar(custum_xml_path)

        custum_xml = DName & "db\new_custom.xml"

        xmlSer = New System.Xml.Serialization.XmlSerializer( _
                                   GetType(CustumClass_New()))
        ' FileMode.Create truncates an existing file, so the old presets are gone once this line
        ' runs. The stream is opened before the Try block, so the catch block can close it.
        xmlStream = New System.IO.FileStream( _
                                   custum_xml, _
                                   System.IO.FileMode.Create)
        Try
            ' The array length comes from add_custumcnt, not dim_int, so add_custumcnt must be at
            ' least the number of entries with a non-empty c_abmName, or the loop throws and the
            ' catch path runs. With 5 entries, 3 of them named, and add_custumcnt = 3, the slots
            ' are 0 to 2.
            ReDim ary(add_custumcnt - 1)
            Dim add_custumcnt_st As Integer = 0

            ' Unnamed entries are skipped and add_custumcnt_st is the next free slot, so the
            ' output is packed. For names "A", "", "B", ary(0) gets A and ary(1) gets B.
            For j = 0 To dim_int - 1
                If c_order_New(j).c_abmName <> "" Then
                    ary(add_custumcnt_st) = New CustumClass_New
                    ' Each source field is trimmed as it is copied. A field that is Nothing makes
                    ' .Trim throw, which sends control to the catch block.
                    ary(add_custumcnt_st).cutum_abmName = c_order_New(j).c_abmName.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_ALBUM_ALBM_NM = c_order_New(j).c_ALBUM_AL_ALBUM_ALBM_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_SIZE_SZ_NM = c_order_New(j).c_ALBUM_AL_SIZE_SZ_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_PAGE_PG_NM = c_order_New(j).c_ALBUM_AL_PAGE_PG_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = c_order_New(j).c_ALBUM_AL_IN_UVMEN_LMNT_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_IN_MEN_TXTR_NM = c_order_New(j).c_ALBUM_AL_IN_MEN_TXTR_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_BASE_COL_BS_COL = c_order_New(j).c_ALBUM_AL_BASE_COL_BS_COL.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_HYOU_CVR_NM = c_order_New(j).c_ALBUM_AL_HYOU_CVR_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_BOX_BOX_NM = c_order_New(j).c_ALBUM_AL_BOX_BOX_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_BOX_QUANTITY = c_order_New(j).c_ALBUM_AL_BOX_BOX_QUANTITY.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = c_order_New(j).c_ALBUM_AL_BOX_COL_BOX_OPTION.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_MINI_MNBK_NM = c_order_New(j).c_ALBUM_AL_MINI_MNBK_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_MINI_QUANTITY = c_order_New(j).c_ALBUM_AL_MINI_MNBK_QUANTITY.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = c_order_New(j).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_HYOU_COL_CLR_NM = c_order_New(j).c_ALBUM_AL_HYOU_COL_CLR_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = c_order_New(j).c_ALBUM_AL_HYOU_TEMP_TMP_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = c_order_New(j).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11.Trim
                    ary(add_custumcnt_st).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = c_order_New(j).c_ALBUM_AL_BB_STYLE_STYLE_NM.Trim

                    add_custumcnt_st = add_custumcnt_st + 1
                End If
            Next j

            ' The whole array is written in one call, including any slots past add_custumcnt_st
            ' that stay Nothing when add_custumcnt is larger than the named count.
            xmlSer.Serialize(xmlStream, ary)
            xmlStream.Close()
            xmlStream.Dispose()
            ' The backup is refreshed only after the stream has closed without error, so the catch
            ' block's restore always uses the last complete write.
            IO.File.Copy(custum_xml, custum_xml_backup, True)
        Catch ex As Exception
            ' On any failure the form closes. The presets are restored only when a backup exists.
            ' Otherwise a message is shown and the possibly partial file stays as written.
            If File.Exists(custum_xml_backup) Then
                MessageBox.Show("カスタム設定の書き込みに失敗しました。起動時のバックアップファイルを読み込みます。")
                File.Copy(custum_xml_backup, custum_xml, True)
            Else
                MessageBox.Show("カスタム設定の書き込みに失敗しました。" & vbNewLine & ex.Message)
            End If
            ' This closes the stream whether or not the serializer had finished, so the file
            ' handle is released before the form closes.
            xmlStream.Close()
            Me.Close()
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' The query returns only adapters that have a MAC address. Among them, each adapter with
    ''' IPEnabled set overwrites gMacAdress, so the last one enumerated wins. If none is IP-enabled,
    ''' gMacAdress keeps its previous value.
    ''' </summary>
    Private Sub EnumNetworkAdapters()
        Dim quMAC As String = "SELECT * FROM Win32_NetworkAdapterConfiguration WHERE MACAddress is not null"

        Dim query As New System.Management.ManagementObjectSearcher(quMAC)

        Dim queryCol As System.Management.ManagementObjectCollection = query.Get()

        Dim mo As System.Management.ManagementObject
        For Each mo In queryCol

            If CType(mo("IPEnabled"), Boolean) = True Then
                gMacAdress = CType(mo("MacAddress"), String)
            End If
        Next
    End Sub

    Private Sub ComboBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox13.TextChanged

    End Sub

    ''' <summary>
    ''' Blank text counts as 0. Text that does not parse shows a message and is left as typed. A
    ''' quantity of 0 forces cmbPrntQuantity to "1", so "" becomes 0 and the print quantity becomes
    ''' 1, while "3" changes nothing.
    ''' </summary>
    Private Sub cmbMiniQuantity_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMiniQuantity_1.TextChanged

        Dim c_flg As Boolean

        Dim check_mini_Vale As String = ""
        Dim check_mini_int As Integer = 0

        check_mini_Vale = cmbMiniQuantity_1.Text

        If check_mini_Vale = "" Then
            check_mini_Vale = "0"
        End If

        Try
            c_flg = True

            check_mini_int = Integer.Parse(check_mini_Vale)
        Catch ex As Exception
            c_flg = False
        End Try

        If c_flg = False Then
            MessageBox.Show("入力内容に不備があります。" & vbNewLine & "再度ご入力お願いいたします。")
            Exit Sub
        End If

        '２５０８１３　ミニアルバム枚数が0の場合冊子印刷が送られて来てしまう暫定対応
        If check_mini_int = 0 Then
            cmbPrntQuantity.Text = "1"
        End If

    End Sub

    ''' <summary>
    ''' This follows the same steps as the mini quantity handler, but invalid text is replaced with
    ''' "0". That assignment raises this handler again, which parses 0 and sets cmbPrntQuantity to
    ''' "1". For example, "x" shows the message, becomes "0", and the print quantity ends at "1".
    ''' </summary>
    Private Sub cmbBoxQuantity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBoxQuantity.TextChanged

        Dim c_flg As Boolean

        Dim check_mini_Vale As String = ""
        Dim check_mini_int As Integer = 0

        check_mini_Vale = cmbBoxQuantity.Text

        If check_mini_Vale = "" Then
            check_mini_Vale = "0"
        End If

        Try
            c_flg = True

            check_mini_int = Integer.Parse(check_mini_Vale)
        Catch ex As Exception
            c_flg = False
        End Try

        If c_flg = False Then
            MessageBox.Show("入力内容に不備があります。" & vbNewLine & "再度ご入力お願いいたします。")
            cmbBoxQuantity.Text = "0"
            Exit Sub
        End If

        '２５０８１３　ミニアルバム枚数が0の場合冊子印刷が送られて来てしまう暫定対応
        If check_mini_int = 0 Then
            cmbPrntQuantity.Text = "1"
        End If

    End Sub

    ''' <summary>
    ''' Unlike the two handlers above, blank text is not mapped to 0, so it fails to parse and is
    ''' replaced with "1".
    ''' </summary>
    Private Sub cmbRszQuantity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRszQuantity.TextChanged

        Dim int_selectBoxTRUEFLG_3_ As Boolean = True
        Dim S_Boxquantity2_int3 As Integer

        Try
            S_Boxquantity2_int3 = Integer.Parse(cmbRszQuantity.Text)
        Catch ex As Exception
            int_selectBoxTRUEFLG_3_ = False
        End Try


        If int_selectBoxTRUEFLG_3_ = False Then
            MessageBox.Show("入力内容に不備があります。" & vbNewLine & "再度ご入力お願いいたします。")
            cmbRszQuantity.Text = "1"
            Exit Sub
        End If

        '２５０８２４　アルバム枚数が0の場合冊子印刷が送られて来てしまう暫定対応
        If S_Boxquantity2_int3 = 0 Then
            cmbRszQuantity.Text = "1"
        End If

    End Sub

    ''' <summary>
    ''' The canceled flag is only set here, for other code to read. The data transfer is aborted
    ''' only while ftpstart is True.
    ''' </summary>
    Private Sub btnRszCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRszCancel.Click
        canceled = True
        If ftpstart Then
            Ftp1.AbortData()
        End If

    End Sub


End Class
