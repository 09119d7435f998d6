' Loads user-interface text from a Common.ini file in the executable's folder. fncLanguageSet must
' run first: it sets gstrLanguageFilePath, reads the dialog title and fills the shared message
' tables. subSetCtrlTextFromLanguageFile reads from that same path, and fncGetAllControls supplies
' it with a flattened list of a form's controls. A missing value makes the load result gclRetErr,
' but reading still continues for the remaining keys.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.Reflection

Module CommonFunction

    '機能: 引数のコントロールの子コントロールを取得する関数
    '引数:　ctrlTop - [IN]子コントロールを取得する親コントロール
    '戻値: 取得した子コントロール一覧
    Public Function fncGetAllControls(ByVal ctrlTop As Control) As Control()
        Dim arCtrl As New ArrayList

        Dim ctrl As Control
        ' Depth-first: each child is added before its own descendants, so a Panel holding a Button
        ' yields Panel, then Button.
        For Each ctrl In ctrlTop.Controls
            arCtrl.Add(ctrl)
            arCtrl.AddRange(fncGetAllControls(ctrl))
        Next ctrl

        Return CType(arCtrl.ToArray(GetType(Control)), Control())

    End Function

    '機能: 引数に指定されたキーの値をすべてのコントロールから取得し, コントロールに設定する関数
    '引数:　ctrlList() - [IN]設定するコントロールの一覧
    '       strKeyName - [IN]言語設定ファイルから読み込むキー情報
    '戻値: なし
    Public Sub subSetCtrlTextFromLanguageFile(ByVal ctrlList() As Control, ByVal strKeyName As String)
        Dim sbValue As New System.Text.StringBuilder(CommonHeader.gciIniStrMaxLength)
        Dim ctrl As Control
        Dim iLoop As Integer

        For iLoop = 0 To ctrlList.GetLength(0) - 1
            ctrl = ctrlList(iLoop)

            ' The control's Name is the key inside section strKeyName. Because the default is
            ' empty, a missing key leaves the control's current Text unchanged. Values are capped
            ' by the 256-character buffer.
            GetPrivateProfileString(strKeyName, ctrl.Name, "", sbValue, sbValue.Capacity, gstrLanguageFilePath)

            If sbValue.ToString <> "" Then
                ctrl.Text = sbValue.ToString
            End If
        Next
    End Sub

    '機能: 言語設定ファイルからダイアログタイトルとメッセージを読み込む関数
    '引数:　なし
    '戻値: gclRetOk - 正常, gclRetErr - 読み込めない値がある
    Public Function fncLanguageSet() As Long
        Dim sbValue As New System.Text.StringBuilder(CommonHeader.gciIniStrMaxLength)
        Dim lngRet As Long = gclRetOk

        ' Every later read depends on this path, so it is set before any lookup.
        gstrLanguageFilePath = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location) & "\Common.ini"

        GetPrivateProfileString("Common", "DialogTitle", "", sbValue, sbValue.Capacity, gstrLanguageFilePath)
        gstrDialogTitle = sbValue.ToString
        ' The error is only recorded here, so the message tables still load and one return value
        ' reports every failure.
        If gstrDialogTitle = "" Then lngRet = gclRetErr

        If fncMsgTableSet(strMsgSubMain, "SubMain") <> gclRetOk Then lngRet = gclRetErr
        If fncMsgTableSet(strMsgIniSetting, "IniSetting") <> gclRetOk Then lngRet = gclRetErr

        Return lngRet
    End Function

    '機能: メッセージテーブルの各キー(0列)の文字列を言語設定ファイルから1列に読み込む関数
    '引数:　strTable - [IN/OUT]メッセージテーブル
    '       strSection - [IN]言語設定ファイルのセクション名
    '戻値: gclRetOk - 正常, gclRetErr - 読み込めないキーがある
    Private Function fncMsgTableSet(ByVal strTable(,) As String, ByVal strSection As String) As Long
        Dim sbValue As New System.Text.StringBuilder(CommonHeader.gciIniStrMaxLength)
        Dim lngRet As Long = gclRetOk
        Dim iLoop As Integer

        ' Arrays are reference types, so passing ByVal still fills column 1 of the shared table
        ' itself.
        For iLoop = 0 To strTable.GetLength(0) - 1
            GetPrivateProfileString(strSection, strTable(iLoop, 0), "", sbValue, sbValue.Capacity, gstrLanguageFilePath)
            strTable(iLoop, 1) = sbValue.ToString
            If strTable(iLoop, 1) = "" Then lngRet = gclRetErr
        Next

        Return lngRet
    End Function

End Module
