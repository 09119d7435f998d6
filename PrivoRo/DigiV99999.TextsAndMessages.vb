Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid    'FlexGrid
Imports C1.Win.C1Chart       'Chart

Imports System.Drawing.Printing
Imports System.IO
Imports AxVSPrinter8Lib
Imports AxVSDraw8Lib
Imports System.Security.Cryptography                        'MD5

Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic

Partial Public Class DigiV99999

    '### 共通メッセージ(DefaultMessagge) #########
    'ver 　1.1.0.0　 ADD 2017-04-01 
    'SET_MASSAGE.INI="Data\Public\StartUp\MASSAGE\SET_MASSAGE.INI"
    ' MASSAGE
    ' TITLE
    ' OUTBREAK
    ' CONTENTS
    ' REBOOT


#Region "画面項目の内容変更処理-v1.1.2-2019.08.22"
    ''' <summary>
    ''' 画面項目の内容変更処理
    ''' </summary>
    ''' <param name="pFormNm">画面名</param>
    ''' <param name="pControl">変更する項目</param>
    ''' <param name="pErrMsg">エラーメッセージ</param>
    '''<history>
    '''      2017.10.20  v1.1.1 FormをErrorProvider1以外変換対象変す
    '''                         項目コントロールに値を持っている場合は、
    '''                         INIの初期値で上書きするように対応
    '''      2016.12.12  v1.1.0 新規作成
    ''' </history>
    Public Sub SubCtlMuteSet(ByVal pFormNm As String, ByVal pControl As Control, ByRef pErrMsg As String)
        ' Each property comes from section pFormNm of the language INI, under a key made from the
        ' control's name. A property changes only when its key gives a non-empty value, so a
        ' missing key keeps the designer's setting. Position, size, font and text are applied
        ' first, then the grid, chart or picture extras for that control type. One Try covers
        ' every step: an exception, such as a value lacking a comma, skips all later steps for
        ' this control and ends in FncRebootErrMsg.
        Dim ctlWork() As String     '項目
        Dim ctlWorkStr As String    '項目
        Dim ctlWorkInt As Integer   '
        Dim ctlWorkInt1 As Integer   '
        Dim ctlGrid As C1FlexGrid           'グリッド
        Dim ctlChart As C1Chart             'チャート

        Dim wStr_MapPic As String
        Dim wStrPicTmp As String
        Dim ctlPic As PictureBox 'ピクチャボックス

        Try
            '--------------------------------------------------------------------
            'ポジション
            '--------------------------------------------------------------------
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".Location", grPathName.StrLanguageFile, pErrMsg)
            ' Location is "x,y". With Option Strict Off both parts convert to Integer implicitly,
            ' so "120,45" places the control at 120, 45, and any third part is ignored.
            If ctlWorkStr <> "" Then
                'サイズを配列に
                ctlWork = ctlWorkStr.Split(New Char() {","c})
                With pControl
                    .Location = New System.Drawing.Point(ctlWork(0), ctlWork(1)) 'ポジション
                End With
            End If

            '--------------------------------------------------------------------
            'サイズ
            '--------------------------------------------------------------------
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".Size", grPathName.StrLanguageFile, pErrMsg)
            ' Size uses the same "width,height" form, for example "300,24".
            If ctlWorkStr <> "" Then
                'サイズを配列に
                ctlWork = ctlWorkStr.Split(New Char() {","c})
                With pControl
                    .Size = New System.Drawing.Size(ctlWork(0), ctlWork(1))  'サイズ
                End With
            End If

            '--------------------------------------------------------------------
            'フォント
            '--------------------------------------------------------------------
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".Font", grPathName.StrLanguageFile, pErrMsg)
            ' Font is "name,size", and the size may have decimals, such as "9.75".
            If ctlWorkStr <> "" Then
                'サイズを配列に
                ctlWork = ctlWorkStr.Split(New Char() {","c})
                With pControl
                    ' Bold on the current font is carried into the new one, so an INI font change
                    ' keeps bold text bold. Other styles, such as italic or underline, are not
                    ' carried over.
                    If .Font.Bold = True Then   'BOLDならBold
                        .Font = New System.Drawing.Font(ctlWork(0), CSng(ctlWork(1)), Drawing.FontStyle.Bold) 'フォント
                    Else
                        .Font = New System.Drawing.Font(ctlWork(0), ctlWork(1)) 'フォント
                    End If
                End With
            End If

            '--------------------------------------------------------------------
            'テキスト
            '--------------------------------------------------------------------
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".Text", grPathName.StrLanguageFile, pErrMsg)
            '2017.10.?  INIで<BR>スペースは改行コードに置換してセット
            ctlWorkStr = ctlWorkStr.Replace("<BR>", vbNewLine)
            ' The <BR> replacement runs before the empty test, so a value of only "<BR>" still
            ' sets the text to a single line break.
            If ctlWorkStr <> "" Then
                pControl.Text = ctlWorkStr.ToString
            End If

            '--------------------------------------------------------------------
            'FlexGridヘッダー
            '--------------------------------------------------------------------
            If TypeOf pControl Is C1FlexGrid Then
                'CASTしてフィールド数分ループ
                ctlGrid = CType(pControl, C1FlexGrid)
                ' Header keys are 1-based while Cols is 0-based, so the key ending "(1).Text" sets
                ' the caption of Cols(0). A key is tried for every column that Cols counts.
                For ctlWorkInt = 0 To ctlGrid.Cols.Count - 1
                    'コントロールの欄にセット
                    ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & "(" & ctlWorkInt + 1 & ").Text", grPathName.StrLanguageFile, pErrMsg)
                    If ctlWorkStr <> "" Then
                        ctlGrid.Cols(ctlWorkInt).Caption = ctlWorkStr   'ヘッダー
                    End If
                Next
                ctlGrid = Nothing
            End If

            '--------------------------------------------------------------------
            'チャート
            '--------------------------------------------------------------------
            If TypeOf pControl Is C1Chart Then
                'CASTしてフィールド数分ループ
                ctlChart = CType(pControl, C1Chart)
                '--------------------------------------------------------------------
                'ｘ軸フォント
                'コントロールの欄にセット
                ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".ChartArea.AxisX.Font", grPathName.StrLanguageFile, pErrMsg)
                If ctlWorkStr <> "" Then
                    'サイズを配列に
                    ctlWork = ctlWorkStr.Split(New Char() {","c})
                    ' Axis fonts take the same "name,size" form but always come out regular,
                    ' because no bold state is carried here.
                    ctlChart.ChartArea.AxisX.Font = New System.Drawing.Font(ctlWork(0), ctlWork(1)) 'フォント
                End If
                '--------------------------------------------------------------------
                'ｘ軸ラベル
                For ctlWorkInt = 0 To ctlChart.ChartArea.AxisX.ValueLabels.Count - 1
                    'コントロールの欄にセット
                    ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".ChartArea.AxisX.ValueLabels(" & ctlWorkInt + 1 & ").Text", grPathName.StrLanguageFile, pErrMsg)
                    ' Value labels use 1-based key numbers too, with ValueLabels(1).Text naming
                    ' index 0. Only labels already on the axis are renamed, since the loop never
                    ' adds any.
                    If ctlWorkStr <> "" Then
                        ctlChart.ChartArea.AxisX.ValueLabels(ctlWorkInt).Text = ctlWorkStr    'ラベル
                    End If
                Next

                '--------------------------------------------------------------------
                'ｙ軸フォント
                'コントロールの欄にセット
                ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".ChartArea.AxisY.Font", grPathName.StrLanguageFile, pErrMsg)
                If ctlWorkStr <> "" Then
                    'サイズを配列に
                    ctlWork = ctlWorkStr.Split(New Char() {","c})
                    ctlChart.ChartArea.AxisY.Font = New System.Drawing.Font(ctlWork(0), ctlWork(1)) 'フォント
                End If
                '--------------------------------------------------------------------
                'ｙ軸ラベル
                For ctlWorkInt = 0 To ctlChart.ChartArea.AxisY.ValueLabels.Count - 1
                    'コントロールの欄にセット
                    ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".ChartArea.AxisY.ValueLabels(" & ctlWorkInt + 1 & ").Text", grPathName.StrLanguageFile, pErrMsg)
                    If ctlWorkStr <> "" Then
                        ' The Y axis labels use the same 1-based mapping.
                        ctlChart.ChartArea.AxisY.ValueLabels(ctlWorkInt).Text = ctlWorkStr    'ラベル
                    End If
                Next
                '--------------------------------------------------------------------
                'レジェンド
                'コントロールの欄にセット
                ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".Legend.Style.Font", grPathName.StrLanguageFile, pErrMsg)
                If ctlWorkStr <> "" Then
                    'サイズを配列に
                    ctlWork = ctlWorkStr.Split(New Char() {","c})
                    ' Legend font, in the same "name,size" form.
                    ctlChart.Legend.Style.Font = New System.Drawing.Font(ctlWork(0), ctlWork(1))   'フォント
                End If
                '--------------------------------------------------------------------
                'グラフラベル
                For ctlWorkInt = 0 To ctlChart.ChartGroups.ChartGroupsCollection.Count - 1
                    ' Series keys carry two 1-based numbers, group then series:
                    ' "...ChartGroupsCollection(2).ChartData.SeriesList(1).Label" renames the
                    ' first series of the second group.
                    For ctlWorkInt1 = 0 To ctlChart.ChartGroups.ChartGroupsCollection(ctlWorkInt).ChartData.SeriesList.Count - 1
                        'コントロールの欄にセット
                        ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".ChartGroups.ChartGroupsCollection(" & ctlWorkInt + 1 & ").ChartData.SeriesList(" & ctlWorkInt1 + 1 & ").Label", grPathName.StrLanguageFile, pErrMsg)
                        If ctlWorkStr <> "" Then
                            ctlChart.ChartGroups.ChartGroupsCollection(ctlWorkInt).ChartData.SeriesList(ctlWorkInt1).Label = ctlWorkStr    'ラベル
                        End If
                    Next
                Next
                '--------------------------------------------------------------------
                'グラフラベル SeriesLabeDat
                'コントロールの欄にセット
                ctlWorkStr = FncIniApiStr(pFormNm, pControl.Name & ".ChartLabels.DefaultLabelStyle.Font", grPathName.StrLanguageFile, pErrMsg)
                If ctlWorkStr <> "" Then
                    'サイズを配列に
                    ctlWork = ctlWorkStr.Split(New Char() {","c})
                    ' Default font for chart labels, in the same "name,size" form.
                    ctlChart.ChartLabels.DefaultLabelStyle.Font = New System.Drawing.Font(ctlWork(0), ctlWork(1))   'フォント
                End If
            End If
            '--------------------------------------------------------------------
            'ピクチャボックス
            '--------------------------------------------------------------------
            If TypeOf pControl Is PictureBox Then
                ' Every PictureBox except the one named PictureMap gets the bitmap named after the
                ' form, not after the control, so all such boxes on one form show the same
                ' Image\<form>.bmp.
                If pControl.Name <> "PictureMap" Then
                    'パス名の取得
                    wStrPicTmp = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
                    ' The folder comes from the executing assembly's location, so the lookup does
                    ' not depend on the current directory.
                    wStr_MapPic = wStrPicTmp & "\Image\" & pFormNm & ".bmp"
                    'ピクチャファイルが存在したら取得
                    If Dir(wStr_MapPic) <> "" Then
                        ' Reached only when Dir returned a name. An empty result means there is no
                        ' bitmap, and the box keeps whatever image it had.
                        ctlPic = CType(pControl, PictureBox)
                        ctlPic.Image = System.Drawing.Image.FromFile(wStr_MapPic)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Err.Description holds the message of the exception just caught. After the report
            ' this Sub returns normally, so the caller sees no exception.
            Call FncRebootErrMsg("DigiV99999.SubCtlMuteSet", VB.Err.Description, "")
        End Try

    End Sub
