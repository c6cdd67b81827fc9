' Holds part of the main form's state: Win32 window functions for finding, restoring and focusing
' a window, plus fields for downloading, FTP directories, order panels, image numbering and image
' codecs. No methods are defined here, so every field keeps its default value (Nothing, or 0 for
' numbers) until other code of the class assigns it.
Imports System.Net
Imports System.IO.Compression

Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Net.Sockets

Imports System.ComponentModel
Imports Microsoft.VisualBasic.Logging

Imports System.Drawing
Imports System.Security.Cryptography

Imports System.Drawing.Printing
Imports Dart.Ftp
Imports Dart.Ftp.Events

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents lstURL As System.Windows.Forms.ListBox

    '2022/10/30 対策のため
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Returns False when Windows refuses to move the window to the foreground.
    ''' </summary>
    <DllImport("user32.dll")> _
    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Posts the show command to the window's thread and returns without waiting for the window to
    ''' change.
    ''' </summary>
    <DllImport("user32.dll")> _
    Private Shared Function ShowWindowAsync(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Returns True only while the window is minimized.
    ''' </summary>
    <DllImport("user32.dll")> _
    Private Shared Function IsIconic(ByVal hWnd As IntPtr) As Boolean
    End Function

    Private Const LOGFILE As Boolean = True
    ''' <summary>
    ''' Win32 show command that returns a minimized or maximized window to its normal size and
    ''' position.
    ''' </summary>
    Private Const SW_RESTORE As Integer = 9

#Region "更新確認関連"
    'ダウンロードするためのオブジェクト
    Private downloadClient As System.Net.WebClient
    'キャンセルされたか調べる
#End Region

#Region "oLD頁ふり選択操作クラス"
    Private Old_Chek As Told_CheckItm()
    Private _tabPageManager As TabPageManager

    'グループボックス内の複数コントロール取得変数
    Private optCheck() As System.Windows.Forms.CheckBox
    Private optNameTxt() As System.Windows.Forms.TextBox
    Private optCodeTxt() As System.Windows.Forms.TextBox
#End Region

    Public orderPanel() As puroduct       '注文数分の配列数

    'FTP通信用カレントディレクトリ
    Private m_CurrentDirectory As String

    'アップロード先診断書作成
    Public RemoteDir As String
    Public RemoteDir2 As String

    'アルバム用データベース
    ''' <summary>
    ''' Starts at 0. Under VB's default overflow checking, incrementing past 2,147,483,647 throws
    ''' OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Private gImageNumber As Integer

    'Leadtools用
    Private codecs As Leadtools.Codecs.RasterCodecs

    Private f_WorkInstance As FrmWork

End Class
