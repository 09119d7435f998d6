' Reads recorded binary files from dated folders across a date range, keeps those whose file name
' fields match the driver, car and pEdaNo filters, and fills two shared tables, gdtBasic and
' gdtEvent. FncBinFileToDataTable walks each day folder and has the DTSA_ functions parse each
' matching file into the shared structures grOPTDATA_BASICINFO_TBL, grEVENT_START_TBL and
' grEVENT_END_TBL. SubGetBasic and SubGetEventData then copy those structures into a new table
' row. They must run right after the matching DTSA_ call, because they read whatever the
' structures hold at that moment. Each nonzero DLL return code goes to FncDLLErr, which builds a
' message from language-file entries and returns whether reading should go on.
Option Strict Off
Option Explicit On

Imports System.IO
Partial Public Class DigiV99999

    '-------------------------------------------------
    '　最初に行う処理
    '-------------------------------------------------

    '---　DataTable　---

    '-------------------------------------------------------------------------------
    ' バイナリファイル取得～データセット作成
    ' Function    : 
    ' Provision   : 
    ' Parameter   : 
    ' Return      : 
    '-------------------------------------------------------------------------------
    Function FncBinFileToDataTable(ByVal pCrewCode As String, ByVal pCarCode As String, ByVal pYmdFrom As String, ByVal pYmdTo As String, ByVal pEdaNo As String, ByRef pErrMsg As String, Optional ByVal pBasicOnlyFlag As Integer = 0) As Boolean

        ' The three match flags are reset for each file, and a file is taken only when all three
        ' are True. An empty filter argument counts as a match for its field.
        Dim flgDriver As Boolean
        Dim flgCar As Boolean
        Dim flgEda As Boolean

        Dim ymd As Date
        Dim i As Long
        ' Counts files whose basic info was read. It serves as the index into grSEARCH_FILE and as
        ' the gdtBasic row index, so both stay aligned.
        Dim iDataNum As Long
        ' Counts event rows independently of iDataNum, since one file can add zero, one or two
        ' event rows.
        Dim iEventDataNum As Long

        Dim rtc As Integer


        Dim strFileNm() As String

        Dim pFile As String
        Dim pSearchPath As String

        Try

            ' The result becomes True at the first matching file and stays True even when a later
            ' DLL error or exception ends the function early.
            FncBinFileToDataTable = False

            iDataNum = 0
            iEventDataNum = 0

            'スイッチOFF
            flgDriver = False

            i = 0

            ' New tables are created on each call, so rows from an earlier search are discarded
            ' and row positions restart at zero, in step with the counters.
            gdtBasic = New Basic.BasicTableDataTable  'フォームのグリッドに表示したい場合
            gdtEvent = New EventData.EventDataTableDataTable
            gdtBasic.Clear()
            gdtEvent.Clear()
            ' When no file matches, grSEARCH_FILE is left with its single empty element.
            ReDim grSEARCH_FILE(0)

            ' If pYmdFrom is later than pYmdTo, the loop never runs and the result is False. An
            ' unparsable date raises an exception, which the Catch below reports.
            ymd = CDate(pYmdFrom)
            Do While ymd <= CDate(pYmdTo)


                ' Each day is looked up as a folder named with the day in yyyyMMdd form under
                ' Data\Public\RecData. Days whose folder is absent are skipped.
                pSearchPath = grPathName.StrDataFolder & "\Data\Public\RecData\" & Format(ymd, "yyyyMMdd")
                If Directory.Exists(pSearchPath) = True Then

                    'ファイルリスト読込み
                    Dim files() As String = Directory.GetFiles(pSearchPath)

                    'ファイルリスト毎に処理
                    For Each pFile In files


                        '乗務員競合フラグ
                        flgDriver = False
                        '車両競合フラグ
                        flgCar = False
                        '枝番競合フラグ
                        flgEda = False


                        'ファイルが.BINか.BAKか.ORG以外ならスキップ
                        If InStr(pFile, ".bin") <> 0 And
                           InStr(pFile, ".bak") = 0 And
                           InStr(pFile, ".org") = 0 Then

                            'ファイル名を「_」毎に分解
                            strFileNm = Path.GetFileName(pFile).Split("_"c)
                            ' A name with fewer than three '_' fields is no record and is passed over.
                            If UBound(strFileNm) < 2 Then Continue For

                            '乗務員コードの検索
                            If pCrewCode <> "" Then

                                ' The filter is left-padded with zeros to eight characters before
                                ' an exact string compare. For example, "123" matches a first
                                ' field of "00000123" but not "123".
                                If strFileNm(0) = pCrewCode.PadLeft(8, "0"c) Then
                                    flgDriver = True
                                End If

                            Else
                                '全て読み込みに設定
                                flgDriver = True
                            End If

                            '車両コードの検索
                            If pCarCode <> "" Then

                                ' The car filter is padded and compared the same way, against the
                                ' second field.
                                If strFileNm(1) = pCarCode.PadLeft(8, "0"c) Then
                                    flgCar = True
                                End If

                            Else
                                '全て読み込みに設定
                                flgCar = True
                            End If

                            'ファイル名、先頭桁「1」の検索(枝番が無いファイル無視の為)
                            If pEdaNo <> "" Then

                                ' Only the first three characters of the third '_' field are
                                ' compared.
                                If pEdaNo = Left(strFileNm(2), 3) Then
                                    ' pEdaNo must equal the whole three-character prefix. A pEdaNo
                                    ' of any other length therefore never matches.
                                    flgEda = True
                                End If

                            Else
                                '全て読み込みに設定
                                flgEda = True
                            End If

                            'ファイル名
                            If flgDriver = True And flgCar = True And flgEda = True Then

                                '一致するファイルの存在有り
                                FncBinFileToDataTable = True

                                'データセットファイル配列変数に登録
                                ReDim Preserve grSEARCH_FILE(iDataNum)
                                ' The driver and car fields are stored here as numbers, so a
                                ' non-numeric field makes CLng throw. That exception ends the
                                ' entire search through the outer Catch.
                                grSEARCH_FILE(iDataNum).lngSearchYmd = CLng(Format(ymd, "yyyyMMdd"))
                                grSEARCH_FILE(iDataNum).lngSearchDriverCode = CLng(strFileNm(0))
                                grSEARCH_FILE(iDataNum).lngSearchCarCode = CLng(strFileNm(1))
                                ' Only the first three characters of the third field are kept,
                                ' matching what the filter compares.
                                grSEARCH_FILE(iDataNum).strSearchEdaNo = Left(strFileNm(2), 3)
                                grSEARCH_FILE(iDataNum).strFilePath = pFile

                                'バイナリ解析
                                rtc = DTSA_OptionDataRead(pFile)
                                ' If FncDLLErr returns True, processing continues and the
                                ' basic-info and event calls still run for this file.
                                If rtc <> 0 Then
                                    If FncDLLErr(rtc) = False Then Exit Function
                                End If

                                'バイナリ解析後のDLL関数の取得
                                rtc = DTSA_GetOpt_BasicInfo(grOPTDATA_BASICINFO_TBL)

                                'DataTable作成（基本）
                                If InStr(grOPTDATA_BASICINFO_TBL.szCarName, ",") <> 0 Then
                                    ' A car name containing a comma is cleared before it is
                                    ' copied. This happens whether or not the basic-info call
                                    ' succeeded.
                                    grOPTDATA_BASICINFO_TBL.szCarName = ""
                                End If

                                ' A row is added and the counter advanced only on success. On
                                ' failure the grSEARCH_FILE slot at iDataNum is overwritten by the
                                ' next matching file.
                                If rtc = 0 Then
                                    ' SubGetBasic receives the current counter as its row index,
                                    ' which is the position the new row will take.
                                    SubGetBasic(iDataNum, ymd, strFileNm)
                                    iDataNum = iDataNum + 1

                                Else
                                    If FncDLLErr(rtc) = False Then Exit Function
                                End If


                                'DataTable作成（イベントデータ）　基本情報表対応
                                If pBasicOnlyFlag <> 1 Then

                                    '急加速イベント情報読み込み
                                    rtc = DTSA_GetEvent_Start(pFile, grEVENT_START_TBL)
                                    ' Flag "1" marks a row filled from grEVENT_START_TBL. Each
                                    ' successful call adds exactly one event row.
                                    If rtc = 0 Then
                                        SubGetEventData(iEventDataNum, ymd, strFileNm, "1")
                                        iEventDataNum = iEventDataNum + 1

                                    Else
                                        If FncDLLErr(rtc) = False Then Exit Function
                                    End If

                                    '急減速イベント情報読み込み
                                    rtc = DTSA_GetEvent_End(pFile, grEVENT_END_TBL)
                                    If rtc = 0 Then
                                        ' Flag "2" marks a row filled from grEVENT_END_TBL.
                                        SubGetEventData(iEventDataNum, ymd, strFileNm, "2")
                                        iEventDataNum = iEventDataNum + 1

                                    Else
                                        If FncDLLErr(rtc) = False Then Exit Function
                                    End If
                                End If
                            End If
                        End If

                    Next pFile
                End If
                ' Advances one calendar day. The loop includes pYmdTo itself, since its condition
                ' is less-than-or-equal.
                ymd = ymd.AddDays(1)
            Loop

        Catch ex As Exception
            ' Any exception stops the whole date loop, and the caller gets the result as last set.
            FncRebootErrMsg("DigiV99999.FncBinFileToDataTable", Err.Description, "")
        End Try
    End Function

    '----------------------------------------------------------------------
    ' 概要           : 動態情報、検索情報、車両情報、機器情報の表示情報を
    '                  テーブルにコピーする
    ' Function       : SubGetBasic
    ' Argument       : pIndex      - Integer - I - データセット配列のインデックス
    '                : pFileYMD    - Date    - I - 読み込みフォルダのYMD
    '                : pFileNM()   - String  - I - ファイル名(分割済み)の値
    ' Return value   : None
    '----------------------------------------------------------------------
    Public Sub SubGetBasic(ByVal pIndex As Long, ByVal pFileYMD As Date, ByVal pFileNm() As String)

        ' Rows.Add(pIndex) puts pIndex in the first column, and Item(pIndex) fetches the row at
        ' position pIndex. These are the same row only when pIndex equals the row count before the
        ' add, which the caller's counter maintains.
        Dim objTbl As Basic.BasicTableRow

        ' DLL times are seconds counted from this base. DateAdd turns them into dates with no
        ' time-zone shift; for example, 3600 gives one hour past dateZero.
        Dim dateZero As Date = CDate("1970/01/01 00:00:00")

        Try

            'Tableにコピー
            ' 新しい行をデータテーブルに追加
            gdtBasic.Rows.Add(pIndex)

            ' 新しい行を取得
            objTbl = gdtBasic.Item(pIndex)

            '表示データを行にセット

            objTbl.SearchYmd = Format(pFileYMD, "yyyyMMdd")   '検索データ-年月日
            ' The search fields keep the file name text with its leading zeros, unlike the numeric
            ' copies in grSEARCH_FILE.
            objTbl.SearchDriverCode = pFileNm(0)  '検索データ-主ドライバーコード
            objTbl.SearchCarCode = pFileNm(1)      '検索データ-車両コード
            objTbl.SearchEdaNo = Left(pFileNm(2), 3)     '検索データ-枝番
            ' A read time of zero yields dateZero itself.
            objTbl.ReadDate = DateAdd(DateInterval.Second, grOPTDATA_BASICINFO_TBL.lReadTime, dateZero)  'データ-読込年月日
            objTbl.DriverCode = grOPTDATA_BASICINFO_TBL.lDriverCode        '項目名-乗務員-主
            objTbl.DriverName = grOPTDATA_BASICINFO_TBL.szDriverName      '乗務員-主-乗務員名
            objTbl.Syozoku = grOPTDATA_BASICINFO_TBL.szDriverPostName      '所属
            objTbl.FellowCode = grOPTDATA_BASICINFO_TBL.lShareCode       '共通名-乗務員-副
            objTbl.FellowName = grOPTDATA_BASICINFO_TBL.szShareName      '乗務員-副-乗務員名

            objTbl.CarCode = grOPTDATA_BASICINFO_TBL.lCarCode          '共通名-車両
            objTbl.CarName = grOPTDATA_BASICINFO_TBL.szCarName         '車両-車両名
            objTbl.RecStart = DateAdd(DateInterval.Second, grOPTDATA_BASICINFO_TBL.lRecStartTime, dateZero)  '開始時間
            objTbl.RecEnd = DateAdd(DateInterval.Second, grOPTDATA_BASICINFO_TBL.lRecEndTime, dateZero)  '終了時間
            objTbl.WorkDay = grOPTDATA_BASICINFO_TBL.lWorkDayNum       '運転日数
            objTbl.WorkTime = grOPTDATA_BASICINFO_TBL.lWorkTime     '運転時間  
            '距離は10倍してセット
            objTbl.RecStartDistance = grOPTDATA_BASICINFO_TBL.lRecStartDistance
            ' The distance is multiplied by 10 after assignment, so a raw value of 1234 is stored
            ' as 12340. The end distance below is scaled the same way.
            objTbl.RecStartDistance = objTbl.RecStartDistance * 10
            objTbl.RecEndDistance = grOPTDATA_BASICINFO_TBL.lRecEndDistance
            objTbl.RecEndDistance = objTbl.RecEndDistance * 10

            ' The raw speed is scaled by 0.1, so 853 becomes 85.3.
            objTbl.GeneralMaxSpeed = grOPTDATA_BASICINFO_TBL.lMaxSpd_Low * 0.1
            objTbl.GeneralMaxDate = DateAdd(DateInterval.Second, grOPTDATA_BASICINFO_TBL.lMaxSpd_LowTime, dateZero)  '最高速度時刻

            ' The eight toll names map one-to-one onto Area1 through Area8.
            objTbl.Area1 = grOPTDATA_BASICINFO_TBL.szEtcTollName1
            objTbl.Area2 = grOPTDATA_BASICINFO_TBL.szEtcTollName2
            objTbl.Area3 = grOPTDATA_BASICINFO_TBL.szEtcTollName3
            objTbl.Area4 = grOPTDATA_BASICINFO_TBL.szEtcTollName4
            objTbl.Area5 = grOPTDATA_BASICINFO_TBL.szEtcTollName5
            objTbl.Area6 = grOPTDATA_BASICINFO_TBL.szEtcTollName6
            objTbl.Area7 = grOPTDATA_BASICINFO_TBL.szEtcTollName7
            objTbl.Area8 = grOPTDATA_BASICINFO_TBL.szEtcTollName8

            objTbl = Nothing

        Catch ex As Exception
            ' The exception is reported but not passed on, so the caller is not told and still
            ' advances its counter.
            FncRebootErrMsg("DigiV99999.SubGetBasic", Err.Description, "")
        End Try

    End Sub

    '----------------------------------------------------------------------
    ' 概要           : EventData 急発進　急減速の表示情報を
    '                  イベントテーブルにコピーする
    ' Function       : SubGetEventData
    ' Argument       : pIndex      - Integer - I - データセット配列のインデックス
    '                : pFileYMD    - Date    - I - 読み込みフォルダのYMD
    '                : pFileNM()   - String  - I - ファイル名(分割済み)の値
    '                : pTableFlg   - String  - I - 読込テーブルの指定フラグ　1:急発進　2:急減速
    ' Return value   : None
    '----------------------------------------------------------------------
    Public Sub SubGetEventData(ByVal pIndex As Long, ByVal pFileYMD As Date, ByVal pFileNm() As String, ByVal pTableFlg As String)

        ' Rows are added and fetched by position, as in SubGetBasic, so pIndex must equal the
        ' current event row count.
        Dim objTbl As EventData.EventDataTableRow

        ' Event times use the same seconds-from-base conversion as the basic row.
        Dim dateZero As Date = CDate("1970/01/01 00:00:00")

        Try

            'Tableにコピー
            ' 新しい行をデータテーブルに追加
            gdtEvent.Rows.Add(pIndex)

            ' 新しい行を取得
            objTbl = gdtEvent.Item(pIndex)

            '表示データを行にセット

            objTbl.SearchYmd = Format(pFileYMD, "yyyyMMdd")      '検索データ-年月日
            objTbl.SearchDriverCode = pFileNm(0)     '検索データ-主ドライバーコード
            objTbl.SearchCarCode = pFileNm(1)        '検索データ-車両コード
            objTbl.SearchEdaNo = Left(pFileNm(2), 3)      '検索データ-枝番
            ' The flag is stored as given, so each row shows which event structure filled it.
            objTbl.RecordKbn = pTableFlg

            ' Any flag other than "1" or "2" leaves Indate and Distance unset.
            Select Case pTableFlg
                Case "1"
                    objTbl.Indate = DateAdd(DateInterval.Second, grEVENT_START_TBL.lTime, dateZero)    '急加速-日付時刻
                    objTbl.Distance = grEVENT_START_TBL.lDistance        '急加速-累積距離
                    ' The raw distance is multiplied by 10, as for the basic row's distances.
                    objTbl.Distance = objTbl.Distance * 10

                Case "2"
                    objTbl.Indate = DateAdd(DateInterval.Second, grEVENT_END_TBL.lTime, dateZero)    '急減速-日付時刻
                    objTbl.Distance = grEVENT_END_TBL.lDistance        '急減速-累積距離
                    objTbl.Distance = objTbl.Distance * 10

            End Select

            objTbl = Nothing

        Catch ex As Exception
            ' Failures are reported only, and the caller still advances iEventDataNum.
            FncRebootErrMsg("DigiV99999.SubGetEventData", Err.Description, "")
        End Try

    End Sub
    '---------------------------------------------------------------------------
    'Function      : DLL
    '    Module    : DigiV99999
    '              ： エラーメッセージを出力 
    '-------------------------------------------------------------------------------
    Public Function FncDLLErr(ByVal pRec As Integer) As Boolean

        ' Each language-file entry is split on commas. Field 0 picks the icon, field 1 the
        ' buttons, fields 2 and 3 the message lines, field 4 which extra text to append, and field
        ' 5 whether to show anything.
        Dim cWork1() As String

        Dim sPath As String = ""
        Dim sMsg As String
        Dim sMsgL As String
        Dim r As String
        Dim rr As String
        Dim rc As Integer = 0
        Dim lLen As Integer = 0

        '
        Try

            ' Code 9000 skips all handling, and the function returns False without a message, so
            ' the caller stops.
            If pRec <> 9000 Then

                ' Entries "1" and "2" supply two extra texts that field 4 of the code's own entry
                ' can append. An entry with fewer than four fields raises an exception, and the
                ' function then returns False.
                sMsg = FncIniApiStr(gcsDllErrMsg, "1", grPathName.StrLanguageFile, sPath)
                cWork1 = Split(sMsg, ",")
                sMsgL = cWork1(2).ToString
                If cWork1(3).ToString <> "" Then
                    sMsgL = sMsgL & vbNewLine & cWork1(3).ToString
                End If
                sMsg = FncIniApiStr(gcsDllErrMsg, "2", grPathName.StrLanguageFile, sPath)
                cWork1 = Split(sMsg, ",")
                rr = cWork1(2).ToString
                If cWork1(3).ToString <> "" Then
                    rr = rr & vbNewLine & cWork1(3).ToString
                End If
                '
                If pRec >= 20000 Then
                    lLen = 20000
                Else
                    lLen = pRec
                End If
                '
                sMsg = FncIniApiStr(gcsDllErrMsg, CStr(lLen), grPathName.StrLanguageFile, sPath)
                '
                If sMsg.ToString.Trim = "" Then
                    FncDLLErr = True
                    Exit Function
                End If

                cWork1 = Split(sMsg, ",")

                r = cWork1(2).ToString
                If cWork1(3).ToString <> "" Then
                    r = r & vbNewLine & cWork1(3).ToString
                End If
                r = r & vbNewLine
                ' Field 4 equal to "1" appends the first extra text, and "2" appends the second.
                ' Any other value appends nothing after the line break.
                If cWork1(4).ToString = "1" Then
                    r = r & sMsgL
                End If
                If cWork1(4).ToString = "2" Then
                    r = r & rr
                End If

                r = r & "(" & pRec & ")"

                ' Field 5 equal to "0" suppresses the message and returns True, so the caller
                ' keeps reading.
                If cWork1(5).ToString = "0" Then
                    FncDLLErr = True
                    Exit Function
                End If

                '出力クラスの判定
                Select Case cWork1(0).ToString
                    ' "C", "I", "E" and "Q" choose the critical, information, exclamation and
                    ' question icons, and any other value shows no icon. Field 1 values "1", "2"
                    ' and "3" give OK, Yes/No/Cancel and Yes/No, and any other field 1 value shows
                    ' nothing.
                    Case "C"
                        Select Case cWork1(1).ToString
                            Case "1"
                                rc = MsgBox(r, vbCritical, gcMsgtitle)
                            Case "2"
                                rc = MsgBox(r, vbCritical + vbYesNoCancel, gcMsgtitle)
                            Case "3"
                                rc = MsgBox(r, vbCritical + vbYesNo, gcMsgtitle)

                        End Select
                    Case "I"
                        Select Case cWork1(1).ToString
                            Case "1"
                                rc = MsgBox(r, vbInformation, gcMsgtitle)
                            Case "2"
                                rc = MsgBox(r, vbInformation + vbYesNoCancel, gcMsgtitle)
                            Case "3"
                                rc = MsgBox(r, vbInformation + vbYesNo, gcMsgtitle)
                        End Select
                    Case "E"
                        Select Case cWork1(1).ToString
                            Case "1"
                                rc = MsgBox(r, vbExclamation, gcMsgtitle)
                            Case "2"
                                rc = MsgBox(r, vbExclamation + vbYesNoCancel, gcMsgtitle)
                            Case "3"
                                rc = MsgBox(r, vbExclamation + vbYesNo, gcMsgtitle)
                        End Select
                    Case "Q"
                        Select Case cWork1(1).ToString
                            Case "1"
                                rc = MsgBox(r, vbQuestion, gcMsgtitle)
                            Case "2"
                                rc = MsgBox(r, vbQuestion + vbYesNoCancel, gcMsgtitle)
                            Case "3"
                                rc = MsgBox(r, vbQuestion + vbYesNo, gcMsgtitle)
                        End Select

                    '統合するときはEXCEPTION(vb6.0だと自動で入るところ)は無し
                    Case Else
                        Select Case cWork1(1).ToString
                            Case "1"
                                rc = MsgBox(r, vbOKOnly, gcMsgtitle)
                            Case "2"
                                rc = MsgBox(r, vbYesNoCancel, gcMsgtitle)
                            Case "3"
                                rc = MsgBox(r, vbYesNo, gcMsgtitle)
                        End Select
                End Select

                ' Once a message is due, the result is False whichever button is pressed, and the
                ' caller abandons the search.
                FncDLLErr = False
            End If

        Catch ex As Exception
            ' On an exception the Boolean result keeps its default of False.
            FncRebootErrMsg("DigiV99999.FncDLLErr", Err.Description, "")
        End Try
    End Function
End Class