#End Region

#Region "印刷コントロールの内容変更処理-v1.1.2-2019.08.22"
    ''' <summary>
    ''' 印刷コントロールの内容変更処理
    ''' </summary>
    ''' <param name="pFormNm">画面名</param>
    ''' <param name="pKeyNum">キー番号</param>
    ''' <param name="pTextNum">テキスト数</param>
    ''' <param name="pVsPrinter">印刷コントロール</param>
    ''' <param name="pText">テキスト</param>
    ''' <param name="pErrMsg">エラーメッセージ</param>
    '''<history>
    '''      2019.08.22  v1.1.2 新規作成
    ''' </history>
    Public Sub SubPrtMuteSet(ByVal pFormNm As String, ByVal pKeyNum As Integer, ByVal pTextNum As Integer, _
                             pVsPrinter As AxVSPrinter8Lib.AxVSPrinter, ByRef pText() As String, ByRef pErrMsg As String)
        ' Applies the font set by the keys ending in the three-digit pKeyNum to pVsPrinter, then
        ' returns the matching text through pText. The font changes land on the printer control
        ' itself, so they affect whatever the caller prints after this call. For example, pKeyNum
        ' 7 reads FontName_007, FontSize_007, FontBold_007, FontUnderline_007 and, for a single
        ' text, Text_007.
        Dim wStrIniVar As String
        Dim wStrIniWrk As String
        Dim ctlWorkStr As String    '項目
        Dim ctlWorkInt As Integer   '

        'INI変換情報
        wStrIniVar = ""
        wStrIniWrk = ""

        ctlWorkInt = 0

        Try

            '--------------------------------------------------------------------
            'FontName_
            '--------------------------------------------------------------------
            wStrIniVar = "FontName_" & Format(pKeyNum, "000")
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
            If ctlWorkStr <> "" Then
                ' Any non-empty value is passed as written, without checking that the font exists.
                pVsPrinter.FontName = ctlWorkStr
            End If

            '--------------------------------------------------------------------
            'FontSize_
            '--------------------------------------------------------------------
            wStrIniVar = "FontSize_" & Format(pKeyNum, "000")
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
            ' IsNumeric guards the size: empty or non-numeric text keeps the current size, while
            ' "10.5" converts implicitly to 10.5.
            If IsNumeric(ctlWorkStr) Then
                pVsPrinter.FontSize = ctlWorkStr
            End If
            '--------------------------------------------------------------------
            'FontBold_
            '--------------------------------------------------------------------
            wStrIniVar = "FontBold_" & Format(pKeyNum, "000")
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
            ' Only the exact text "0" clears bold. Any other numeric text, "1", "2" and "0.0"
            ' included, sets it, and non-numeric text leaves bold unchanged.
            If IsNumeric(ctlWorkStr) Then
                If ctlWorkStr = "0" Then
                    pVsPrinter.FontBold = False
                Else
                    pVsPrinter.FontBold = True
                End If
            End If

            '--------------------------------------------------------------------
            'FontUnderline_
            '--------------------------------------------------------------------
            wStrIniVar = "FontUnderline_" & Format(pKeyNum, "000")
            'コントロールの欄にセット
            ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
            ' Underline follows the same rule as bold: "0" clears it, any other number sets it,
            ' and anything else leaves it as it is.
            If IsNumeric(ctlWorkStr) Then
                If ctlWorkStr = "0" Then
                    pVsPrinter.FontUnderline = False
                Else
                    pVsPrinter.FontUnderline = True
                End If
            End If

            '--------------------------------------------------------------------
            'Text_
            '--------------------------------------------------------------------
            '1つの場合
            If pTextNum = 1 Then
                ' ReDim throws away the caller's array, so a key with no value leaves its slot as
                ' Nothing rather than as an earlier text.
                ReDim pText(0)
                'Text_の文言取得
                wStrIniVar = "Text_" & Format(pKeyNum, "000")
                'コントロールの欄にセット
                ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
                If ctlWorkStr <> "" Then
                    pText(0) = ctlWorkStr
                End If
            Else
                '複数行の場合
                ReDim pText(pTextNum - 1)
                'Text_########01～Text_########99までチェック
                For ctlWorkInt = 0 To pTextNum - 1
                    'Text_の文言取得
                    wStrIniVar = "Text_" & Format(pKeyNum, "000") & Format(ctlWorkInt + 1, "00")
                    'コントロールの欄にセット
                    ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
                    ' For any count other than 1, the keys get a 1-based two-digit suffix: pKeyNum
                    ' 7 with pTextNum 3 reads Text_00701 to Text_00703 into pText(0) to pText(2).
                    ' A pTextNum of 0 gives an empty array and no lookups. Unlike in
                    ' SubOtherMuteSet, "<BR>" is kept as written here.
                    If ctlWorkStr <> "" Then
                        pText(ctlWorkInt) = ctlWorkStr
                    End If
                Next
            End If

        Catch ex As Exception
            ' The failure is reported, and any font settings already made stay on pVsPrinter.
            Call FncRebootErrMsg("DigiV99999.SubPrtMuteSet", VB.Err.Description, "")
        End Try

    End Sub
