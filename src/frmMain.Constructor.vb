' Partial part of the main form that declares its shared fields and handles its construction and
' teardown. The fields hold a fixed list of CSV_DATA_ALBUM key names, a cancellation flag, a
' database connection, a custom-settings form created with each frmMain, and a public sort string.
' The constructor builds the designer controls, and Dispose frees the designer component container
' before the base form cleans up.
Imports PERPETUUM.System
Imports PERPETUUM.System.CstChr
Imports PERPETUUM.System.ConftRegs
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports System.Data.OleDb
Imports PerpetuumSoft.Reporting
Imports PerpetuumSoft.Reporting.Engine
Imports PerpetuumSoft.Reporting.Engine.Internal
Imports PERPETUUM.NetUtil

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Dim SearchWord() As String = {"CSV_DATA_ALBUM_MAS_SIZE" _
                        , "CSV_DATA_ALBUM_AL_SIZE" _
                        , "CSV_DATA_ALBUM_AL_PAGE" _
                        , "CSV_DATA_ALBUM_AL_BASE_COL" _
                        , "CSV_DATA_ALBUM_AL_IN_MEN" _
                        , "CSV_DATA_ALBUM_AL_IN_UVMEN" _
                        , "CSV_DATA_ALBUM_AL_HYOU" _
                        , "CSV_DATA_ALBUM_AL_HYOU_AUTOADD" _
                        , "CSV_DATA_ALBUM_AL_HYOU_COL" _
                        , "CSV_DATA_ALBUM_AL_HYOU_TEMP" _
                        , "CSV_DATA_ALBUM_AL_HYOU_SECOL" _
                        , "CSV_DATA_ALBUM_AL_HYOU_ID" _
                        , "CSV_DATA_ALBUM_AL_BOX" _
                        , "CSV_DATA_ALBUM_AL_BOX_COL" _
                        , "CSV_DATA_ALBUM_AL_MINI" _
                        , "CSV_DATA_ALBUM_AL_MINI_COL" _
                        , "CSV_DATA_ALBUM_AL_OPT" _
                        , "CSV_DATA_ALBUM_AL_OPT_PAGE_QU" _
                        , "CSV_DATA_ALBUM_AL_OPT_PAGE_QUA" _
                        , "CSV_DATA_ALBUM_AL_OPT_ORDER_QU" _
                        , "CSV_DATA_ALBUM_AL_ORDER_NUM" _
                        , "CSV_DATA_ALBUM_AL_ALBUM_CODE" _
                        , "CSV_DATA_ALBUM_AL_ALBUM" _
                        , "CSV_DATA_ALBUM_AL_BB_STYLE" _
                        , "CSV_DATA_ALBUM_AL_PUT_NAMEDATE" _
                        , "CSV_DATA_ALBUM_MAS_CATALOG"}


    ''' <summary>
    ''' Each new form starts with this flag False, and nothing in this part sets it.
    ''' </summary>
    Dim canceled As Boolean = False
    ''' <summary>
    ''' Declared without a value, so it stays Nothing until some code assigns a connection.
    ''' </summary>
    Private cn As OleDbConnection               '接続文字列生成オブジェクト

    '------------------------------------------------------------------
    'メンバー
    '------------------------------------------------------------------
    Private frmCustomSetEdit As New frmCustomSet      'カスタマイズ設定

    ''' <summary>
    ''' Public, so other code can read or replace it; the start value names the ID column with
    ''' descending order.
    ''' </summary>
    Public SortPater As String = "ID DESC"

    ''' <summary>
    ''' VB runs field initializers such as frmCustomSetEdit before this body, and
    ''' InitializeComponent creates the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on explicit disposal, not from a finalizer, and only if
            ' the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form's cleanup still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub


#Region "共通メソッド＆プロパティ"


#End Region
End Class
