' Helpers for a data-view form. They place a vertical marker on the graph and turn its x position
' into a second count in GPosSec. They format speed and distance text and fill a date combo. They
' also write edited crew and area details back into the binary data file, renaming it when the
' driver changes. FncDejiChk checks the same crew, assistant and area controls whose values
' SubDegiUp copies into CLS99999.gdtBasic(0) and the option structure. Most methods catch
' exceptions and pass the error text to CLS99999.FncRebootErrMsg, so a failed step shows a message
' instead of stopping the form.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.IO

Partial Public Class DigiV00200F
    Inherits System.Windows.Forms.Form

    ''--------------------------------------------------------------------------------
    ''  グラフ関連
    ''--------------------------------------------------------------------------------
    '2017/07/06 下記再設定

    '2017/07/06 上記再設定

    ''--------------------------------------------------------------------------------
    '''	<summary>
    '''	点線を引く
    ''' </summary>
    ''--------------------------------------------------------------------------------
    Private Sub SubDegiGrafuKijyunLine()

        Dim TmpHsbValue As Integer = 0
        Dim TmpScaleXPerSec As Decimal = 0
        Dim TmpPositionXWidth As Integer = 0

        '折れ線の点線を引く
        '開始の点線を描く
        TmpHsbValue = 0
        TmpPositionXWidth = 0

        ' A negative GPositionX is replaced by 320 and stored back into the field, so later calls
        ' see 320 as well.
        If GPositionX < 0 Then
            GPositionX = 320
        End If

        ' The marker's offset from the graph's left edge, in drawing units. Each branch below
        ' scales it to seconds.
        TmpPositionXWidth = GPositionX - GintStartX

        '追加 2011/03/22
        '1時間のX座標を求める
        If (ChkTimeSelect1_Degi.Checked = True) Then
            ' Each unit is 180 seconds here, and the scroll bar is not used. For example, an
            ' offset of 10 gives GPosSec = 1800.
            TmpScaleXPerSec = 60 * 3
            GPosSec = TmpPositionXWidth * TmpScaleXPerSec
        ElseIf (ChkTimeSelect2_Degi.Checked = True) Then
            ' Each unit is 60 seconds, and the scroll bar value counts whole hours. For example, a
            ' value of 2 and an offset of 10 give 7200 + 600 = 7800.
            TmpScaleXPerSec = 60 * 1
            TmpHsbValue = HsbGurafu.Value
            '開始秒＋現在のX座標の秒
            GPosSec = TmpHsbValue * 60 * 60 + TmpPositionXWidth * TmpScaleXPerSec
        Else
            ' This evaluates to 0.5 seconds per unit, and the scroll bar value counts minutes. For
            ' example, a value of 5 and an offset of 10 give 300 + 5 = 305.
            TmpScaleXPerSec = 30 * 1 / 60
            TmpHsbValue = HsbGurafu.Value
            '開始秒＋現在のX座標の秒
            GPosSec = TmpHsbValue * 60 + TmpPositionXWidth * TmpScaleXPerSec
        End If

        With VSDraw
            .PenColor = Color.DarkViolet
            ' X1 and X2 are set once, so all three Draw assignments below reuse the same x. Only
            ' Y1 and Y2 change between them, giving three separate vertical segments in one
            ' colour.
            .X1 = GPositionX
            .X2 = GPositionX
            .Y1 = 45
            .Y2 = 345
            .Draw = VSDraw8Lib.DrawSettings.doLine
            .Y1 = 370
            .Y2 = 370 + 50
            .Draw = VSDraw8Lib.DrawSettings.doLine
            .Y1 = 380 + 50
            .Y2 = 380 + 100
            .Draw = VSDraw8Lib.DrawSettings.doLine
        End With

    End Sub
    ''--------------------------------------------------------------------------------
    '''	<summary>	速度偏差			</summary>

    ''--------------------------------------------------------------------------------
    Private Function FncSpeedComparison(ByVal pDBLGeneral As Double, ByVal pDBLHighway As Double) As String
        ' The setting lookup is outside the Try, so an exception it raises goes to the caller, not
        ' to this function's Catch.
        Dim rtnCode As String = ""
        Dim rtnVal() As String = Nothing
        FncSpeedComparison = ""

        '2017/06/08 その他ミュート設定単位取得
        CLS99999.SubOtherMuteSet(Name, 1, 7, rtnVal, rtnCode)
        '2017/06/08 その他ミュート設定単位取得
        Try
            ' If the lookup leaves rtnVal as Nothing, the function returns an empty string.
            ' Otherwise the value gets one decimal place plus the unit text from rtnVal(2). For
            ' example, 62.4 becomes "62.4" followed by that text.
            If rtnVal Is Nothing = False Then
                FncSpeedComparison = Format(pDBLGeneral, "##0.0") & rtnVal(2)
            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00200F.FncSpeedComparison", VB.Err.Description, "")
        End Try
    End Function
    ''--------------------------------------------------------------------------------
    '''	<summary>	期間内の日付はコンボへ			</summary>

    ''--------------------------------------------------------------------------------
    Private Sub SubSelectDataDisplay(ByVal pTimeF As Date, ByVal pTimeT As Date)
        Dim TmpHizuke As Date
        Dim TmpI As Integer

        Try
            ' Format produces a date string, and assigning it back to the Date parameter drops the
            ' time of day. DateDiff therefore counts calendar days, not 24-hour spans.
            pTimeF = Format(pTimeF, "yyyy/MM/dd")
            pTimeT = Format(pTimeT, "yyyy/MM/dd")

            TmpI = VB.DateDiff(VB.DateInterval.Day, pTimeF, pTimeT)
            ' The loop is inclusive, so a span from one day to two days later adds three entries.
            ' The combo is not cleared first, so entries are added after any items it already
            ' holds.
            For TmpCnt As Integer = 0 To TmpI
                TmpHizuke = DateAdd("d", TmpCnt, pTimeF)

                CmbDateSelect_Degi.Items.Add(Format(TmpHizuke, "yyyy/MM/dd").ToString)
            Next
            ' If pTimeT is earlier than pTimeF, the loop adds nothing. Selecting index 0 then
            ' works only when the combo already had items; otherwise the exception goes to the
            ' Catch.
            CmbDateSelect_Degi.SelectedIndex = 0

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00200F.SubSelectDataDisplay", VB.Err.Description, "")
        End Try
    End Sub
    ''--------------------------------------------------------------------------------
    '''	<summary>	走行距離計算	</summary>
    '''	<param name="pMeter">距離(m)</param>
    '''	<param name="pSyosuFlg">(True:km単位で切捨て False:小数点1桁)</param>
    '''	<returns>(距離変換値 )</returns>
    ''--------------------------------------------------------------------------------
    Private Function FncDistanceChange(ByRef pMeter As Double, ByVal pSyosuFlg As Boolean) As String
        Dim RtnDbl As Double
        Dim RtnStr As String = ""

        Try
            ' With True the result is whole kilometres, truncated toward zero: 12345 m gives 12,
            ' and -1500 m gives -1.
            If pSyosuFlg = True Then
                RtnDbl = Fix(pMeter / 1000)    '1000m以下は切捨て
            Else
                ' Fix truncates to 100 m, so 12345 m gives 12.3.
                RtnDbl = Fix(pMeter / 100)     '100m単位にする
                RtnDbl = RtnDbl * 0.1
            End If

            ' The Double becomes a string by implicit conversion. If an exception occurs, the
            ' empty initial value is returned.
            RtnStr = RtnDbl
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00200F.FncDistanceChange", VB.Err.Description, "")
        End Try

        Return RtnStr
    End Function

    ''--------------------------------------------------------------------------------
    '''	<summary>	基本情報更新	</summary>
    '''	<retmks>ファイル名 = 乗務員コード + 車両コード + 連番(3桁) + .bin			</retmks>
    ''--------------------------------------------------------------------------------
    Private Sub SubDegiUp()
        Dim TmpSameDriver As Boolean = False
        Dim TmpTimeF As DateTime
        Dim intTurn As Integer
        Dim TmpArray() As String        'ファイル名をスプリットする為に使用(文字列配列用)
        Dim NewFileName As String = ""  '新規コピーファイル名
        Dim strTarget As String = ""
        Dim strDirName As String = ""
        Dim strFileName As String = ""
        Dim TmpDtView As DataView
        Dim m_Ret As Integer

        Dim TmpstrDir As String
        Dim strItem As String

        Dim TmpCnt As Integer

        intTurn = 0

        TmpTimeF = CDate("1970/01/01 00:00:00")
        TmpDtView = New DataView
        TmpCnt = 0
        TmpstrDir = Trim(CLS99999.grPathName.StrDataFolder) & "\Data\Public\Temp\ReadComp"

        Try
            'バイナリ再構築用オプション情報取得
            m_Ret = DigiV99999.DTSA_OptionDataRead(CLS99999.grSEARCH_FILE(0).strFilePath)
            ' The basic information is read only after the option data has loaded. A nonzero code
            ' from either call goes to FncDLLErr, which decides whether to stop here or carry on.
            If m_Ret = 0 Then
                m_Ret = DigiV99999.DTSA_GetOpt_BasicInfo(CLS99999.grOPTDATA_BASICINFO_TBL)
            End If
            If m_Ret <> 0 Then
                If CLS99999.FncDLLErr(m_Ret) = False Then : Exit Sub : End If
            End If

            '基本情報の設定
            If CLS99999.gdtBasic(0).DriverCode = CmbCrew_Degi.SelectedValue Then
                TmpSameDriver = True
            Else
                TmpSameDriver = False
            End If
            With CLS99999.gdtBasic(0)
                .DriverCode = CmbCrew_Degi.SelectedValue
                .DriverName = CmbCrew_Degi.Text
                .Syozoku = LblBelong_Degi.Text
                .FellowCode = CmbAssistant_Degi.SelectedValue
                .FellowName = CmbAssistant_Degi.Text
                .Area1 = TxtArea1_Degi.Text
                .Area2 = TxtArea2_Degi.Text
                .Area3 = TxtArea3_Degi.Text
                .Area4 = TxtArea4_Degi.Text
                .Area5 = TxtArea5_Degi.Text
                .Area6 = TxtArea6_Degi.Text
                .Area7 = TxtArea7_Degi.Text
                .Area8 = TxtArea8_Degi.Text
            End With


            '構造体セット枠
            With CLS99999
                .grOPTDATA_BASICINFO_TBL.lDriverCode = CLS99999.gdtBasic(0).DriverCode
                .grOPTDATA_BASICINFO_TBL.szDriverName = CLS99999.gdtBasic(0).DriverName
                .grOPTDATA_BASICINFO_TBL.szDriverPostName = CLS99999.gdtBasic(0).Syozoku
                .grOPTDATA_BASICINFO_TBL.lShareCode = CLS99999.gdtBasic(0).FellowCode
                .grOPTDATA_BASICINFO_TBL.szShareName = CLS99999.gdtBasic(0).FellowName
                .grOPTDATA_BASICINFO_TBL.szEtcTollName1 = CLS99999.gdtBasic(0).Area1
                .grOPTDATA_BASICINFO_TBL.szEtcTollName2 = CLS99999.gdtBasic(0).Area2
                .grOPTDATA_BASICINFO_TBL.szEtcTollName3 = CLS99999.gdtBasic(0).Area3
                .grOPTDATA_BASICINFO_TBL.szEtcTollName4 = CLS99999.gdtBasic(0).Area4
                .grOPTDATA_BASICINFO_TBL.szEtcTollName5 = CLS99999.gdtBasic(0).Area5
                .grOPTDATA_BASICINFO_TBL.szEtcTollName6 = CLS99999.gdtBasic(0).Area6
                .grOPTDATA_BASICINFO_TBL.szEtcTollName7 = CLS99999.gdtBasic(0).Area7
                .grOPTDATA_BASICINFO_TBL.szEtcTollName8 = CLS99999.gdtBasic(0).Area8
            End With

            'バイナリ再構築
            m_Ret = DigiV99999.DTSA_SetOpt_BasicInfo(CLS99999.grOPTDATA_BASICINFO_TBL)
            If m_Ret <> 0 Then
                If CLS99999.FncDLLErr(m_Ret) = False Then : Exit Sub : End If
            End If

            'オプション情報書き込み(バイナリ再構築用オプション情報更新)
            m_Ret = DigiV99999.DTSA_OptionDataWrite(CLS99999.grSEARCH_FILE(0).strFilePath)
            If m_Ret <> 0 Then
                If CLS99999.FncDLLErr(m_Ret) = False Then : Exit Sub : End If
            End If

            '基本情報を比較、同一なら「情報更新」の処理は行わない 
            If TmpSameDriver = False Then


                'ファイル名にに車両コード、乗務員コードを利用する為セットされているか確認
                strDirName = System.IO.Path.GetDirectoryName(CLS99999.grSEARCH_FILE(0).strFilePath)
                Dim fileEntries() As String = IO.Directory.GetFiles(strDirName)
                ' ディレクトリ内の全てのファイルを確認する。
                For Each strItem In fileEntries
                    '.bakを除き
                    strFileName = Path.GetFileName(strItem)

                    ' The test is on the full path in strItem, so the name is skipped if either
                    ' text appears anywhere in the path, not only in the extension.
                    If InStr(strItem, ".bak") = 0 And InStr(strItem, ".org") = 0 Then

                        '2016/03/31 同一ファイルが複数登録できないように修正
                        TmpArray = strFileName.Split("_")      'ファイル名を区切る
                        ' AndAlso reads TmpArray(1) only when the crew field matched, so a name
                        ' with no underscore is passed over.
                        If TmpArray(0) = CmbCrew_Degi.SelectedValue.ToString.PadLeft(8, "0") _
                        AndAlso TmpArray(1) = CLS99999.gdtBasic(0).CarCode.ToString.PadLeft(8, "0") Then
                            'ファイル名の最小にする為
                            If intTurn <= Val(TmpArray(2)) Then
                                intTurn = Val(TmpArray(2)) + 1
                            End If
                        End If
                        '2016/03/31 修正
                    End If
                Next

                ' A number of 1 is used when no file in the folder matches this crew and car pair.
                If intTurn = 0 Then : intTurn = 1 : End If

                ' The name is the driver code and car code, each padded to eight digits, then the
                ' sequence padded to three, joined by underscores. For example, driver 12, car 34
                ' and sequence 3 give 00000012_00000034_003.bin.
                NewFileName = strDirName & "\" & CLS99999.gdtBasic(0).DriverCode.ToString.PadLeft(8, "0") & "_" & CLS99999.gdtBasic(0).CarCode.ToString.PadLeft(8, "0") & "_" & intTurn.ToString.PadLeft(3, "0") & ".bin"

                ' File.Copy without the overwrite flag throws if the target exists. In that case
                ' control goes to the Catch before the Kill, and the original path stays in
                ' grSEARCH_FILE(0).
                System.IO.File.Copy(CLS99999.grSEARCH_FILE(0).strFilePath, NewFileName)

                '旧ファイル削除
                Kill(CLS99999.grSEARCH_FILE(0).strFilePath)

                ' Later code that reads grSEARCH_FILE(0).strFilePath now gets the renamed file.
                CLS99999.grSEARCH_FILE(0).strFilePath = NewFileName
            Else
                ' When the driver is unchanged, the file keeps its name and the stored sequence
                ' string is converted back to a number.
                intTurn = CLS99999.gStrEdaNo
            End If

            CLS99999.gStrJyomuinCd = CLS99999.gdtBasic(0).DriverCode.ToString()
            ' The sequence is stored padded to three digits, so 3 becomes "003".
            CLS99999.gStrEdaNo = Format(intTurn.ToString.PadLeft(3, "0"), "")

            ' The button is disabled only when every step succeeds. The early Exit Sub paths and
            ' the Catch all leave it enabled.
            CmdRun_Degi.Enabled = False

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00200F.SubDegiUp", VB.Err.Description, "")
        End Try
        
    End Sub

    ''--------------------------------------------------------------------------------
    '''	<summary>	入力チェック	</summary>
    ''--------------------------------------------------------------------------------
    Private Function FncDejiChk() As Boolean

        Dim TmpI As Integer
        Dim TmpK As Integer
        Dim TmpMsg As String = ""
        Dim strMsgCD As String = ""                          'RefVal エラー発生時のエラーコード
        Dim strTarget As String = ""

        ' Starting from False means any early Exit Function, and any exception swallowed by the
        ' empty Catch, reports the input as invalid.
        FncDejiChk = False

        Try
            ' The crew member and the assistant must differ. The check compares the two combos'
            ' bound values, not their text.
            If CmbCrew_Degi.SelectedValue = CmbAssistant_Degi.SelectedValue Then
                CLS99999.FncReadErrMsg("00008", TmpMsg)
                CmbAssistant_Degi.Focus()
                Exit Function
            End If

            ' The eight area boxes are checked in order, and only the first one that fails is
            ' reported and focused.
            For TmpI = 1 To 8
                Select Case TmpI
                    Case 1
                        strTarget = TxtArea1_Degi.Text.Trim.ToString
                    Case 2
                        strTarget = TxtArea2_Degi.Text.Trim.ToString
                    Case 3
                        strTarget = TxtArea3_Degi.Text.Trim.ToString
                    Case 4
                        strTarget = TxtArea4_Degi.Text.Trim.ToString
                    Case 5
                        strTarget = TxtArea5_Degi.Text.Trim.ToString
                    Case 6
                        strTarget = TxtArea6_Degi.Text.Trim.ToString
                    Case 7
                        strTarget = TxtArea7_Degi.Text.Trim.ToString
                    Case 8
                        strTarget = TxtArea8_Degi.Text.Trim.ToString
                End Select

                ' Each area is trimmed before checking, and the check is given a limit of 20. A
                ' result of 0 means the text passed.
                TmpK = CLS99999.FncTextChk(strTarget, True, 20, 0, TmpMsg)
                If TmpK = 0 Then
                    Select Case TmpI
                        Case 1
                            ' The checked text is written back, so a box that passes is left in
                            ' its trimmed form.
                            TxtArea1_Degi.Text = strTarget.ToString
                        Case 2
                            TxtArea2_Degi.Text = strTarget.ToString
                        Case 3
                            TxtArea3_Degi.Text = strTarget.ToString
                        Case 4
                            TxtArea4_Degi.Text = strTarget.ToString
                        Case 5
                            TxtArea5_Degi.Text = strTarget.ToString
                        Case 6
                            TxtArea6_Degi.Text = strTarget.ToString
                        Case 7
                            TxtArea7_Degi.Text = strTarget.ToString
                        Case 8
                            TxtArea8_Degi.Text = strTarget.ToString
                    End Select
                    Continue For
                End If

                ' Each negative result maps to a message code, and the message is then shown for
                ' the failing box.
                Select Case TmpK
                    Case -1
                        strMsgCD = "00009"          '20文字以下で入力してください。
                    Case -2
                        strMsgCD = "00012"          '不正な文字が使用されている可能性があります。
                    Case -3
                        strMsgCD = "00004"          '正しい数値を入力してください。
                    Case -4
                        strMsgCD = "00019"          '正しい金額を入力してください。
                End Select

                CLS99999.FncReadErrMsg(strMsgCD, TmpMsg)
                Select Case TmpI
                    Case 1
                        TxtArea1_Degi.Focus()
                    Case 2
                        TxtArea2_Degi.Focus()
                    Case 3
                        TxtArea3_Degi.Focus()
                    Case 4
                        TxtArea4_Degi.Focus()
                    Case 5
                        TxtArea5_Degi.Focus()
                    Case 6
                        TxtArea6_Degi.Focus()
                    Case 7
                        TxtArea7_Degi.Focus()
                    Case 8
                        TxtArea8_Degi.Focus()
                End Select

                Exit Function
            Next

            FncDejiChk = True
        Catch ex As Exception
        End Try
    End Function

    ''--------------------------------------------------------------------------------
    '' <summary>	運転者コンボセット	</summary>
    ''--------------------------------------------------------------------------------
    Public Function FncJyominCboSet(ByRef pCtlCmb As ComboBox, _
                         ByVal pJyouminCd As Integer, _
                         ByVal pJyouminNm As String, _
                         ByVal pSpaceFlg As Boolean) As Boolean
        Dim TmpI As Integer
        Dim TmpCode As Integer
        Dim TmpName As String
        Dim Create_Flg As Boolean
        Dim obj As ArrayList

        Dim R As DataRowView   '  DataRowView オブジェクト
        Dim oDT As DataView

        Try
            oDT = New DataView
            obj = New ArrayList

            FncJyominCboSet = False

            ' The data source is cleared first because Windows Forms does not allow Items to be
            ' changed while a combo is data-bound.
            pCtlCmb.DataSource = Nothing
            pCtlCmb.Items.Clear()

            Create_Flg = True
            If Trim(CStr(pJyouminCd)) = "" And Trim(pJyouminNm) = "" Then
                Create_Flg = False
            Else
                ' The passed driver is added as an extra item only when no row in gdtCrew matches
                ' both its code and its name.
                For TmpI = 0 To CLS99999.gdtCrew.Count - 1
                    If CLS99999.gdtCrew(TmpI).JyoumuinCd = pJyouminCd And _
                       CLS99999.gdtCrew(TmpI).JyoumuinNm = pJyouminNm Then
                        Create_Flg = False
                        Exit For
                    End If
                Next
            End If

            If Create_Flg = True Then
                TmpCode = pJyouminCd
                TmpName = pJyouminNm
                obj.Add(New MyList(TmpName, TmpCode))
                ' When the extra item is itself blank, it serves as the blank first row. pSpaceFlg
                ' is a ByVal copy, so this change only stops a second blank row being added here.
                If TmpCode = 0 And TmpName = "" Then
                    pSpaceFlg = True         '領域作成済=True の時１行目は追加しない
                End If
            End If

            '先頭行はスペースで作成する
            If pSpaceFlg = False Then
                TmpCode = 0
                TmpName = ""
                obj.Add(New MyList(TmpName, TmpCode))
            End If

            '運転者セット(乗務員名順)
            If CLS99999.gdtCrew.Rows.Count > 0 Then

                oDT.Table = CLS99999.gdtCrew
                ' The crew is sorted by the JyoumuinNmH column, not by the displayed name column.
                oDT.Sort = "JyoumuinNmH "

                For Each R In oDT
                    TmpCode = R.Item("JyoumuinCd").ToString
                    TmpName = R.Item("JyoumuinNm").ToString

                    obj.Add(New MyList(TmpName, TmpCode))
                Next
            End If

            ' The list is bound only after it is complete. Name supplies the visible text and
            ' ItemData supplies SelectedValue, which the other methods compare and save.
            pCtlCmb.DataSource = obj
            pCtlCmb.DisplayMember = "Name"
            pCtlCmb.ValueMember = "ItemData"

            FncJyominCboSet = True

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00200F.FncJyominCboSet", VB.Err.Description, "")
        End Try

    End Function

    Private Sub TimSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimSize.Tick

        Try
            ' On each tick the form height is held between 738 and 768, otherwise matching the
            ' primary screen's working area. For example, 1040 gives 768, 700 gives 738, and 750
            ' stays 750.
            With System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
                If .Height > 768 Then
                    Me.Height = 768
                ElseIf .Height < 738 Then
                    Me.Height = 738
                Else
                    Me.Height = .Height
                End If
            End With
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00200F.TimSize_Tick", Err.Description, "")
        End Try

    End Sub
End Class