#End Region

#Region "その他コントロールの内容変更処理-v1.1.2-2019.08.22"
    ''' <summary>
    ''' その他コントロールの内容変更処理
    ''' </summary>
    ''' <param name="pFormNm">画面名</param>
    ''' <param name="pKeyNum">キー番号</param>
    ''' <param name="pTextNum">テキスト数</param>
    ''' <param name="pText">テキスト</param>
    ''' <param name="pErrMsg">エラーメッセージ</param>
    '''<history>
    '''      2019.08.22  v1.1.2 新規作成
    ''' </history>
    Public Sub SubOtherMuteSet(ByVal pFormNm As String, ByVal pKeyNum As Integer, ByVal pTextNum As Integer, _
                               ByRef pText() As String, ByRef pErrMsg As String)
        ' Uses the same Text_ key lookup as SubPrtMuteSet without touching any font. It also turns
        ' each "<BR>" in a value into a line break, so stored texts can span lines.
        Dim wStrIniVar As String
        Dim wStrIniWrk As String

        Dim ctlWorkStr As String    '項目

        Dim ctlWorkInt As Integer   '

        'INI変換情報
        wStrIniVar = ""
        wStrIniWrk = ""

        ctlWorkInt = 0

        Try
            '--------------------------------------------------------------------
            'Text_
            '--------------------------------------------------------------------
            'メッセージが１行の場合と複数行のメッセージがある場合
            '１行の場合
            If pTextNum = 1 Then
                ReDim pText(0)
                'Text_の文言取得
                wStrIniVar = "Text_" & Format(pKeyNum, "000")
                'コントロールの欄にセット
                ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
                '2017.10.?  INIで<BR>スペースは改行コードに置換してセット
                ctlWorkStr = ctlWorkStr.Replace("<BR>", vbNewLine)
                ' Replacing before the empty test means a value of just "<BR>" still yields a line
                ' break rather than Nothing.
                If ctlWorkStr <> "" Then
                    pText(0) = ctlWorkStr
                End If
            Else
                '複数行の場合
                ReDim pText(pTextNum - 1)
                'Text_########01～Text_########99までチェック
                For ctlWorkInt = 0 To pTextNum - 1
                    'Text_の文言取得
                    wStrIniVar = "Text_" & Format(pKeyNum, "000") & Format(ctlWorkInt + 1, "00")
                    'コントロールの欄にセット
                    ctlWorkStr = FncIniApiStr(pFormNm, wStrIniVar, grPathName.StrLanguageFile, pErrMsg)
                    '2017.10.?  INIで<BR>スペースは改行コードに置換してセット
                    ctlWorkStr = ctlWorkStr.Replace("<BR>", vbNewLine)
                    ' The numbered keys work as in SubPrtMuteSet: pKeyNum 12 with pTextNum 2 reads
                    ' Text_01201 and Text_01202. Slots whose key is empty stay Nothing after the
                    ' ReDim.
                    If ctlWorkStr <> "" Then
                        pText(ctlWorkInt) = ctlWorkStr
                    End If
                Next
            End If

        Catch ex As Exception
            ' Reports the failure and returns normally.
            Call FncRebootErrMsg("DigiV99999.SubOtherMuteSet", VB.Err.Description, "")
        End Try
    End Sub
#End Region

#Region "テキスト入力チェック-v1.1.0-2016.12.12"
    ''' <summary>
    ''' TextBoxの半角２バイトチェック
    ''' </summary>
    ''' <param name="pText">チェック対象</param>
    ''' <param name="pNullChk">空チェック有無 False=空チェックする</param>
    ''' <param name="pLength">テキストレングス</param>
    ''' <param name="pType">リターン値（ 0:チェックしない 1:半角のみチェック 2:全角のみチェック）</param>
    ''' <param name="pErrMsg">エラーメッセージ</param>
    ''' <returns>エラーメッセージNo</returns>
    '''<history>
    '''      2016.12.12  v1.1.0 新規作成
    ''' </history>
    Public Function FncTextChk(ByVal pText As String, ByVal pNullChk As Boolean, ByVal pLength As Integer, _
                               ByVal pType As Integer, ByRef pErrMsg As String) As Integer
        ' Returns 0 when pText passes, or else the code of the first check that fails. The checks
        ' run in this order: -3 for a forbidden character, -1 for blank text (tested only when
        ' pNullChk is False), -2 for more bytes than pLength, and -4 for a character of the wrong
        ' width for pType. Because of this order, text that is both too long and contains a comma
        ' reports -3.
        Dim DBKankyo As Integer
        Dim DBKR As Byte()                          'キョウヨウ
        Dim I_Count As Integer
        Dim i_Pos As Integer

        Dim KosuL As Long
        Dim BytesL As Long
        Dim TanB As System.Text.Encoding
        Dim ABC As String
        Dim ABC2 As String

        Try
            '--------------------------------------------------------------------
            '変数初期化
            '--------------------------------------------------------------------
            i_Pos = 0
            ABC = ""
            I_Count = 0
            DBKankyo = 0
            '--------------------------------------------------------------------
            '2017.10.16 使用不可の文字が入力されていないか
            '--------------------------------------------------------------------
            '***半角カンマ***
            i_Pos = InStr(pText, ",")
            ' Half-width commas, full-width commas and double quotes all give -3, and each test
            ' ends the checks at once.
            If i_Pos <> 0 Then
                DBKankyo = -3
                Exit Try
            End If
            '***全角カンマ***
            i_Pos = InStr(pText, "，")
            If i_Pos <> 0 Then
                DBKankyo = -3
                Exit Try
            End If
            '***ダブルクォーテーション***
            i_Pos = InStr(pText, """")
            If i_Pos <> 0 Then
                DBKankyo = -3
                Exit Try
            End If
            '***DB入力不可文字***
            For I_Count = 1 To Len(pText)
                ABC = Mid(pText, I_Count, 1)
                ' Only characters that take two bytes in Shift_JIS are compared, lead byte then
                ' trail byte, against four fixed pairs. Any match gives -3, and single-byte
                ' characters never match.
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(ABC) = 2 Then
                    DBKR = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(ABC)
                    '入力不可の全角文字（４文字）
                    If DBKR(0) = 129 And DBKR(1) = 104 Then
                        DBKankyo = -3
                        Exit Try
                    End If
                    If DBKR(0) = 129 And DBKR(1) = 103 Then
                        DBKankyo = -3
                        Exit Try
                    End If
                    If DBKR(0) = 135 And DBKR(1) = 128 Then
                        DBKankyo = -3
                        Exit Try
                    End If
                    If DBKR(0) = 135 And DBKR(1) = 129 Then
                        DBKankyo = -3
                        Exit Try
                    End If
                End If
            Next
            '--------------------------------------------------------------------
            '空チェック
            '--------------------------------------------------------------------
            If pNullChk = False Then
                ' Trim makes text of only white space count as blank. With pNullChk True this test
                ' is skipped, and empty text goes on to the later checks, where it passes with 0.
                If pText.Trim() = "" Then
                    DBKankyo = -1
                    Exit Try
                End If
            End If

            '--------------------------------------------------------------------
            '全角チェック
            '--------------------------------------------------------------------
            'テキストの長さ
            TanB = System.Text.Encoding.GetEncoding("Shift_JIS")
            'バイト長の取得
            If TanB.GetByteCount(pText) > pLength Then
                ' pLength counts Shift_JIS bytes, not characters. Each double-byte character
                ' counts twice, so "ABあ" is 4 bytes and fails a limit of 3 with -2, while "ABC"
                ' passes.
                DBKankyo = -2
                Exit Try
            End If

            '--------------------------------------------------------------------
            '国際半角チェック
            '--------------------------------------------------------------------
            BytesL = pText.Length
            KosuL = 1
            ABC2 = ""
            '戻り値のタイプ
            ' チェックしない = 0
            ' 半角のみ判定  = 1
            ' 全角のみ判定  = 2
            If pType <> 0 Then
                ' pType 1 rejects any double-byte character and pType 2 any single-byte one, both
                ' with -4. Any other non-zero pType walks the whole text and rejects nothing.
                Do While KosuL <= BytesL
                    ABC2 = Mid(pText, KosuL, 1)
                    If TanB.GetByteCount(ABC2) = 1 Then
                        If pType = 2 Then
                            DBKankyo = -4
                            Exit Try
                        End If
                    Else
                        If pType = 1 Then
                            DBKankyo = -4
                            Exit Try
                        End If
                    End If
                    KosuL = KosuL + 1
                Loop
            End If

        Catch ex As Exception
            ' After reporting, the function still returns the code set so far, which is 0 if no
            ' check had failed before the exception.
            Call FncRebootErrMsg("DigiV99999.FncTextChk", VB.Err.Description, "")
        End Try

        Return DBKankyo
    End Function
#End Region

#Region "入力文字が全角か半角かチェック-v1.1.0-2016.12.12"
    ''' <summary>
    ''' 入力文字が全角か半角かチェック
    ''' </summary>
    ''' <param name="PIstrChkstr">チェック文字</param>
    ''' <param name="PIintChktype">チェックタイプ（ '0:最後まで半角文字がないか 1:最初に半角文字があればエラー ）</param>
    ''' <returns></returns>
    '''<history>
    '''      2016.12.12  v1.1.0 新規作成
    ''' </history>
    Private Function Chk_HanZenString(ByVal PIstrChkstr As String, ByVal PIintChktype As Integer) As Long
        ' Returns the 1-based position where the scan stops, or 0 if it runs to the end. Type 0
        ' stops at the first single-byte character and type 1 at the first double-byte one, judged
        ' by Shift_JIS byte count. For "あa", type 0 gives 2 and type 1 gives 1; any other type
        ' always gives 0.
        Dim REsize As Long
        Dim KosuL As Long
        Dim BytesL As Long
        Dim TanB As System.Text.Encoding
        Dim ABC2 As String

        '漢字もカウント
        TanB = System.Text.Encoding.GetEncoding("Shift_JIS")

        REsize = 0
        ' Set from String.Length, so the loop runs once per character, not once per byte.
        BytesL = PIstrChkstr.Length
        KosuL = 1
        ABC2 = ""

        '戻り値は文字数だけど判定用として使用するので
        ' 0:半角なし
        ' 0以外:半角があった
        Do While KosuL <= BytesL
            ABC2 = Mid(PIstrChkstr, KosuL, 1)
            If TanB.GetByteCount(ABC2) = 1 Then
                '0=最後まで半角文字がないか
                If PIintChktype = 0 Then
                    '該当位置を戻り値にしてループを抜ける
                    REsize = KosuL
                    Exit Do
                End If
            Else
                '1=最初に半角文字があればエラー
                If PIintChktype = 1 Then
                    '該当位置を戻り値にしてループを抜ける
                    REsize = KosuL
                    Exit Do
                End If
            End If
            KosuL = KosuL + 1
        Loop

        Chk_HanZenString = REsize

    End Function
