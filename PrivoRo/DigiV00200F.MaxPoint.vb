' Draws the selected window of recorded data onto the VSDraw surface. Each column gets a speed
' bar, a distance zigzag and an lEng bar, and the window is a whole day, eight hours or four
' minutes, each spread over 480 columns. Positions in the data are counted in half-second slots
' from midnight of the record's first day. Each mode therefore sets how many slots make one column
' and a starting slot, and the first loop reads one aggregated block per column into the shared
' CLS99999.grEXPDATREAD_TBL. That loop carries the previous column's bar ends forward so each bar
' joins the last one. A second loop walks the columns again in real seconds to place the day's
' maximum-speed marker, its label and a leader line. Stop-time marks follow, and
' SubDegiGrafuKijyunLine is called last.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VSDraw8Lib

Partial Public Class DigiV00200F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' グラフ上に最高速を表示するための設定
    ''' </summary>
    ''' <param name="pStartTime"></param>
    ''' <remarks></remarks>
    Private Sub SubDegiGrafuMaxPoint(ByVal pStartTime As Integer)

        ' True when the maximum falls on a half-second sample (lTime05sec nonzero). In the
        ' four-minute view this decides whether the label goes in the even or the odd column of
        ' that second.
        Dim bMaxSpeedLen05 As Boolean               '//0.5s/1pあり
        Dim bMaxSpeedMaxHassei05 As Boolean         '//最高速発生時刻が表示範囲内
        Dim MaxPointEND As Boolean                  '//最高速数値表示
        Dim bMarkLen05 As Boolean                   '//ひし形マーク用0.5s/1pあり
        ' Set once a later label's box overlaps the first label's box. The leader line then ends
        ' at the first label's Y instead of just above the point.
        Dim i_Ten As Boolean                        '//最高速日時表示位置の重なり
        Dim bMaxDspFlg As Boolean                   '//最高速表示フラグ

        ' Real seconds per column in the second loop: 180 for the day view, 60 for the eight-hour
        ' view, 1 for the four-minute view.
        Dim iGrafWith As Integer                    '//グラフ幅
        Dim MaxDist As Double
        Dim IdouHeikin As Double
        Dim Idoukyori As Double                     '//移動平均距離

        Dim dtEnd As Date                           '//期間終了日時
        Dim dtKikanEnd As Date                      '//表示期間終了日時
        Dim MaxSpeedMaxTime As Date                 '//最高速時刻
        Dim MaxSpeedTime As Date                    '//最高速発生日時
        Dim dtMarkTime As Date                      '//ひし形マーク表示時刻
        Dim dtKikanStart As Date                    '//表示期間開始日時
        Dim dtStart As Date                         '//期間開始日時

        Dim bIdoRecFlg As Boolean
        Dim i As Integer                            '//汎用
        Dim j As Integer                            '//汎用
        ' These counts are half-second slots per column. 360 slots make 180 s per column, and 480
        ' columns cover 24 h. 120 slots make 60 s per column for 8 h. 1 slot makes half a second
        ' per column for 4 minutes.
        Dim iGraphRange1 As Integer                 '//グラフ表示範囲(24時間)
        Dim iGraphRange2 As Integer                 '//グラフ表示範囲(8時間)
        Dim iGraphRange3 As Integer                 '//グラフ表示範囲(4分)
        ' Slot offset of the selected day's midnight from the record's first day. lStartTime minus
        ' lYdNum is therefore the slot within the selected day.
        Dim lYdNum As Integer
        Dim iIdoVap1_R As Integer
        Dim iIdoVap1_G As Integer
        Dim iIdoVap1_B As Integer
        Dim iIdoVap2_R As Integer
        Dim iIdoVap2_G As Integer

        Dim MaxSpeed05 As Integer = 0               '//最高速05秒
        Dim MaxSpeed As Integer                     '//最高速
        Dim DSPEED As Integer = 0                   '//最高速数値格納ワーク

        ' Box of a label drawn after the first one. It is compared against the first label's box
        ' in iTtenGrafu* to detect overlap.
        Dim TtenGrafuXMax As Integer
        Dim TtenGrafuXMin As Integer
        Dim TtenGrafuYMax As Integer
        Dim TtenGrafuYMin As Integer
        ' Column boundary for the label side. Columns past it get right-aligned text placed left
        ' of the point; other columns get left-aligned text placed right of it.
        Dim iTokuStartPos As Integer = GSpeedHeight
        ' Box of the first label drawn. All four values at zero mean no label has been placed yet.
        Dim iTtenGrafuXMax As Integer = 0
        Dim iTtenGrafuXMin As Integer
        Dim iTtenGrafuYMax As Integer = 0
        Dim iTtenGrafuYMin As Integer = 0

        ' Slot passed to DTSA_ExpandDataRead for the current column. It advances by one column's
        ' slot count per iteration.
        Dim lStartTime As Long = 0
        ' Last nonzero distance seen. Once bIdoRecFlg is set, it fills in zero distances.
        Dim IDORec As Long = 0

        Dim SyaryoData As DataRow()
        Dim RetDelphiCall As Integer
        Dim StrText As String = ""
        Dim AryMoji() As String = Nothing

        Dim dtStart1 As Date
        Dim dtStart2 As Date
        Dim MaxSpeedInfo As DigiV99999.EXPANDDATA_MAXSPEED
        Dim wTime As Date
        Dim StartTime As Integer
        Dim EndTime As Integer
        ' True while the distance zigzag is on its rising half and False on its falling half. It
        ' picks which end of the bar is joined to the previous column.
        Dim bIdouFlg As Boolean
        Dim wDate08Start As Date
        Dim lStart08_s As Date
        Dim lStart As Integer
        Dim iStopMarkTop As Integer
        ' First and last column of the drawing loop. They default to 0..GintWith and are narrowed
        ' to the span the recording actually covers.
        Dim ilbHpos As Integer
        Dim ilbVpos As Integer
        ' Recording end and start within the day, in half-second slots.
        Dim iEndTimeGrafu As Long
        Dim iStartTimeGrafu As Long

        ' Ends of the previous column's bars. They are seeded below with each band's baseline so
        ' that the first bar drawn joins to that baseline.
        Dim SpdMini As Long
        Dim SpdMax As Long
        Dim RpmMini As Long
        Dim RpmMax As Long
        Dim EngMax As Long
        Dim EngMin As Long

        MaxDist = 0
        IdouHeikin = 0
        Idoukyori = 0
        iGrafWith = 0
        iTtenGrafuXMin = 0
        TtenGrafuXMax = 0
        TtenGrafuYMax = 0
        TtenGrafuXMin = 0
        TtenGrafuYMin = 0
        iGraphRange1 = 360
        iGraphRange2 = 120
        iGraphRange3 = 1
        iIdoVap1_R = 0
        iIdoVap1_B = 0
        iIdoVap2_R = 0
        lYdNum = 0
        bIdoRecFlg = False

        ' 文字列一覧（取得)
        CLS99999.SubOtherMuteSet(Me.Name, 4, 4, AryMoji, StrText)

        ' Any exception raised below is reported through FncRebootErrMsg with this method's name.
        Try

            ' ****************************************************************
            ' *　文字、ひし形マークの表示判断
            ' ****************************************************************
            dtStart = CDate(CmbDateSelect_Degi.Text & " 00:00:00")
            ' Both flags stay False unless the max-speed query runs and finds the maximum inside
            ' the window.
            bMaxDspFlg = False
            bMaxSpeedMaxHassei05 = False

            ' Record timestamps are seconds from this date. dtStart2 is the record's first time
            ' converted to a Date.
            dtStart1 = CDate("1970/01/01 00:00:00")
            dtStart2 = dtStart1.AddSeconds(CLS99999.grEXPDATAINFO_TIME_TBL.lStart)
            ' pStartTime is ignored in the day view, is an hour offset in the eight-hour view and
            ' is a minute offset in the four-minute view.
            If ChkTimeSelect1_Degi.Checked = True Then

                dtEnd = CDate(CmbDateSelect_Degi.Text & " 23:59:59")

                iGrafWith = 180
                ' 2*24*60*60 = 172800 half-second slots per day. Selecting the third recorded day
                ' therefore gives a starting slot of 345600.
                lStartTime = DateDiff(DateInterval.Day, CDate(Format(dtStart2, "yyyy/MM/dd")), CDate(Format(dtStart, "yyyy/MM/dd"))) * 2 * 24 * 60 * 60
                lYdNum = CInt(DateDiff(DateInterval.Day, CDate(Format(dtStart2, "yyyy/MM/dd")), CDate(Format(dtStart, "yyyy/MM/dd"))) * 2 * 24 * 60 * 60)
            ElseIf ChkTimeSelect2_Degi.Checked = True Then

                dtStart = DateAdd(DateInterval.Hour, pStartTime, dtStart)
                dtEnd = DateAdd(DateInterval.Hour, 8, dtStart)

                ' The formatted dates compare as strings in calendar order. A window that crosses
                ' midnight is cut at 23:59:59. For example, pStartTime 20 gives 20:00 to 04:00,
                ' clipped to 23:59:59 of the same day.
                If Format(dtStart, "yyyy/MM/dd") < Format(dtEnd, "yyyy/MM/dd") Then
                    dtEnd = CDate(Format(dtStart, "yyyy/MM/dd") & " 23:59:59")
                End If

                iGrafWith = 60
                ' pStartTime*60*120 equals hours*3600*2 slots. For example, pStartTime 8 puts the
                ' start 57600 slots past the day's midnight.
                lStartTime = (pStartTime * 60 * iGraphRange2) + (DateDiff(DateInterval.Day, CDate(Format(dtStart2, "yyyy/MM/dd")), CDate(Format(dtStart, "yyyy/MM/dd"))) * 2 * 24 * 60 * 60)
                lYdNum = CInt(DateDiff(DateInterval.Day, CDate(Format(dtStart2, "yyyy/MM/dd")), CDate(Format(dtStart, "yyyy/MM/dd"))) * 2 * 24 * 60 * 60)
            ElseIf ChkTimeSelect3_Degi.Checked = True Then

                dtStart = DateAdd(DateInterval.Minute, pStartTime, dtStart)
                dtEnd = DateAdd(DateInterval.Minute, 4, dtStart)

                If Format(dtStart, "yyyy/MM/dd") < Format(dtEnd, "yyyy/MM/dd") Then
                    dtEnd = CDate(Format(dtStart, "yyyy/MM/dd") & " 23:59:59")
                End If

                iGrafWith = 1
                ' pStartTime*120 equals minutes*60*2 slots. For example, pStartTime 90 (01:30)
                ' gives 10800 slots past midnight.
                lStartTime = (pStartTime * 120) + (DateDiff(DateInterval.Day, CDate(Format(dtStart2, "yyyy/MM/dd")), CDate(Format(dtStart, "yyyy/MM/dd"))) * 2 * 24 * 60 * 60)
                lYdNum = CInt(DateDiff(DateInterval.Day, CDate(Format(dtStart2, "yyyy/MM/dd")), CDate(Format(dtStart, "yyyy/MM/dd"))) * 2 * 24 * 60 * 60)
            End If

            ' Keep the window bounds for the stop-mark pass, because the second loop advances
            ' dtStart and overwrites dtEnd.
            dtKikanStart = dtStart
            dtKikanEnd = dtEnd

            ' The max-speed query runs only when the selected list index is below 15. Otherwise
            ' MaxSpeed05 stays 0 and bMaxSpeedMaxHassei05 stays False, so no marker or label is
            ' drawn.
            If CmbDateSelect_Degi.SelectedIndex < 15 Then

                wTime = CDate(CmbDateSelect_Degi.Text & " 00:00:00")
                ' The query range is the whole selected day in epoch seconds, not just the
                ' displayed window.
                StartTime = CInt(DateDiff(DateInterval.Second, dtStart1, wTime))
                wTime = CDate(CmbDateSelect_Degi.Text & " 23:59:59")
                EndTime = CInt(DateDiff(DateInterval.Second, dtStart1, wTime))

                ' MaxSpeedInfo comes back with the time in epoch seconds, the speed in tenths and
                ' the half-second indicator used below.
                Call DigiV99999.DTSA_GetMaxSpeed(StartTime, EndTime, MaxSpeedInfo)

                wTime = dtStart1.AddSeconds(MaxSpeedInfo.lTime)

                '選択された日付であれば、グラフに表示する最高速を設定
                If dtStart <= wTime And dtEnd >= wTime Then
                    ' Only a maximum inside the displayed window is flagged. A day's maximum
                    ' outside an eight-hour or four-minute window therefore draws nothing.
                    bMaxSpeedMaxHassei05 = True
                End If

                ' Speeds are held in tenths. lMaxSpeed 1234 is shown later as 123.4.
                MaxSpeed05 = MaxSpeedInfo.lMaxSpeed
                MaxSpeedMaxTime = dtStart1.AddSeconds(MaxSpeedInfo.lTime)
                bMaxSpeedLen05 = (MaxSpeedInfo.lTime05sec <> 0)
            End If

            SyaryoData = CLS99999.gdtCar.Select("SyaryoNo = " & CLS99999.gdtBasic(0).CarCode.ToString)

            ' CInt rounds to nearest with ties to even. So 1234 becomes 123 and 1225 (122.5)
            ' becomes 122.
            DSPEED = CInt(MaxSpeed05 / 10)

            ' ****************************************************************
            ' *　文字、ひし形マーク（最高速発生時刻)の表示判断
            ' ****************************************************************
            dtMarkTime = MaxSpeedMaxTime
            ' The marker and the label keep separate copies of the time and the half-second flag,
            ' but both come from the same query.
            bMarkLen05 = bMaxSpeedLen05

            ' The marker needs a positive maximum as well as a time inside the window.
            If bMaxSpeedMaxHassei05 And MaxSpeed05 > 0 Then         '//GRAPH表示範囲にあるか
                bMaxDspFlg = True
            End If

            With VSDraw

                ' 速度グラフ初期スタート時刻
                iStartTimeGrafu = 0
                ' If the recording starts on or after the selected day, bars start at the
                ' recording's time of day. Otherwise they start at the window start's time of day.
                If Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd") >= Format(dtStart, "yyyy/MM/dd") Then
                    ' Time of day in seconds. For example, 06:30:15 gives 23415, which is doubled
                    ' below to 46830 slots.
                    iStartTimeGrafu = CLng(CDbl(Format(CLS99999.gdtBasic(0).RecStart, "HH")) * 60 * 60)
                    iStartTimeGrafu = CLng(iStartTimeGrafu + CDbl(Format(CLS99999.gdtBasic(0).RecStart, "mm")) * 60)
                    iStartTimeGrafu = CLng(iStartTimeGrafu + CDbl(Format(CLS99999.gdtBasic(0).RecStart, "ss")))
                Else
                    iStartTimeGrafu = CLng(CDbl(Format(dtStart, "HH")) * 60 * 60)
                    iStartTimeGrafu = CLng(iStartTimeGrafu + CDbl(Format(dtStart, "mm")) * 60)
                    iStartTimeGrafu = CLng(iStartTimeGrafu + CDbl(Format(dtStart, "ss")))
                End If

                iStartTimeGrafu = iStartTimeGrafu * 2

                ' 速度グラフ終了時刻
                iEndTimeGrafu = 0
                ' When the record's first day is after the window's end date, the window end's
                ' time of day is used. Otherwise the recording end's time of day is used.
                If Format(dtStart2, "yyyy/MM/dd") > Format(dtEnd, "yyyy/MM/dd") Then
                    iEndTimeGrafu = CLng(CDbl(Format(dtEnd, "HH")) * 60 * 60)
                    iEndTimeGrafu = CLng(iEndTimeGrafu + CDbl(Format(dtEnd, "mm")) * 60)
                    iEndTimeGrafu = CLng(iEndTimeGrafu + CDbl(Format(dtEnd, "ss")))
                Else
                    iEndTimeGrafu = CLng(CDbl(Format(CLS99999.gdtBasic(0).RecEnd, "HH")) * 60 * 60)
                    iEndTimeGrafu = CLng(iEndTimeGrafu + CDbl(Format(CLS99999.gdtBasic(0).RecEnd, "mm")) * 60)
                    iEndTimeGrafu = CLng(iEndTimeGrafu + CDbl(Format(CLS99999.gdtBasic(0).RecEnd, "ss")))
                End If

                ' Seconds are converted to half-second slots so they match lStartTime.
                iEndTimeGrafu = iEndTimeGrafu * 2

                ilbVpos = 0
                ' By default the loop runs out to the full graph width.
                ilbHpos = GintWith        '//グラフ幅

                ' Only when the window ends on the recording's last day is the end column pulled
                ' in to where the data stops.
                If Format(dtEnd, "yyyy/MM/dd") = Format(CLS99999.gdtBasic(0).RecEnd, "yyyy/MM/dd") Then

                    ' グラフの終了位置
                    If ChkTimeSelect1_Degi.Checked = True Then
                        ' The end slot is rounded down to a column boundary, one column is added,
                        ' the window's start slot is subtracted, and the result is counted in
                        ' columns. For example, RecEnd 18:00:00 is 129600 slots, a multiple of
                        ' 360, giving (129600+360-0)/360 = 361.
                        ilbHpos = CInt((iEndTimeGrafu - (iEndTimeGrafu Mod iGraphRange1) + iGraphRange1 -
                                    (lStartTime - lYdNum)) / iGraphRange1)
                    ElseIf ChkTimeSelect2_Degi.Checked = True Then
                        ' The eight-hour and four-minute views count back from column 480. When
                        ' GintWith is 480 this reduces to the same form as the day view: rounded
                        ' end slot plus one column, minus the start slot, divided by the column
                        ' size.
                        ilbHpos = CInt(480 - ((lStartTime - lYdNum) + iGraphRange2 * GintWith -
                                    (iEndTimeGrafu - (iEndTimeGrafu Mod iGraphRange2) + iGraphRange2)) / iGraphRange2)
                    Else
                        ilbHpos = CInt(480 - ((lStartTime - lYdNum) + iGraphRange3 * GintWith -
                                    (iEndTimeGrafu - (iEndTimeGrafu Mod iGraphRange3) + iGraphRange3)) / iGraphRange3)
                    End If
                End If

                ' Never draw past the graph width.
                If ilbHpos > GintWith Then
                    ilbHpos = GintWith
                End If

                ' グラフの開始位置
                If (lStartTime - lYdNum) < iStartTimeGrafu Then
                    ' When the recording starts after the window start, the leading columns are
                    ' skipped. lStartTime moves to the column boundary at or before the recording
                    ' start. Example in the day view: 46830 Mod 360 = 30, so reading starts at
                    ' slot 46800, which is column 130.
                    If ChkTimeSelect1_Degi.Checked = True Then
                        ilbVpos = CInt(iStartTimeGrafu - (iStartTimeGrafu Mod iGraphRange1) - (lStartTime - lYdNum))
                        ilbVpos = CInt(ilbVpos / iGraphRange1)
                        lStartTime = iStartTimeGrafu - (iStartTimeGrafu Mod iGraphRange1) + lYdNum

                    ElseIf ChkTimeSelect2_Degi.Checked = True Then
                        ilbVpos = CInt(iStartTimeGrafu - (iStartTimeGrafu Mod iGraphRange2) - (lStartTime - lYdNum))
                        ilbVpos = CInt(ilbVpos / iGraphRange2)
                        lStartTime = iStartTimeGrafu - (iStartTimeGrafu Mod iGraphRange2) + lYdNum

                    Else
                        ilbVpos = CInt(iStartTimeGrafu - (iStartTimeGrafu Mod iGraphRange3) - (lStartTime - lYdNum))
                        ilbVpos = CInt(ilbVpos / iGraphRange3)
                        lStartTime = iStartTimeGrafu - (iStartTimeGrafu Mod iGraphRange3) + lYdNum

                    End If
                Else
                    ' The recording already covers the window start, so drawing begins at column 0
                    ' with lStartTime unchanged.
                    ilbVpos = 0
                End If

                ' A start column past the width is set to 481, so the loop draws nothing when
                ' ilbHpos is at most 480.
                If ilbVpos > GintWith Then
                    ilbVpos = 481
                End If

                ' 345 is the zero-speed baseline, 420 is the bottom of the distance band (370+50),
                ' and 480 is the bottom of the lEng band.
                SpdMini = 345
                SpdMax = 345
                RpmMax = 420
                RpmMini = 420

                bIdouFlg = True
                EngMin = 480
                EngMax = 480

                ' The gap-filling of zero distances starts disarmed until a nonzero start distance
                ' is read.
                bIdoRecFlg = False
                IDORec = 0

                ' One column per iteration, drawn at X = GintStartX + j.
                For j = ilbVpos To ilbHpos

                    ' gfRangeChange is checked on every column so that a pending range change
                    ' stops the bars early. The marker pass and stop marks still run.
                    If gfRangeChange = True Then
                        Exit For
                    End If

                    .X1 = GintStartX + j
                    If ChkTimeSelect1_Degi.Checked = True Then
                        ' Each read aggregates one column's slot count (360, 120 or 1) starting at
                        ' lStartTime into CLS99999.grEXPDATREAD_TBL.
                        RetDelphiCall = DigiV99999.DTSA_ExpandDataRead(CInt(lStartTime), 360, CLS99999.grEXPDATREAD_TBL)
                        ' If FncDLLErr returns False, the whole method returns at once, skipping
                        ' the marker, the stop marks and SubDegiGrafuKijyunLine. If it returns
                        ' True, this column is left blank.
                        If RetDelphiCall <> 0 Then
                            If CLS99999.FncDLLErr(RetDelphiCall) = False Then
                                Exit Sub
                            End If
                        End If

                        ' The slot advances whatever the read returned, so a failed column does
                        ' not shift the later ones.
                        lStartTime = lStartTime + iGraphRange1
                    ElseIf ChkTimeSelect2_Degi.Checked = True Then
                        RetDelphiCall = DigiV99999.DTSA_ExpandDataRead(CInt(lStartTime), 120, CLS99999.grEXPDATREAD_TBL)
                        If RetDelphiCall <> 0 Then
                            If CLS99999.FncDLLErr(RetDelphiCall) = False Then
                                Exit Sub
                            End If
                        End If

                        lStartTime = lStartTime + iGraphRange2
                    Else
                        RetDelphiCall = DigiV99999.DTSA_ExpandDataRead(CInt(lStartTime), 1, CLS99999.grEXPDATREAD_TBL)
                        If RetDelphiCall <> 0 Then
                            If CLS99999.FncDLLErr(RetDelphiCall) = False Then
                                Exit Sub
                            End If
                        End If

                        lStartTime = lStartTime + iGraphRange3
                    End If

                    ' A nonzero code that FncDLLErr let through goes to the Else branch, which
                    ' calls FncDLLErr for that code again.
                    If RetDelphiCall = 0 Then
                        ' Each value is drawn as a vertical bar in this column.
                        .X2 = .X1
                        .PenColor = System.Drawing.Color.DarkRed

                        ' ●データの中に、10より大きい値が入っている(1)
                        If Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 5) > 280 Then
                            ' Speed Y is 345 minus tenths/5, which is two pixels per unit of
                            ' speed. It is capped at Y 65 once the value exceeds 280 pixels, that
                            ' is, a speed of 140.
                            .Y1 = 65
                        Else
                            ' A remainder above 2 rounds up by one pixel. For example, lSpd_Max
                            ' 1234 gives 246 remainder 4, so Y is 99 - 1 = 98.
                            .Y1 = 345 - Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 5)
                            If (CLS99999.grEXPDATREAD_TBL.lSpd_Max Mod 5) > 2 Then
                                .Y1 -= 1
                            End If
                        End If

                        If Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 5) > 280 Then
                            ' The minimum uses the same cap and rounding as the maximum.
                            .Y2 = 65
                        Else
                            .Y2 = 345 - Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 5)
                            If (CLS99999.grEXPDATREAD_TBL.lSpd_Min Mod 5) > 2 Then
                                .Y2 -= 1
                            End If
                        End If

                        '0.1.14：Y2,Y1バグ対応
                        If Not (j = ilbVpos) Or Not (ilbVpos = 0) Then
                            ' Except for column 0 when drawing starts there, the bar is stretched
                            ' to reach the previous one. SpdMini holds the previous top and SpdMax
                            ' the previous bottom. For example, a previous bar 200..210 followed
                            ' by a current bar 240..250 makes the current bar 210..250.
                            If SpdMini > .Y2 Then
                                .Y2 = SpdMini
                            End If

                            If SpdMax < .Y1 Then
                                .Y1 = SpdMax
                            End If
                        End If

                        ' Remember this bar's ends for joining the next column.
                        SpdMini = CLng(.Y1)
                        SpdMax = CLng(.Y2)

                        ' Equal ends would draw no visible line, so one pixel is added.
                        If .Y1 = .Y2 Then
                            .Y2 += 1
                        End If

                        .Draw = DrawSettings.doLine
                        .PenColor = System.Drawing.Color.DarkRed

                        ' After any nonzero start distance has been seen, zero distances are
                        ' replaced by the last known one so the zigzag holds its place across
                        ' gaps. The replacement is written back into the shared read table.
                        If bIdoRecFlg Then
                            If CLS99999.grEXPDATREAD_TBL.lStartDistance = 0 Then
                                CLS99999.grEXPDATREAD_TBL.lStartDistance = CInt(IDORec)
                            End If

                            IDORec = CLS99999.grEXPDATREAD_TBL.lStartDistance

                            If CLS99999.grEXPDATREAD_TBL.lEndDistance = 0 Then
                                CLS99999.grEXPDATREAD_TBL.lEndDistance = CInt(IDORec)
                            Else
                                IDORec = CLS99999.grEXPDATREAD_TBL.lEndDistance
                            End If
                        ElseIf CLS99999.grEXPDATREAD_TBL.lStartDistance <> 0 Then
                            bIdoRecFlg = True
                        End If

                        ' Position within a block of 1000 distance units, scaled to 0..99. For
                        ' example, lStartDistance 12345 gives 1234.5 Mod 100 = 34.5, which CInt
                        ' rounds to 34.
                        iIdoVap1_G = CInt((CLS99999.grEXPDATREAD_TBL.lStartDistance / 10) Mod 100)
                        iIdoVap2_G = CInt((CLS99999.grEXPDATREAD_TBL.lEndDistance / 10) Mod 100)

                        ' Within one block the zigzag rises from offset 50 at position 0 to 0 at
                        ' position 50, then falls back toward 50 by position 99, so each block
                        ' draws one peak. Offsets are shifted by 370 afterwards.
                        If (CLS99999.grEXPDATREAD_TBL.lStartDistance \ 1000) = (CLS99999.grEXPDATREAD_TBL.lEndDistance \ 1000) Then
                            '//移動平均開始距離1km区間と移動平均終了距離1km区間内が等しい場合

                            If iIdoVap1_G < 50 Then
                                ' Both ends are on the rising half. For example, positions 10 and
                                ' 30 give offsets 40 and 20.
                                If iIdoVap2_G <= 50 Then
                                    .Y1 = (50 - iIdoVap1_G)
                                    .Y2 = (50 - iIdoVap2_G)

                                    bIdouFlg = True
                                Else
                                    ' The ends straddle the peak, so the bar runs from the lower
                                    ' of the two ends (larger offset) up to the peak at 0. For
                                    ' example, 30 and 80 give offsets 20 and 30, so Y1 becomes 30.
                                    If (100 - iIdoVap2_G) > iIdoVap1_G Then
                                        .Y1 = (50 - iIdoVap1_G)
                                    Else
                                        .Y1 = (iIdoVap2_G - 50)
                                    End If

                                    .Y2 = 0

                                    bIdouFlg = False
                                End If

                            Else

                                ' Both ends are on the falling half. For example, positions 60 and
                                ' 90 give offsets 10 and 40.
                                If iIdoVap2_G >= 50 Then
                                    .Y2 = (iIdoVap1_G - 50)
                                    .Y1 = (iIdoVap2_G - 50)

                                    bIdouFlg = False
                                Else
                                    ' Start is on the falling half and end on the rising half, so
                                    ' the bar runs from the bottom (50) to the higher of the two
                                    ' end points.
                                    If iIdoVap2_G > (100 - iIdoVap1_G) Then
                                        .Y2 = (50 - iIdoVap2_G)
                                    Else
                                        .Y2 = (iIdoVap1_G - 50)
                                    End If

                                    .Y1 = 50
                                    bIdouFlg = True

                                End If
                            End If

                            ' The distance band spans Y 370 to 420.
                            .Y1 += 370
                            .Y2 += 370

                        Else   '//移動平均開始距離1km区間内と移動平均終了距離1km区間内が異なっている場合

                            ' The block changed between start and end. A rising start draws the
                            ' full height, and so does a falling start with a falling end.
                            If iIdoVap1_G < 50 Then

                                .Y1 = 50
                                .Y2 = 0

                            Else

                                If iIdoVap2_G >= 50 Then
                                    .Y1 = 50
                                    .Y2 = 0

                                    bIdouFlg = False
                                Else
                                    ' Falling start and rising end across blocks: bar from the
                                    ' bottom to the higher of the two end points, as in the
                                    ' same-block case.
                                    If iIdoVap2_G > (100 - iIdoVap1_G) Then
                                        .Y2 = (50 - iIdoVap2_G)
                                    Else
                                        .Y2 = (iIdoVap1_G - 50)
                                    End If

                                    .Y1 = 50
                                    bIdouFlg = True
                                End If
                            End If

                            .Y1 += 370
                            .Y2 += 370

                        End If

                        '0.1.14：Y2,Y1バグ対応
                        If Not (j = ilbVpos) Or Not (ilbVpos = 0) Then

                            ' While rising, Y1 moves to the previous column's Y2 (RpmMini) if that
                            ' lies lower. While falling, Y2 moves to the previous Y1 (RpmMax) if
                            ' that lies higher. This keeps the zigzag unbroken.
                            If bIdouFlg And RpmMini > .Y1 Then
                                .Y1 = RpmMini
                            ElseIf Not bIdouFlg And RpmMax < .Y2 Then
                                .Y2 = RpmMax
                            End If
                        End If

                        ' Remember this bar's ends for joining the next column.
                        RpmMax = CLng(.Y1)
                        RpmMini = CLng(.Y2)

                        If .Y1 = .Y2 Then
                            .Y2 += 1
                        End If

                        ' This draws the distance bar with the DarkRed pen set above. The Blue pen
                        ' set next applies to the lEng bar.
                        .Draw = DrawSettings.doLine
                        .PenColor = System.Drawing.Color.Blue

                        ' ●データの中に、20より大きい値が入っている(2)
                        If Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) > 50 Then
                            ' lEng Y is 480 minus value/100, capped at Y 430 above 50 pixels. For
                            ' example, 2500 gives Y 455. Fix truncates, and unlike speed there is
                            ' no rounding step.
                            .Y1 = 430
                        Else
                            .Y1 = 480 - Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100)
                        End If

                        If Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) > 50 Then
                            .Y2 = 430
                        Else
                            .Y2 = 480 - Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100)
                        End If

                        '0.1.14：Y2,Y1バグ対応
                        If Not (j = ilbVpos) Or Not (ilbVpos = 0) Then
                            ' Joined to the previous lEng bar the same way as the speed bar.
                            If EngMin > .Y2 Then
                                .Y2 = EngMin
                            End If

                            If EngMax < .Y1 Then
                                .Y1 = EngMax
                            End If
                        End If

                        ' Remember this bar's ends for joining the next column.
                        EngMin = CLng(.Y1)
                        EngMax = CLng(.Y2)

                        If .Y1 = .Y2 Then
                            .Y2 += 1
                        End If

                        .Draw = DrawSettings.doLine
                    Else
                        CLS99999.FncDLLErr(RetDelphiCall)
                    End If

                Next

                ' The second loop rescans columns 0..GintWith, advancing dtStart in real time to
                ' find the column that holds the maximum-speed time.
                For j = 0 To GintWith
                    .X1 = GintStartX + j

                    ' In the four-minute view each second takes two columns: the even column holds
                    ' the first half-second and the odd column the second. dtStart advances only
                    ' after the odd column.
                    If ChkTimeSelect3_Degi.Checked = True Then

                        If j Mod 2 = 0 Then
                            '最高速発生時刻に5秒データがない場合
                            If Not bMarkLen05 And bMaxDspFlg And dtStart = dtMarkTime Then
                                ' ひし形マークの作成判断
                                If DSPEED > 140 Then
                                    ' The marker tip sits at the maximum, capped at Y 65 for
                                    ' DSPEED above 140, the same cap as the speed bar.
                                    .Y1 = 65
                                Else
                                    .Y1 = 345 - (DSPEED * 2)
                                End If

                                .PenColor = System.Drawing.Color.Blue
                                .BrushColor = System.Drawing.Color.Blue

                                .BrushStyle = BrushStyleSettings.bsSolid
                                ' Triangle with its tip at (X1,Y1) and a 10 px base 7 px above, so
                                ' it points down onto the value.
                                .Polygon = (.X1 - 5) & " " & (.Y1 - 7) & "," & .X1 & " " & .Y1 & "," & (.X1 + 5) & " " & (.Y1 - 7)
                            End If

                            MaxPointEND = False

                            ' Label data is taken only when the maximum is in the window and lands
                            ' exactly on this second with no half-second part.
                            If Not bMaxSpeedLen05 And bMaxSpeedMaxHassei05 And dtStart = MaxSpeedMaxTime Then
                                MaxPointEND = True
                                MaxSpeed = CInt(MaxSpeed05 / 10)
                                Idoukyori = MaxDist
                                MaxSpeedTime = MaxSpeedMaxTime
                            End If

                            If MaxPointEND = True Then
                                ' The label is offset 15 px from the column, toward the graph's
                                ' inside.
                                If j > iTokuStartPos Then
                                    .X1 = .X1 - 15
                                Else
                                    .X1 = .X1 + 15
                                End If

                                ' The label baseline is 20 px above the point, or at Y 45 when the
                                ' speed is capped.
                                If MaxSpeed > 140 Then
                                    .Y1 = 45
                                Else
                                    .Y1 = 345 - (MaxSpeed * 2) - 20
                                End If

                                .FontSize = 10

                                ' The first label's 200×10 box is stored here. Every later label's
                                ' box is compared with it.
                                If iTtenGrafuXMax = 0 And iTtenGrafuYMax = 0 And iTtenGrafuXMin = 0 And iTtenGrafuYMin = 0 Then

                                    If j > iTokuStartPos Then
                                        .TextAlign = DrawTextAlignSettings.tadRight

                                        iTtenGrafuXMax = CInt(.X1 - 200)
                                        iTtenGrafuYMax = CInt(.Y1)

                                        iTtenGrafuXMin = CInt(.X1)
                                        iTtenGrafuYMin = CInt(.Y1 + 10)
                                    Else
                                        .TextAlign = DrawTextAlignSettings.tadLeft

                                        iTtenGrafuXMax = CInt(.X1)
                                        iTtenGrafuYMax = CInt(.Y1)

                                        iTtenGrafuXMin = CInt(.X1 + 200)
                                        iTtenGrafuYMin = CInt(.Y1 + 10)
                                    End If
                                Else
                                    If j > iTokuStartPos Then
                                        .TextAlign = DrawTextAlignSettings.tadRight

                                        TtenGrafuXMax = CInt(.X1 - 200)
                                        TtenGrafuYMax = CInt(.Y1)

                                        TtenGrafuXMin = CInt(.X1)
                                        TtenGrafuYMin = CInt(.Y1 + 10)
                                    Else
                                        .TextAlign = DrawTextAlignSettings.tadLeft

                                        TtenGrafuXMax = CInt(.X1)
                                        TtenGrafuYMax = CInt(.Y1)

                                        TtenGrafuXMin = CInt(.X1 + 200)
                                        TtenGrafuYMin = CInt(.Y1 + 10)
                                    End If

                                    ' Rectangle overlap test, X first and then Y. On overlap this
                                    ' label is lifted 10 px above the first one and i_Ten is set.
                                    If iTtenGrafuXMax <= TtenGrafuXMin And iTtenGrafuXMin >= TtenGrafuXMax Then
                                        If iTtenGrafuYMax <= TtenGrafuYMin And iTtenGrafuYMin >= TtenGrafuYMax Then
                                            .Y1 = iTtenGrafuYMax - 10
                                            i_Ten = True
                                        End If
                                    End If
                                End If

                                .FontUnderline = True

                                ' AryMoji is filled by SubOtherMuteSet at the top of the method.
                                ' Entries 1 and 2 wrap the speed shown with one decimal, and entry
                                ' 3 is the Format pattern for the time.
                                .TextOut = AryMoji(1) & Format(MaxSpeedInfo.lMaxSpeed / 10, "##0.0") & AryMoji(2) & Format(MaxSpeedTime, AryMoji(3))

                                .PenColor = System.Drawing.Color.Black
                                ' The leader line runs from the label's X back to the column
                                ' itself.
                                .X2 = .X1
                                .X1 = GintStartX + j

                                ' Capping at 140 keeps the line start inside the speed band,
                                ' matching the Y 65 cap used for the bars.
                                If MaxSpeed > 140 Then
                                    MaxSpeed = 140
                                End If

                                .Y1 = 345 - (MaxSpeed * 2)                             ' 最高速マーク表示位置

                                ' The line ends 10 px above the point, or at the first label's
                                ' baseline when the labels overlap.
                                If i_Ten = False Then                                   ' 最高速日時表示位置
                                    .Y2 = 345 - (MaxSpeed * 2) - 10
                                Else
                                    .Y2 = iTtenGrafuYMax
                                End If

                                .Draw = DrawSettings.doLine
                            End If

                        Else
                            '最高速発生時刻に5秒データがある場合
                            If bMarkLen05 And bMaxDspFlg And dtStart = dtMarkTime Then
                                ' ひし形マークの作成判断
                                If DSPEED > 140 Then
                                    .Y1 = 65
                                Else
                                    .Y1 = 345 - (DSPEED * 2)
                                End If

                                .PenColor = System.Drawing.Color.Blue
                                .BrushColor = System.Drawing.Color.Blue

                                .BrushStyle = BrushStyleSettings.bsSolid
                                .Polygon = (.X1 - 5) & " " & (.Y1 - 7) & "," & .X1 & " " & .Y1 & "," & (.X1 + 5) & " " & (.Y1 - 7)
                            End If

                            MaxPointEND = False

                            ' Same check as for the even column, for a maximum that falls on the
                            ' half-second.
                            If bMaxSpeedLen05 And bMaxSpeedMaxHassei05 And dtStart = MaxSpeedMaxTime Then
                                MaxPointEND = True
                                MaxSpeed = CInt(MaxSpeed05 / 10)
                                Idoukyori = MaxDist
                                MaxSpeedTime = MaxSpeedMaxTime
                            End If

                            If MaxPointEND = True Then
                                If j > iTokuStartPos Then
                                    .X1 = .X1 - 15
                                Else
                                    .X1 = .X1 + 15
                                End If

                                If MaxSpeed > 140 Then
                                    .Y1 = 45
                                Else
                                    .Y1 = 345 - (MaxSpeed * 2) - 20
                                End If

                                .FontSize = 10

                                If iTtenGrafuXMax = 0 And iTtenGrafuYMax = 0 And iTtenGrafuXMin = 0 And iTtenGrafuYMin = 0 Then

                                    If j > iTokuStartPos Then
                                        .TextAlign = DrawTextAlignSettings.tadRight

                                        iTtenGrafuXMax = CInt(.X1 - 200)
                                        iTtenGrafuYMax = CInt(.Y1)

                                        iTtenGrafuXMin = CInt(.X1)
                                        iTtenGrafuYMin = CInt(.Y1 + 10)
                                    Else
                                        .TextAlign = DrawTextAlignSettings.tadLeft

                                        iTtenGrafuXMax = CInt(.X1)
                                        iTtenGrafuYMax = CInt(.Y1)

                                        iTtenGrafuXMin = CInt(.X1 + 200)
                                        iTtenGrafuYMin = CInt(.Y1 + 10)
                                    End If
                                Else
                                    If j > iTokuStartPos Then
                                        .TextAlign = DrawTextAlignSettings.tadRight

                                        TtenGrafuXMax = CInt(.X1 - 200)
                                        TtenGrafuYMax = CInt(.Y1)

                                        TtenGrafuXMin = CInt(.X1)
                                        TtenGrafuYMin = CInt(.Y1 + 10)
                                    Else
                                        .TextAlign = DrawTextAlignSettings.tadLeft

                                        TtenGrafuXMax = CInt(.X1)
                                        TtenGrafuYMax = CInt(.Y1)

                                        TtenGrafuXMin = CInt(.X1 + 200)
                                        TtenGrafuYMin = CInt(.Y1 + 10)
                                    End If

                                    If iTtenGrafuXMax <= TtenGrafuXMin And iTtenGrafuXMin >= TtenGrafuXMax Then
                                        If iTtenGrafuYMax <= TtenGrafuYMin And iTtenGrafuYMin >= TtenGrafuYMax Then
                                            .Y1 = iTtenGrafuYMax - 10
                                            i_Ten = True
                                        End If
                                    End If
                                End If

                                .FontUnderline = True

                                .TextOut = AryMoji(1) & Format(MaxSpeedInfo.lMaxSpeed / 10, "##0.0") & AryMoji(2) & Format(MaxSpeedTime, AryMoji(3))

                                .PenColor = System.Drawing.Color.Black
                                .X2 = .X1
                                .X1 = GintStartX + j

                                If MaxSpeed > 140 Then
                                    MaxSpeed = 140
                                End If

                                .Y1 = 345 - (MaxSpeed * 2)                             ' 最高速マーク表示位置

                                If i_Ten = False Then                                   ' 最高速日時表示位置
                                    .Y2 = 345 - (MaxSpeed * 2) - 10
                                Else
                                    .Y2 = iTtenGrafuYMax
                                End If

                                .Draw = DrawSettings.doLine
                            End If

                            ' Both half-columns of a second share one dtStart value, which
                            ' advances after the second half.
                            dtStart = DateAdd(DateInterval.Second, iGrafWith, dtStart)

                        End If
                    Else

                        ' Each column covers iGrafWith seconds inclusive. In the day view column 0
                        ' is 00:00:00 to 00:02:59, so a maximum at 06:31:10 (23470 s) lands in
                        ' column 130.
                        dtEnd = DateAdd(DateInterval.Second, iGrafWith - 1, dtStart)

                        ' In the day and eight-hour views the marker goes in whichever column's
                        ' time span contains the maximum.
                        If bMaxDspFlg And dtStart <= dtMarkTime And dtEnd >= dtMarkTime Then
                            ' ひし形マークの作成判断
                            If DSPEED > 140 Then
                                .Y1 = 65
                            Else
                                .Y1 = 345 - (DSPEED * 2)
                            End If

                            .PenColor = System.Drawing.Color.Blue
                            .BrushColor = System.Drawing.Color.Blue

                            .BrushStyle = BrushStyleSettings.bsSolid
                            .Polygon = (.X1 - 5) & " " & (.Y1 - 7) & "," & .X1 & " " & .Y1 & "," & (.X1 + 5) & " " & (.Y1 - 7)
                        End If

                        MaxPointEND = False

                        ' The same span test places the label, again requiring a positive maximum.
                        If bMaxSpeedMaxHassei05 And dtStart <= MaxSpeedMaxTime And dtEnd >= MaxSpeedMaxTime And MaxSpeed05 > 0 Then
                            MaxPointEND = True
                            MaxSpeed = CInt(MaxSpeed05 / 10)
                            Idoukyori = MaxDist
                            MaxSpeedTime = MaxSpeedMaxTime
                        End If

                        If MaxPointEND = True Then
                            ' In these views the overlap flag is cleared for each label drawn.
                            i_Ten = False

                            If j > iTokuStartPos Then
                                .X1 = .X1 - 15
                            Else
                                .X1 = .X1 + 15
                            End If

                            If MaxSpeed > 140 Then
                                .Y1 = 45
                            Else
                                .Y1 = 345 - (MaxSpeed * 2) - 20
                            End If

                            .FontSize = 10

                            ' Same first-label bookkeeping as in the four-minute view.
                            If iTtenGrafuXMax = 0 And iTtenGrafuYMax = 0 And iTtenGrafuXMin = 0 And iTtenGrafuYMin = 0 Then

                                If j > iTokuStartPos Then
                                    .TextAlign = DrawTextAlignSettings.tadRight

                                    iTtenGrafuXMax = CInt(.X1 - 200)
                                    iTtenGrafuYMax = CInt(.Y1)

                                    iTtenGrafuXMin = CInt(.X1)
                                    iTtenGrafuYMin = CInt(.Y1 + 10)
                                Else
                                    .TextAlign = DrawTextAlignSettings.tadLeft

                                    iTtenGrafuXMax = CInt(.X1)
                                    iTtenGrafuYMax = CInt(.Y1)

                                    iTtenGrafuXMin = CInt(.X1 + 200)
                                    iTtenGrafuYMin = CInt(.Y1 + 10)
                                End If
                            Else
                                If j > iTokuStartPos Then
                                    .TextAlign = DrawTextAlignSettings.tadRight

                                    TtenGrafuXMax = CInt(.X1 - 200)
                                    TtenGrafuYMax = CInt(.Y1)

                                    TtenGrafuXMin = CInt(.X1)
                                    TtenGrafuYMin = CInt(.Y1 + 10)
                                Else
                                    .TextAlign = DrawTextAlignSettings.tadLeft

                                    TtenGrafuXMax = CInt(.X1)
                                    TtenGrafuYMax = CInt(.Y1)

                                    TtenGrafuXMin = CInt(.X1 + 200)
                                    TtenGrafuYMin = CInt(.Y1 + 10)
                                End If

                                If iTtenGrafuXMax <= TtenGrafuXMin And iTtenGrafuXMin >= TtenGrafuXMax Then
                                    If iTtenGrafuYMax <= TtenGrafuYMin And iTtenGrafuYMin >= TtenGrafuYMax Then
                                        .Y1 = iTtenGrafuYMax - 10
                                        i_Ten = True
                                    End If
                                End If
                            End If

                            .FontUnderline = True

                            ' Label text is built the same way as in the four-minute view.
                            .TextOut = AryMoji(1) & Format(MaxSpeedInfo.lMaxSpeed / 10, "##0.0") & AryMoji(2) & Format(MaxSpeedTime, AryMoji(3))

                            .PenColor = System.Drawing.Color.Black
                            ' The leader line runs from the label X back to the column.
                            .X2 = .X1
                            .X1 = GintStartX + j

                            If MaxSpeed > 140 Then
                                MaxSpeed = 140
                            End If

                            ' The line ends 10 px above the point, or at the first label's
                            ' baseline on overlap.
                            If i_Ten = False Then                                   ' 最高速日時表示位置
                                .Y2 = 345 - (MaxSpeed * 2) - 10
                            Else
                                .Y2 = iTtenGrafuYMax
                            End If

                            ' The line starts at the capped maximum point.
                            .Y1 = 345 - (MaxSpeed * 2)                             ' 最高速マーク表示位置

                            .Draw = DrawSettings.doLine
                        End If

                        ' Move to the next column's time span.
                        dtStart = DateAdd(DateInterval.Second, iGrafWith, dtStart)
                    End If

                Next

                '停車時間マーク作成
                wDate08Start = CDate("1970/01/01 00:00:00")
                ' Stop marks sit on the zero-speed baseline.
                iStopMarkTop = 345

                ' The loop runs to Length - 2, so the last entry of dtStopTimeList is not marked,
                ' and a list with fewer than two entries draws no marks.
                For i = 0 To CLS99999.dtStopTimeList.Length - 2
                    ' lEndTime is the stop's end time in epoch seconds.
                    lStart08_s = wDate08Start.AddSeconds(CLS99999.dtStopTimeList(i).lEndTime)
                    ' The range is half-open, so a stop ending exactly at the window end is not
                    ' marked.
                    If dtKikanStart <= lStart08_s And dtKikanEnd > lStart08_s Then

                        If ChkTimeSelect3_Degi.Checked = True Then
                            ' X is 80 plus the offset in columns: two per second plus
                            ' lEndTime05sec in the four-minute view, one per minute in the
                            ' eight-hour view, and one per three minutes in the day view. Day-view
                            ' example: a stop ending at 09:00 gives 540/3 = 180, so X = 260.
                            lStart = CInt(80 + DateDiff(DateInterval.Second, dtKikanStart, lStart08_s) * 2 + CLS99999.dtStopTimeList(i).lEndTime05sec)
                        ElseIf ChkTimeSelect2_Degi.Checked = True Then
                            lStart = CInt(80 + DateDiff(DateInterval.Minute, dtKikanStart, lStart08_s))
                        Else
                            lStart = CInt(80 + DateDiff(DateInterval.Minute, dtKikanStart, lStart08_s) / 3)
                        End If

                        ' Triangle with its tip on the baseline and a base 7 px below, pointing
                        ' up. It uses whatever pen and brush were last set.
                        .Polygon = lStart & " " & iStopMarkTop & "," & (lStart - 5) & " " & (iStopMarkTop + 7) & "," & (lStart + 5) & " " & (iStopMarkTop + 7)

                    End If
                Next

                ' Called only after all bars and marks are drawn. It is skipped when a read error
                ' makes the method return early.
                Call SubDegiGrafuKijyunLine()

            End With

        Catch ex As Exception
            ' Err.Description carries the message of the exception just caught.
            Call CLS99999.FncRebootErrMsg("DigiV00200F.SubDegiGrafuMaxPoint", Err.Description, "")

        End Try

    End Sub

End Class
