' Shared declarations for the setup code: ANSI Win32 INI read and write entry points, return
' codes, the read-buffer size, global paths and key tables. gstrLanguageFilePath, gstrDialogTitle
' and column 1 of the message tables start empty. They are filled by fncLanguageSet before
' messages are shown.
Option Strict On
Option Explicit On 

Module CommonHeader
    ''' <summary>
    ''' The "A" alias with LPStr marshaling converts strings through the system ANSI code page. The
    ''' return value is the number of characters copied, with longer values truncated to nSize minus
    ''' one.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "Kernel32" Alias "GetPrivateProfileStringA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpApplicationName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpKeyName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpDefault As String, ByVal lpReturnedString As Text.StringBuilder, ByVal nSize As Int32, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpFileName As String) As Int32
    Public Declare Function WritePrivateProfileString Lib "Kernel32" Alias "WritePrivateProfileStringA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpApplicationName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpKeyName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpString As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpFileName As String) As Int32

    '戻値
    Public Const gclRetOk         As Long = 0  '正常
    ''' <summary>
    ''' Declared as Long so they compare directly with the Long results of the loading functions.
    ''' </summary>
    Public Const gclRetErr        As Long = 1  '異常

    '汎用
    Public Const gciIniStrMaxLength As Int32 = 256 '汎用文字列最大サイズ 

    Public gstrLanguageFilePath   As String '共通.iniファイルパス
    Public gstrDialogTitle        As String '共通.iniファイル[Common][DialogTitle]から取得したデフォルトのダイアログタイトル

    '複数個所から使用するユーザーソフトインデックス
    Public Const gcsDataFolderName   As String = "\C1DigiUserSoftData" 'データ(key)フォルダ
    Public gstrIniFilePath           As String 'DigiUserSoft.iniファイルのパス
    
    ''' <summary>
    ''' Each row is {INI key, loaded text}, and column 1 is overwritten from section "SubMain".
    ''' </summary>
    Public strMsgSubMain(,) As String = { _
        {"ErrEndMsg", ""}, _
        {"NoSettingEndMsg", ""}, _
        {"ExeFolderSelectMsg", ""}, _
        {"NoFolderMsg", ""}}
    Public strMsgIniSetting(,) As String = { _
        {"DataFolderSelectMsg", ""}, _
        {"DrvNotExistsMsg", ""}, _
        {"IniSettingEndMsg", ""}, _
        {"IniFileWriteErrMsg", ""}}
    ''' <summary>
    ''' Unlike the message tables, each row here is a {section, key} pair, so column 0 names the INI
    ''' section.
    ''' </summary>
    Public strIniDataFolderTable(,) As String = { _
        {"PathName", "DataFolder"}, _
        {"PathName", "FilePath"}}
    Public strIniStampTable(,) As String = { _
        {"General", "LeftStamp"}, _
        {"General", "RightStamp"}}

End Module