#End Region

#Region "エラーメッセージの読込-v1.1.0-2016.12.12"
    ''' <summary>
    ''' エラーメッセージの読込
    ''' </summary>
    ''' <param name="pMsgCod">メッセージコード</param>
    ''' <param name="pErrMsg">エラーメッセージ</param>
    ''' <returns>メッセージ</returns>
    '''<history>
    '''      2016.12.12  v1.1.0 新規作成
    ''' </history>
    Public Function FncReadErrMsg(ByVal pMsgCod As String, ByRef pErrMsg As String) As Integer
        ' Looks up pMsgCod in section gcsMessage of the language INI and expects a value of the
        ' form "type,buttons,text". It shows the text with MsgBox under gcMsgtitle and returns the
        ' pressed button's MsgBoxResult as an Integer. Split's limit of 3 keeps later commas
        ' inside the text, so "Q,3,Save, then exit?" shows "Save, then exit?" with a question icon
        ' and Yes/No buttons.
        Dim wStrMsgDat As String
        Dim wStrMsgWrk As String    'メッセージ編集用
        Dim wStrMsgAre() As String
        Dim wStrMsgTyp As String                'タイプ
        Dim wStrMsgBtn As String                'ボタン

        Dim intRet As Integer

        wStrMsgWrk = ""

        ReDim wStrMsgAre(2)               'エラーメッセージの３区分

        Try

            wStrMsgDat = FncIniApiStr(gcsMessage, pMsgCod, grPathName.StrLanguageFile, pErrMsg)

            'データを「,」で分解する
            wStrMsgAre = Split(wStrMsgDat, ",", 3)
            wStrMsgTyp = wStrMsgAre(0).ToString          'C,I,E,Q
            Select Case wStrMsgTyp
                Case "C"
                    ' Button codes other than "1", "2" and "3" show no box and leave the result at
                    ' 0.
                    wStrMsgBtn = wStrMsgAre(1).ToString    '1,2,3
                    Select Case wStrMsgBtn
                        Case "1"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbCritical, gcMsgtitle)
                        Case "2"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbCritical + vbAbortRetryIgnore + vbOKCancel, gcMsgtitle)
                        Case "3"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbCritical + vbYesNo, gcMsgtitle)
                    End Select

                Case "I"
                    wStrMsgBtn = wStrMsgAre(1).ToString    '1,2,3
                    Select Case wStrMsgBtn
                        Case "1"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbInformation, gcMsgtitle)
                        Case "2"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbInformation + vbAbortRetryIgnore + vbOKCancel, gcMsgtitle)
                        Case "3"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbInformation + vbYesNo, gcMsgtitle)
                    End Select

                Case "E"
                    wStrMsgBtn = wStrMsgAre(1).ToString   '1,2,3
                    Select Case wStrMsgBtn
                        Case "1"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbExclamation, gcMsgtitle)
                        Case "2"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbQuestion + vbAbortRetryIgnore + vbOKCancel + vbCritical, gcMsgtitle)
                        Case "3"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbYesNo + vbCritical + vbQuestion, gcMsgtitle)
                    End Select

                Case "Q"
                    wStrMsgBtn = wStrMsgAre(1).ToString    '1,2,3
                    Select Case wStrMsgBtn
                        Case "1"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbQuestion, gcMsgtitle)
                        Case "2"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbQuestion + vbAbortRetryIgnore + vbOKCancel, gcMsgtitle)
                        Case "3"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbQuestion + vbYesNo, gcMsgtitle)
                    End Select

                Case Else
                    wStrMsgBtn = wStrMsgAre(1).ToString    '1,2,3
                    Select Case wStrMsgBtn
                        Case "1"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbOKOnly, gcMsgtitle)
                        Case "2"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbYesNoCancel, gcMsgtitle)
                        Case "3"
                            intRet = MsgBox(wStrMsgAre(2).ToString, vbYesNo, gcMsgtitle)
                    End Select
            End Select

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.FncReadErrMsg", VB.Err.Description, "")
        End Try

        ' 0 also comes back when the value has only one part, or two parts with a known button
        ' code. Indexing the missing part then throws, and the Catch reports the error instead of
        ' showing the message.
        Return intRet
    End Function
#End Region

#Region "リブート時のメッセージ-v1.1.0-2016.12.12"
    ''' <summary>
    ''' リブート時のメッセージ
    ''' </summary>
    ''' <param name="pMsgArea">領域</param>
    ''' <param name="pMsgMsg">メッセージ</param>
    ''' <param name="pErrMsg">エラーメッセージ</param>
    ''' <returns>メッセージ</returns>
    '''<history>
    '''      2016.12.12  v1.1.0 新規作成
    ''' </history>
    Public Function FncRebootErrMsg(ByVal pMsgArea As String, ByVal pMsgMsg As String, Optional ByRef pErrMsg As String = "") As Boolean
        ' Joins three INI texts (keys gckOutbreak, gckContents and gckReboot) with pMsgArea and
        ' pMsgMsg into one message. It shows the message titled by the gcsTitle text, then appends
        ' it to Error.log with the current time.
        Dim enc As System.Text.Encoding
        Dim MsgWork As String
        Dim MsgWork1 As String
        Dim MsgWork2 As String
        Dim MsgWork3 As String

        ' Every error inside is swallowed, including a missing log folder or any failure of the
        ' lookups, so other Catch blocks can call this without raising a second exception.
        Try
            enc = System.Text.Encoding.GetEncoding("Shift_JIS")
            MsgWork1 = FncIniApiStr(gcsMessage, gckOutbreak, grPathName.StrLanguageFile, pErrMsg)
            MsgWork2 = FncIniApiStr(gcsMessage, gckContents, grPathName.StrLanguageFile, pErrMsg)
            MsgWork3 = FncIniApiStr(gcsMessage, gckReboot, grPathName.StrLanguageFile, pErrMsg)
            ' The message has three lines: the gckOutbreak text followed by pMsgArea, the
            ' gckContents text followed by pMsgMsg, and the gckReboot text on its own.
            MsgWork = MsgWork1 & pMsgArea & vbNewLine & MsgWork2 & pMsgMsg & vbNewLine & MsgWork3
            ' MsgBox is modal, so the log line is written only after the user closes the box. The
            ' log goes to StrFilePath\Data\Public\Temp\Error.log in Shift_JIS, and AppendAllText
            ' creates the file but not the folder.
            MsgBox(MsgWork, vbExclamation, FncIniApiStr(gcsMessage, gcsTitle, grPathName.StrLanguageFile, pErrMsg))
            'エラーログの出力
            System.IO.File.AppendAllText(grPathName.StrFilePath.ToString & "\Data\Public\Temp\" & "Error.log", "発生日時　：" & Now & vbNewLine & MsgWork, enc)

        Catch ex As Exception

        End Try
    End Function
#End Region

#Region "パスワードをMD5変換する-v1.2.1-2021.04.19"
    ''' <summary>
    ''' パスワードをMD5変換する
    ''' </summary>
    ''' <param name="input">パスワード</param>
    ''' <returns>パスワード(変換後)</returns>
    '''<history>
    '''      2021.04.19  v1.2.1 変換処理のアルゴリズム変更
    '''      2016.12.12  v1.1.0 新規作成
    ''' </history>
    Public Function FncGetMd5Hash(ByVal input As String) As String

        ' Returns the MD5 digest of input as 32 lowercase hex characters. Encoding.Default turns
        ' the text into bytes first, so the same password yields the same hash only where that
        ' default encoding is the same.
        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()

        'バイト型配列を渡し、ハッシュ値を計算する 'v1.2.1-2021.04.19
        Dim data As Byte()
        data = md5.ComputeHash(System.Text.Encoding.Default.GetBytes(input))  'v1.2.1-2021.04.19

        'ハッシュ値を16進数に変換 'v1.2.1-2021.04.19
        Dim sb As New System.Text.StringBuilder()
        Dim i As Integer
        For i = 0 To data.Length - 1
            ' "x2" pads each byte to two digits, so byte 10 becomes "0a" and the result always has
            ' 32 characters.
            sb.Append(data(i).ToString("x2"))
        Next

        '変換
        Return sb.ToString()

    End Function
#End Region

End Class
