' Declares the designer-managed part of a form that holds a TableAdapter and BindingSource pair
' for each of many album data tables, plus buttons, a menu strip, two combo boxes and labels, all
' as WithEvents fields so Handles clauses can attach to them. It also keeps the form's working
' state: flags, arrays, remembered list positions and a sort expression. The constructor only
' calls InitializeComponent. Dispose releases the components container before handing off to the
' base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when components.Dispose throws, so the
        ' form's own resources are still released.
        Try
            ' Components are released only when disposing is True, meaning Dispose was called
            ' explicitly. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form dispose releases the window handle and the child controls, so it must
            ' run on both the True and False paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each TableAdapter field is declared next to a BindingSource field with the same table name.
    ''' </summary>
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
    Friend WithEvents Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
    Friend WithEvents Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter As DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents お客様情報編集ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents お客様別商品情報取得ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents お客様別商品情登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents cmbMiniQuantity As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents cmbBoxQuantity As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so EditXML is visible only inside this class.
    ''' It starts False.
    ''' </summary>
    Dim EditXML As Boolean = False

    ''' <summary>
    ''' No size is given, so optCheck stays Nothing until an array is assigned, and indexing it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim optCheck As CheckBox()  '追加

    ''' <summary>
    ''' Visual Basic array bounds are upper indexes, so optNameTxt(11) holds 12 strings, indices 0
    ''' through 11.
    ''' </summary>
    Private optNameTxt(11) As String '追加

    ''' <summary>
    ''' globalIP starts as an empty string rather than Nothing, so string methods can be called on
    ''' it before it is first set.
    ''' </summary>
    Private globalIP As String = "" '追加
    ''' <summary>
    ''' ErrCntr is the only Public array here and holds 21 elements, indices 0 through 20. It is
    ''' distinct from the Integer ErrCnt below.
    ''' </summary>
    Public ErrCntr(20) As String
    Private CheckTextXML As String  '追加
    Private CheckTextXML_MOTO As String  '追加版番号　考察番号チェック 2014.10.10
    ''' <summary>
    ''' BeforListId and NowListItem start at -1, which no zero-based list index can equal, so any
    ''' real index compares as different.
    ''' </summary>
    Private BeforListId As Integer = -1
    Private BeforAlbumName As String = ""
    Private NowListItem As Integer = -1
    Private ErrCnt As Integer = 0
    ''' <summary>
    ''' SaveXMLFile and WorkNow both start False.
    ''' </summary>
    Private SaveXMLFile As Boolean = False
    Private WorkNow As Boolean = False
    ''' <summary>
    ''' Old_Chek is Nothing until an array of Told_CheckItm is assigned.
    ''' </summary>
    Private Old_Chek As Told_CheckItm()

    '16/10/11
    Private sortPatern As String = "ID DESC"

    ''' <summary>
    ''' Field initializers above run after the base constructor and before this body, so they are
    ''' already set when InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
