' Takes two XML snapshots of the named entries in c_order_New and compares them as text to report
' whether that order data is unchanged between them. MAKECheckXML_MOTO writes a baseline to
' db\CheckMOTO.xml and MakeTestXML writes the current state to db\check.xml, both under DName.
' Both use the same field-by-field copy into a CustumClass_New array sized by ListBox1's item
' count. CheckXML reads both files and returns True only when their texts match, and it deletes
' check.xml on every call. The baseline must be written first, and MakeTestXML must run again
' before each CheckXML, because only the baseline survives a comparison.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the baseline that CheckXML compares against. It shares add_custumcnt, DName and
    ''' c_order_New with MakeTestXML, and the two must copy the same fields in the same way, since
    ''' any difference in mapping makes the files differ even when the data does not.
    ''' </summary>
    Private Sub MAKECheckXML_MOTO()
        ' ListBox1's item count fixes the size of the output array. When it is zero nothing is
        ' written, and any CheckMOTO.xml from an earlier call stays as it was.
        add_custumcnt = Me.ListBox1.Items.Count '件数
        Dim i As Integer
        ' Every slot of c_order_New is scanned, not just the first add_custumcnt, so named entries
        ' are found wherever they sit and empty ones in between are skipped.
        Dim int_odermax As Integer = c_order_New.Length
        If add_custumcnt <> 0 Then
            ' CheckTextXML_MOTO holds the executing assembly's folder only for the chackRightChar
            ' call; the assignment below replaces it.
            CheckTextXML_MOTO = System.IO.Path.GetDirectoryName( _
                                System.Reflection.Assembly.GetExecutingAssembly().Location)
            chackRightChar(CheckTextXML_MOTO)
            ' The final path is DName with db\CheckMOTO.xml appended directly, so DName must
            ' already end in a path separator for the file to land inside its db folder.
            CheckTextXML_MOTO = DName & "db\CheckMOTO.xml"
            ' Any previous baseline is removed so the file holds only this snapshot.
            If System.IO.File.Exists(CheckTextXML_MOTO) = True Then
                System.IO.File.Delete(CheckTextXML_MOTO)
            End If

            ' The serializer is built for the array type, so the whole array is written as one
            ' document with one element per slot of f, in slot order.
            Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(CustumClass_New()))
            ' The stream is opened before the Try, so a failure to create the file, such as a
            ' missing db folder, propagates to the caller instead of being caught below.
            Dim fs As New System.IO.FileStream(CheckTextXML_MOTO, System.IO.FileMode.Create)
            Try
                Dim c As Integer
                ' f has exactly add_custumcnt slots, and c is the next free one. Example:
                ' c_order_New of length 5 with names only at indexes 1 and 3, and a list count of
                ' 2, gives f(0) from entry 1 and f(1) from entry 3. With fewer named entries than
                ' the count, trailing slots stay Nothing and are serialized as such. With more,
                ' indexing f(c) raises an exception that lands in the Catch.
                Dim f(add_custumcnt - 1) As CustumClass_New
                c = 0
                For i = 0 To int_odermax - 1

                    ' In Visual Basic a Nothing string also equals "", so entries whose name is
                    ' Nothing are skipped too. A name made only of spaces passes this test and is
                    ' stored trimmed to an empty string.
                    If c_order_New(i).c_abmName <> "" Then

                        f(c) = New CustumClass_New
                        ' The name and the next three fields are trimmed without a Nothing check.
                        ' A named entry with any of them Nothing raises an exception before
                        ' Serialize runs, which leaves the freshly created file empty.
                        f(c).cutum_abmName = c_order_New(i).c_abmName.Trim
                        f(c).cutum_ALBUM_AL_ALBUM_ALBM_NM = c_order_New(i).c_ALBUM_AL_ALBUM_ALBM_NM.Trim
                        f(c).cutum_ALBUM_AL_SIZE_SZ_NM = c_order_New(i).c_ALBUM_AL_SIZE_SZ_NM.Trim
                        f(c).cutum_ALBUM_AL_PAGE_PG_NM = c_order_New(i).c_ALBUM_AL_PAGE_PG_NM.Trim
                        ' Each remaining field is trimmed when present and stored as "" when
                        ' Nothing, so Nothing and an empty value produce the same XML text.
                        If c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_IN_MEN_TXTR_NM = c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_IN_MEN_TXTR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BASE_COL_BS_COL = c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BASE_COL_BS_COL = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_CVR_NM = c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_CVR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BOX_BOX_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BOX_BOX_NM = c_order_New(i).c_ALBUM_AL_BOX_BOX_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BOX_BOX_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY IsNot Nothing Then
                            ' The source c_ALBUM_AL_BOX_BOX_QUANTITY goes to
                            ' cutum_ALBUM_AL_BOX_QUANTITY, and likewise the mini quantity drops
                            ' MNBK on the target side. MakeTestXML uses the same pairings, which
                            ' keeps the two files comparable.
                            f(c).cutum_ALBUM_AL_BOX_QUANTITY = c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BOX_QUANTITY = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_MINI_MNBK_NM = c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_MINI_MNBK_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_MINI_QUANTITY = c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY.Trim
                        Else
                            f(c).cutum_ALBUM_AL_MINI_QUANTITY = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_COL_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_COL_CLR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
                        End If
                        ' The twelve option values, 0 through 11, each keep their own index on
                        ' both sides, so a value moved from one option slot to another changes the
                        ' file text.
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                        End If
                        ' c advances only for copied entries, so f stays packed from slot 0 with
                        ' no gaps for skipped ones.
                        c = c + 1
                    End If

                Next
                ' The array is written in one call after the loop. The stream is then closed so
                ' CheckXML can open the file for reading.
                xs.Serialize(fs, f)
                fs.Close()
                fs.Dispose()
            Catch ex As Exception
                ' On failure the stream is closed and the exception is swallowed, so the caller
                ' cannot tell this from success. CheckXML later just compares whatever text the
                ' file holds, possibly none.
                fs.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors MAKECheckXML_MOTO step for step but targets CheckTextXML and db\check.xml. Any
    ''' change to the field copying must be made in both methods, or equal data will produce unequal
    ''' files.
    ''' </summary>
    Private Sub MakeTestXML()
        ' A zero count writes nothing here. If an earlier CheckXML already removed check.xml, the
        ' next comparison finds no file and returns False.
        add_custumcnt = Me.ListBox1.Items.Count '件数
        Dim i As Integer
        Dim int_odermax As Integer = c_order_New.Length
        If add_custumcnt <> 0 Then
            CheckTextXML = System.IO.Path.GetDirectoryName( _
                            System.Reflection.Assembly.GetExecutingAssembly().Location)
            chackRightChar(CheckTextXML)
            ' The same DName prefix as the baseline puts both snapshots in one db folder.
            CheckTextXML = DName & "db\check.xml"
            If System.IO.File.Exists(CheckTextXML) = True Then
                System.IO.File.Delete(CheckTextXML)
            End If

            Dim xs As New System.Xml.Serialization.XmlSerializer(GetType(CustumClass_New()))
            ' As in the baseline method, opening the file sits outside the Try, so a creation
            ' error reaches the caller.
            Dim fs As New System.IO.FileStream(CheckTextXML, System.IO.FileMode.Create)
            Try
                Dim c As Integer
                ' Slots are filled from 0 in c_order_New order, so reordering the named entries
                ' makes the XML differ even when the set of entries is unchanged.
                Dim f(add_custumcnt - 1) As CustumClass_New
                c = 0
                For i = 0 To int_odermax - 1

                    ' This filter must match the baseline's exactly; any difference would add or
                    ' drop entries relative to CheckMOTO.xml.
                    If c_order_New(i).c_abmName <> "" Then

                        f(c) = New CustumClass_New
                        f(c).cutum_abmName = c_order_New(i).c_abmName.Trim
                        ' Like the name, these three fields have no Nothing guard, matching the
                        ' baseline method.
                        f(c).cutum_ALBUM_AL_ALBUM_ALBM_NM = c_order_New(i).c_ALBUM_AL_ALBUM_ALBM_NM.Trim
                        f(c).cutum_ALBUM_AL_SIZE_SZ_NM = c_order_New(i).c_ALBUM_AL_SIZE_SZ_NM.Trim
                        f(c).cutum_ALBUM_AL_PAGE_PG_NM = c_order_New(i).c_ALBUM_AL_PAGE_PG_NM.Trim
                        If c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_IN_MEN_TXTR_NM = c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_IN_MEN_TXTR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BASE_COL_BS_COL = c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BASE_COL_BS_COL = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_CVR_NM = c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_CVR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BOX_BOX_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BOX_BOX_NM = c_order_New(i).c_ALBUM_AL_BOX_BOX_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BOX_BOX_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BOX_QUANTITY = c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BOX_QUANTITY = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_MINI_MNBK_NM = c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_MINI_MNBK_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_MINI_QUANTITY = c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY.Trim
                        Else
                            f(c).cutum_ALBUM_AL_MINI_QUANTITY = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_COL_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_COL_CLR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11.Trim
                        Else
                            f(c).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                        End If
                        If c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM IsNot Nothing Then
                            f(c).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM.Trim
                        Else
                            f(c).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                        End If
                        c = c + 1

                    End If

                Next
                ' The array is written once after the loop, and the stream is then closed and
                ' disposed so CheckXML can read the file.
                xs.Serialize(fs, f)
                fs.Close()
                fs.Dispose()
            Catch ex As Exception

                ' Errors are swallowed here too. An empty or partly written check.xml is still
                ' compared by CheckXML as ordinary text.
                fs.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both snapshot files exist and their full texts are equal. A missing
    ''' file or any read error yields False. The comparison is on raw text, so it relies on both
    ''' files coming from the same serializer and copy code.
    ''' </summary>
    Public Function CheckXML() As Boolean
        Try
            ' And evaluates both File.Exists calls. A path that is Nothing or empty simply makes
            ' File.Exists return False.
            If (System.IO.File.Exists(CheckTextXML) = True) And _
            (System.IO.File.Exists(CheckTextXML_MOTO) = True) Then
                Dim READ_Text As String
                ' Both files are decoded with the same UTF-8 setting, so identical bytes always
                ' give identical strings.
                Dim reader As New System.IO.StreamReader(CheckTextXML, System.Text.Encoding.GetEncoding("utf-8"))
                READ_Text = reader.ReadToEnd()
                ' The reader is closed right away so the Finally block can delete check.xml.
                reader.Close()
                Dim READ_Text_MOTO As String
                Dim reader_MOTO As New System.IO.StreamReader(CheckTextXML_MOTO, System.Text.Encoding.GetEncoding("utf-8"))
                READ_Text_MOTO = reader_MOTO.ReadToEnd()
                reader_MOTO.Close()

                ' This is whole-file equality: one changed character anywhere makes it False.
                ' Example: a baseline taken with a list count of 2 and a check taken with a count
                ' of 3 differ by one array slot, so the texts never match.
                If READ_Text = READ_Text_MOTO Then
                    Return True
                Else
                    Return False
                End If
            Else
                ' Either file missing gives False, for example when check.xml was already consumed
                ' by a previous call.
                Return False
            End If
        Catch ex As Exception
            ' Any exception while reading also maps to False, so an unreadable file looks the same
            ' as changed data.
            Return False
        Finally
            ' This block runs on every path, including after the Return statements above.
            ' check.xml is therefore removed after each call, while CheckMOTO.xml is kept for
            ' later comparisons.
            Try
                ' File.Delete does nothing for an absent file. Other errors, such as a Nothing
                ' path, are ignored by the empty Catch, so they never replace the result already
                ' chosen.
                System.IO.File.Delete(CheckTextXML)
            Catch ex As Exception

            End Try

        End Try

    End Function
End Class
