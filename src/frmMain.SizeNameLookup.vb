' Translates size and product labels between two spellings. One method maps a product label to a
' short code, two methods map size names in each direction through the in-memory size master
' table, and one method checks whether a combo box already holds an entry. The size lookups read
' the form's dataset, which must already be filled. When a lookup throws, it writes the message to
' the info list and returns its input unchanged.
Imports Microsoft.VisualBasic.FileIO
Imports Leadtools
Imports Leadtools.Codecs
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text

Imports System.Data.OleDb
Imports System.Transactions
Imports System.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 【　名　　　称　】　SerchRialCut
    ''' 【　機能・目的　】　Order InfoデーターからRIAL_CUT抽出
    ''' </summary>
    Private Function SerchRialCut(ByVal GoodsName As String)

        ' The result starts empty, so any label not listed below, including Nothing, returns an
        ' empty string.
        Dim rialU As String = ""
        Try
            Select Case GoodsName
                Case "15(305 x 677)"
                    rialU = "15"
                Case "18(305 x 760)"
                    rialU = "18"
                Case "15(305 x 677)"
                    rialU = "15"
                Case "28(305 x 760)"
                    rialU = "28"
                ' Codes do not always echo the digits in the label: "SK(305 x 760)" gives "8" and
                ' "SロングSK(305 x 914)" gives "10".
                Case "SK(305 x 760)"
                    rialU = "8"
                Case "SG(305 x 760)"
                    rialU = "6"
                Case "S-16(305 x 410)"
                    rialU = "16"
                Case "Sロング21(305 x 914)"
                    rialU = "21"
                Case "Sロング32(305 x 914)"
                    rialU = "32"
                Case "Sロング36(305 x 914)"
                    rialU = "36"
                Case "SロングSK(305 x 914)"
                    rialU = "10"
                Case "SロングSG(305 x 914)"
                    rialU = "8"

            End Select

        Catch ex As Exception
            rialU = ""
        End Try


        Return rialU
    End Function

    ''' <summary>
    ''' データベース上のサイズ名からＣＳＶ上の表記に変換する
    ''' </summary>
    Private Function GetSizeName(ByVal sizeCher As String) As String
        Dim ret As String = ""

        Try
            ' Single quotes are doubled so that a name containing an apostrophe stays one literal
            ' in the filter expression instead of ending it. If several rows match, only the first
            ' one is used.
            Dim size_dt() As DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE.Select("SZ_NM = '" & Replace(sizeCher, "'", "''") & "'")
            If size_dt.Length > 0 Then
                '' 表記名を取得
                ret = size_dt(0).REAL_SZ_NM
            Else
                '' マスターに定義がない場合はデータに定義した値を返す
                ret = sizeCher
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
            Return sizeCher
        End Try


        Return ret
    End Function


    ''' <summary>
    ''' CSV読み込み上の表記からデータベース上の表記に変換する
    ''' </summary>
    Private Function GetSizeCher(ByVal sizename As String) As String
        Dim size_dt() As DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow
        Dim ret As String = ""

        Try
            ' This is the reverse of GetSizeName: it matches the displayed name and returns SZ_NM,
            ' so a round trip returns the starting value only when the pairing is one to one.
            size_dt = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE.Select("REAL_SZ_NM = '" & Replace(sizename, "'", "''") & "'")
            If size_dt.Length > 0 Then
                '' 表記名を取得
                ret = size_dt(0).SZ_NM
            Else
                '' マスターに定義がない場合はデータに定義した値を返す
                ret = sizename
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
            Return sizename
        End Try


        Return ret
    End Function

    ''' <summary>
    ''' コンボボックスのリストに同じアイテムがあるか確認して返します
    ''' </summary>
    Private Function CheckSameItem(ByVal chCntrl As ComboBox,
                               ByVal ChWord As String) As Boolean

        ' An empty list skips the loop, so the function falls through with its default result of
        ' False.
        Dim SameCh As Boolean = False
        Dim i As Integer
        Try
            If chCntrl.Items.Count > 0 Then
                i = 0

                For i = 0 To chCntrl.Items.Count - 1
                    ' The loop stops at the first item equal to the word, so duplicates in the
                    ' list do not change the result.
                    If ChWord = chCntrl.Items(i) Then
                        SameCh = True
                        Exit For
                    End If

                Next

                If SameCh = True Then
                    CheckSameItem = True
                    Exit Function
                End If

                CheckSameItem = False
                Exit Function
            End If
        Catch ex As Exception
            CheckSameItem = False
        End Try


    End Function

End Class
