' Draws one page of a chart on the form's VSPrinter: for each time slot from 0 through 480 it
' reads one record and strokes a dark red band for lSpd_Max/lSpd_Min, a dark red trace of
' lStartDistance/lEndDistance that bounces inside a 750-unit lane, and a blue band for
' lEng_Max/lEng_Min. pTimeType 24 means 180-second slots over a day, 8 means 60-second slots over
' eight hours, and any other value means half-second slots over four minutes. Each branch turns
' the recording's start and end times into a slot range, calls DTSA_GetExpandDataInfo, then reads
' each slot with DTSA_ExpandDataRead into CLS99999.grEXPDATREAD_TBL. strUpDown, intYkyoriStart and
' TotalDistance are declared outside this method, so the distance trace and its total carry over
' from one call to the next.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class DigiV99999

    ''' <summary>
    ''' printStartPageDate fixes the page's first instant: the day view uses only its date, the
    ''' eight-hour view also its hour, and the four-minute view its hour and minute. Ipage is read
    ''' only by the extra trailing slot of the four-minute view. pTimeType is an Object compared
    ''' late-bound under Option Strict Off, so any value other than 24 or 8 falls through to the
    ''' four-minute branch.
    ''' </summary>
    Private Sub SubDegiGrafuMaxPoint_NEW(ByVal objForm As DigiV00106F, ByVal printStartPageDate As DateTime, ByVal Ipage As Integer, Optional ByVal pTimeType As Object = 24)

        Dim sDate As DateTime '開始
        Dim dtStart As DateTime
        Dim dtEnd As DateTime
        Dim dtSelectDay As DateTime

        Dim Index_sDate As Long  '開始日付
        Dim Index_Time As Long  '開始時刻

        Dim leftX As Integer '左　「Ｘ」値
        Dim Spd_Max As Integer '速度（Ｙ値）
        Dim Spd_Min As Integer '速度（Ｙ値）
        Dim cnt As Integer
        Dim cntMax As Integer '　最大　「データ」数
        Dim cntNo As Integer '日付によるX方向の「加算」 値
        ' First slot drawn and one past the last slot drawn, both kept within 0..481 so the loops
        ' end at slot 480 at most.
        Dim imSta As Integer
        Dim imEnd As Integer

        Dim Eng_Max As Integer '空気圧（Ｙ値）
        Dim Eng_Min As Integer '空気圧（Ｙ値）
        Dim leftXEng As Integer '空気圧　「Ｘ」値

        Dim leftXKyori As Integer
        Dim pHOLD_Kyori As Integer

        ' These hold scaled lStartDistance/lEndDistance values in lane units, not times.
        Dim lngChgStartTime As Integer
        Dim lngChgEndTime As Integer
        ' Last nonzero distance seen; once bolstartFlg is set it replaces zero start or end
        ' distances.
        Dim lngChgInitTime As Long
        ' Holds the scaled distance change of the current slot, which is the length of that slot's
        ' stroke in the lane.
        Dim lngGraphIsTrasitionFlg As Integer
        Dim pHOLD_Spd_Max As Integer
        Dim pHOLD_Spd_Min As Integer
        Dim pHOLD_Eng_Max As Integer
        Dim pHOLD_Eng_Min As Integer
        Dim intYkyoriNow As Integer
        Dim bolstartFlg As Boolean

        Dim lngSttTime As Long
        Dim longHOLD_t_Y As Long
        Dim longLNOW_Y As Long
        ' Overshoot past the lane's top or bottom edge, carried into the next slot's movement.
        Dim lngZeroTime As Integer

        Dim intLStartPoint As Integer
        Dim iRetCD As Integer
        Dim lngDataCnt As Integer

        Dim i As Integer
        Dim lngPixelX As Integer
        Dim CX_HOLD As Integer
        ' Seconds since midnight of the recording start or end, used to place the first and last
        ' slot.
        Dim CX As Integer
        Dim pc As Boolean

        ' Index units per day-view slot. The index counts two units per second, as the hour
        ' offsets added in the other branches show, so 360 units is 180 seconds; the eight-hour
        ' view uses a third of this, 120 units per 60-second slot.
        CX_HOLD = 360
        ' Left X origin of the plot; slot i is drawn at intLStartPoint + cntNo * i in every view.
        intLStartPoint = gckBuzzerHzMid_Min
        cnt = gcTriasStartEnd '左中右　速度領域
        ' Horizontal step between slot columns; CInt rounds the quotient to the nearest integer,
        ' with halves going to the even value.
        cntNo = CInt(cnt / 20)
        lngPixelX = 0
        Spd_Max = 0
        Spd_Min = 0
        cntMax = 0
        imSta = 0
        imEnd = 0

        bolstartFlg = False
        lngChgInitTime = 0
        ' This and the later Format results are strings turned into DateTime by the implicit
        ' conversion that Option Strict Off allows, so they are parsed with the current culture's
        ' date settings.
        sDate = "1970/01/01 00:00:00"

        longHOLD_t_Y = 14150
        longLNOW_Y = 14150

        leftX = intLStartPoint
        ' Y that an lSpd value of 0 maps to; it is compared against only when the first slot's
        ' read returns no data, because a successful first read replaces it.
        pHOLD_Spd_Max = 13700
        pHOLD_Spd_Min = 13700
        leftXKyori = intLStartPoint
        ' The distance lane spans Y 14100 (top) to 14850 (bottom); the joined traces of the
        ' eight-hour and four-minute views start from the lane's bottom at the plot's left origin.
        pHOLD_Kyori = 14850
        leftXEng = intLStartPoint
        ' Y that an lEng value of 0 maps to, used as the previous band when the first slot has no
        ' data.
        pHOLD_Eng_Max = 15800
        pHOLD_Eng_Min = 15800
        pc = True

        Try
            '---------------------------------------------------------------------------------------------------
            '始まり時刻を求めます
            '---------------------------------------------------------------------------------------------------
            If pTimeType = 24 Then

                ' Format cuts the page date back to midnight; in this view only the date of
                ' printStartPageDate matters.
                dtSelectDay = Format(printStartPageDate, "yyyy/MM/dd 00:00:00")
                ' A page day after the recording's start day begins at slot 0. On the start day
                ' the first slot is the start time in seconds divided by 180; for example,
                ' 06:30:00 is 23400 s, which gives slot 130.
                If dtSelectDay.Date > CLS99999.gdtBasic(0).RecStart.Date Then
                    imSta = 0
                Else '等しい場合

                    CX = CLS99999.gdtBasic(0).RecStart.Hour * 60 * 60
                    CX = CX + CLS99999.gdtBasic(0).RecStart.Minute * 60
                    CX = CX + CLS99999.gdtBasic(0).RecStart.Second
                    imSta = CX \ 180
                End If

                '終わり時刻を求めます
                If dtSelectDay.Date < CLS99999.gdtBasic(0).RecEnd.Date Then
                    ' The recording runs past this day, so the end is set past the last slot. The
                    ' loop stops at imEnd - 1, the page's right edge.
                    imEnd = 481
                Else
                    ' On the recording's last day the end is the end time in seconds divided by
                    ' 180, rounded up. For example, 12:01:30 is 43290 s, and 43290 \ 180 = 240
                    ' with 90 left over, so imEnd is 241 and slot 240 is the last one drawn. An
                    ' end exactly at midnight gives 0, and the loop then draws nothing.
                    CX = CLS99999.gdtBasic(0).RecEnd.Hour * 60 * 60
                    CX = CX + CLS99999.gdtBasic(0).RecEnd.Minute * 60
                    CX = CX + CLS99999.gdtBasic(0).RecEnd.Second

                    imEnd = CX \ 180

                    If CX Mod 180 <> 0 Then
                        imEnd = imEnd + 1
                    End If
                    If (imEnd = 0) And Not ((CLS99999.gdtBasic(0).RecEnd.Hour = 0) And (CLS99999.gdtBasic(0).RecEnd.Minute = 0) And (CLS99999.gdtBasic(0).RecEnd.Second = 0)) Then
                        imEnd = 481
                    End If
                End If

                ' Capping both bounds at 481 keeps the loop at or below slot 480; an imSta of 481
                ' leaves the loop empty.
                If imSta > 480 Then
                    imSta = 481
                End If
                If imEnd > 480 Then
                    imEnd = 481
                End If

                ' Must run before the reads below. A nonzero result is passed to FncDLLErr, and
                ' drawing goes on whatever that call returns.
                iRetCD = DTSA_GetExpandDataInfo(CLS99999.grEXPDATAINFO_TIME_TBL, CLS99999.grEXPDATAINFO_NAME_TBL, CLS99999.grEXPDATAINFO_RUN_TBL)
                If iRetCD <> 0 Then
                    CLS99999.FncDLLErr(iRetCD)
                End If

                ' Midnight of the recording start day; day counts for the index are measured from
                ' it.
                dtStart = Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd 00:00:00")
                ' Index of the page day's first record is the number of whole days since the
                ' recording's start day times 172800 units (86400 seconds at two units each). For
                ' example, the third day of a recording starts at 2 * 172800 = 345600.
                Index_sDate = DateDiff(DateInterval.Day, dtStart, dtSelectDay) * 172800

                '-----------------------------------------------------------------------------
                With objForm.VSPrinter
                    ' Stroke width for every line drawn on this page.
                    .PenWidth = 15
                    For i = imSta To imEnd - 1
                        ' Columns are spaced cntNo apart whether or not a slot has data, so slots
                        ' without data leave empty columns.
                        lngPixelX = intLStartPoint + cntNo * i 'データ表示位置計算

                        '=========================================================================
                        Index_Time = Index_sDate + i * CX_HOLD

                        '選択年月日の最初のデータを読込む
                        iRetCD = DTSA_ExpandDataRead(CInt(Index_Time), 360, CLS99999.grEXPDATREAD_TBL)
                        ' A result of 0 means grEXPDATREAD_TBL now holds this slot's record, read
                        ' over 360 index units (the whole 180-second slot). If the index ever
                        ' exceeded Integer range, CInt would throw and the Catch below would end
                        ' the page.
                        If iRetCD = 0 Then
                            .PenColor = Color.DarkRed

                            '右車速
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 10) > 140 Then
                                ' Values whose tenth exceeds 140 are pinned at Y 9500. Below that
                                ' the mapping meets the cap without a jump, since 1400 gives 13700
                                ' - 280 * 15 = 9500.
                                Spd_Max = 9500
                            Else
                                ' Each 5 units of lSpd moves the Y up by 15 (a smaller Y is higher
                                ' on the page), and a remainder of 3 or 4 rounds up to the next
                                ' step. For example, 523 gives Fix(104.6) = 104 and 13700 - 1560 =
                                ' 12140, then 12125 because 523 Mod 5 = 3.
                                Spd_Max = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Max Mod 5 > 2 Then
                                    Spd_Max = Spd_Max - 15
                                End If
                            End If
                            '===
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 10) > 140 Then
                                Spd_Min = 9500
                            Else
                                Spd_Min = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Min Mod 5 > 2 Then
                                    Spd_Min = Spd_Min - 15
                                End If
                            End If
                            ' Equal ends would give a zero-length stroke, so the maximum end is
                            ' lifted by 15 to leave a visible mark.
                            If Spd_Max = Spd_Min Then
                                Spd_Max = Spd_Max - 15
                            End If

                            ' Joins this band to the previous one, where a smaller Y is higher. If
                            ' pHOLD_Spd_Min < Spd_Max, the previous band lies wholly above this
                            ' one, so the stroke runs from the previous bottom down to this
                            ' bottom. If pHOLD_Spd_Max > Spd_Min, the previous band lies wholly
                            ' below, so the stroke runs from this top to the previous top.
                            ' Overlapping bands draw only this band. The first slot has nothing to
                            ' join.
                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Min < Spd_Max Then
                                .DrawLine(lngPixelX, pHOLD_Spd_Min, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Max > Spd_Min Then
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, pHOLD_Spd_Max)
                            Else
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            End If

                            ' These are saved only after a successful read, so a slot with no data
                            ' is skipped and the next band joins onto the last one drawn.
                            leftX = lngPixelX
                            pHOLD_Spd_Min = Spd_Min
                            pHOLD_Spd_Max = Spd_Max

                            '----------------------------------------------------------------
                            .PenColor = Color.DarkRed

                            ' strUpDown and intYkyoriStart live outside this method. The first
                            ' time through they start an upward trace at the bottom of the
                            ' distance lane; later calls continue from where the previous call
                            ' stopped.
                            If strUpDown = "" Then
                                strUpDown = "U"
                                intYkyoriStart = 14850
                            End If

                            .PenColor = Color.DarkRed

                            ' Until a record with a nonzero lStartDistance arrives, distances are
                            ' used as read. After that, a zero start or end is overwritten in the
                            ' shared record with the last nonzero distance (lngChgInitTime), so a
                            ' zero reading leaves the trace where it was instead of moving it.
                            If bolstartFlg = True Then

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lStartDistance = lngChgInitTime
                                End If
                                lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lStartDistance '前程値と保存する

                                If CLS99999.grEXPDATREAD_TBL.lEndDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lEndDistance = lngChgInitTime
                                Else
                                    lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lEndDistance '前程値と保存する
                                End If
                            Else

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance <> 0 Then
                                    bolstartFlg = True
                                End If
                            End If

                            ' Both distances are scaled by 1.5 and rounded to Integer, so 500
                            ' distance units equal the 750-unit lane height. For example, 1200 to
                            ' 1240 gives 1800 and 1860, a change of 60.
                            lngChgStartTime = CInt(CLS99999.grEXPDATREAD_TBL.lStartDistance * 10 * 0.15)
                            lngChgEndTime = CInt(CLS99999.grEXPDATREAD_TBL.lEndDistance * 10 * 0.15)

                            'Y2:ピクセルに変換　縦軸
                            lngGraphIsTrasitionFlg = lngChgEndTime - lngChgStartTime
                            ' TotalDistance accumulates the scaled change of every drawn slot
                            ' across the page and across calls.
                            TotalDistance = TotalDistance + lngGraphIsTrasitionFlg

                            ' Moving up (U) subtracts the change plus any overshoot carried from
                            ' the last slot. Passing the top at 14100 clamps the point there and
                            ' keeps the excess in lngZeroTime. For example, from 14200 a change of
                            ' 150 reaches 14050, so the point stops at 14100 with 50 carried.
                            If strUpDown = "U" Then
                                intYkyoriNow = intYkyoriStart - lngGraphIsTrasitionFlg - lngZeroTime
                                lngZeroTime = 0
                                If intYkyoriNow < 14100 Then
                                    lngZeroTime = 14100 - intYkyoriNow
                                    intYkyoriNow = 14100
                                End If
                            Else
                                ' Moving down mirrors this against the bottom edge at 14850. For
                                ' example, from 14800 a change of 80 reaches 14880, so the point
                                ' stops at 14850 with 30 carried.
                                intYkyoriNow = intYkyoriStart + lngGraphIsTrasitionFlg + lngZeroTime
                                lngZeroTime = 0
                                If intYkyoriNow > 14850 Then
                                    lngZeroTime = intYkyoriNow - 14850
                                    intYkyoriNow = 14850
                                End If
                            End If

                            ' When the distance did not change but an overshoot is parked at the
                            ' top or bottom edge, that overshoot is drawn back into the lane from
                            ' the edge, so the carried amount still shows on the page.
                            If lngGraphIsTrasitionFlg = 0 Then
                                If lngZeroTime <> 0 Then
                                    If intYkyoriNow = 14100 Then
                                        intYkyoriNow = 14100 + lngZeroTime
                                        .DrawLine(lngPixelX, 14100, lngPixelX, intYkyoriNow)
                                    End If
                                    If intYkyoriNow = 14850 Then
                                        intYkyoriNow = 14850 - lngZeroTime
                                        .DrawLine(lngPixelX, 14850, lngPixelX, intYkyoriNow)
                                    End If
                                End If
                            End If

                            'ゼロ地点を越えた場合
                            Do While lngZeroTime > 750
                                ' An overshoot longer than the 750-unit lane is reduced by whole
                                ' lane heights while it stays above 750; for example, 1600 becomes
                                ' 850 and then 100.
                                lngZeroTime = lngZeroTime - 750
                            Loop

                            ' A zero-length stroke would not show, so the start is nudged up by
                            ' one.
                            If intYkyoriStart = intYkyoriNow Then
                                intYkyoriStart = intYkyoriStart - 1
                            End If

                            ' Draws this slot's movement as a vertical stroke in the slot's own
                            ' column.
                            .DrawLine(lngPixelX, intYkyoriStart, lngPixelX, intYkyoriNow)

                            ' The end point becomes the next slot's start, both within this call
                            ' and, through the outside field, in the next call.
                            intYkyoriStart = intYkyoriNow

                            ' The direction for the next slot comes from the end distance itself.
                            ' The upper half of each 1000 units (Mod 1000 of 500 or more) moves
                            ' down and the lower half moves up, so each 1000 units make one full
                            ' up-and-down sweep of the lane. For example, 1740 gives 740, which
                            ' means D.
                            If CLS99999.grEXPDATREAD_TBL.lEndDistance Mod 1000 >= 500 Then
                                strUpDown = "D"
                            Else
                                strUpDown = "U"
                            End If

                            '空気圧
                            .PenColor = Color.Blue

                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) > 50 Then
                                ' Values whose hundredth exceeds 50 are pinned at 15050. Otherwise
                                ' each 100 units lifts the Y by 15 from 15800: 3250 gives 32 and
                                ' 15800 - 480 = 15320, and 5099 gives 50 and 15050, which matches
                                ' the cap.
                                Eng_Max = 15050
                            Else
                                Eng_Max = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) * 15)
                            End If
                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) > 50 Then
                                Eng_Min = 15050
                            Else
                                Eng_Min = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) * 15)
                            End If
                            '空気圧
                            If Eng_Max = Eng_Min Then
                                ' Equal ends are spread by 1 so the stroke has length.
                                Eng_Max = Eng_Max - 1
                            End If

                            ' Uses the same joining rule as the lSpd band, applied to the lEng Y
                            ' values.
                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Min < Eng_Max Then
                                .DrawLine(lngPixelX, pHOLD_Eng_Min, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Max > Eng_Min Then
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, pHOLD_Eng_Max)
                            Else
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            End If

                            leftXEng = lngPixelX
                            pHOLD_Eng_Min = Eng_Min
                            pHOLD_Eng_Max = Eng_Max
                            '------------------------------------------------------------------
                        Else
                            '3501（データ無し）以外はエラー
                            If iRetCD <> 3501 Then
                                ' For errors other than 3501, FncDLLErr decides what happens:
                                ' False abandons the rest of the page, and anything else moves on
                                ' to the next slot.
                                If CLS99999.FncDLLErr(iRetCD) = False Then
                                    Exit Sub
                                End If
                            End If
                        End If
                        '============================================================================================
                    Next i

                End With

            ElseIf pTimeType = 8 Then
                ' Eight-hour view: 480 slots of 60 seconds cover 28800 seconds.
                dtSelectDay = Format(printStartPageDate, "yyyy/MM/dd 00:00:00")
                sDate = Format(printStartPageDate, "yyyy/MM/dd 00:00:00")
                lngSttTime = DateDiff(DateInterval.Minute, sDate, printStartPageDate) 'sDate からのインデックス

                ' Unlike the day view, this compares full date-times. A page starting after the
                ' recording start begins at slot 0. Otherwise the first slot is the start time's
                ' minute within its eight-hour block; for example, 09:15:40 is 33340 s, Mod 28800
                ' = 4540, and \ 60 = 75.
                If printStartPageDate > CLS99999.gdtBasic(0).RecStart Then
                    imSta = 0
                Else
                    CX = CLS99999.gdtBasic(0).RecStart.Hour * 60 * 60
                    CX = CX + CLS99999.gdtBasic(0).RecStart.Minute * 60
                    CX = CX + CLS99999.gdtBasic(0).RecStart.Second
                    imSta = CX Mod 28800
                    imSta = imSta \ 60
                End If

                ' The recording runs to or past this page's end, so the end is set past the last
                ' slot. This loop stops at imEnd - 1.
                If printStartPageDate.AddHours(8) <= CLS99999.gdtBasic(0).RecEnd Then
                    imEnd = 481
                Else

                    ' When the recording ends inside this page, the end is its minute within the
                    ' eight-hour block, rounded up for leftover seconds. For example, 13:20:10 is
                    ' 48010 s, Mod 28800 = 19210, \ 60 = 320, plus 1 for the 10 seconds, so slots
                    ' up to 320 are drawn.
                    CX = CLS99999.gdtBasic(0).RecEnd.Hour * 60 * 60
                    CX = CX + CLS99999.gdtBasic(0).RecEnd.Minute * 60
                    CX = CX + CLS99999.gdtBasic(0).RecEnd.Second
                    imEnd = CX Mod 28800
                    imEnd = imEnd \ 60

                    If CX Mod 60 <> 0 Then
                        imEnd = imEnd + 1
                    End If
                    If (imEnd = 0) And Not ((CLS99999.gdtBasic(0).RecEnd.Minute = 0) And (CLS99999.gdtBasic(0).RecEnd.Second = 0) And (CLS99999.gdtBasic(0).RecEnd.Hour Mod 8 = 0)) Then
                        imEnd = 481
                    End If
                End If

                If imSta > 480 Then
                    imSta = 481
                End If
                If imEnd > 480 Then
                    imEnd = 481
                End If

                iRetCD = DTSA_GetExpandDataInfo(CLS99999.grEXPDATAINFO_TIME_TBL, CLS99999.grEXPDATAINFO_NAME_TBL, CLS99999.grEXPDATAINFO_RUN_TBL)
                If iRetCD <> 0 Then
                    CLS99999.FncDLLErr(iRetCD)
                End If

                dtStart = Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd 00:00:00")
                ' Adds the page's starting hour at 7200 units per hour; the minutes of
                ' printStartPageDate are not added, so this view places the page on a whole hour.
                Index_sDate = DateDiff(DateInterval.Day, dtStart, dtSelectDay) * 172800
                Index_sDate = Index_sDate + printStartPageDate.Hour * 60 * 60 * 2

                '-----------------------------------------------------------------------------
                With objForm.VSPrinter
                    .PenWidth = 15
                    For i = imSta To imEnd - 1
                        lngPixelX = intLStartPoint + cntNo * i 'データ表示位置計算

                        '=========================================================================
                        Index_Time = CLng(Index_sDate + i * CX_HOLD / 3)

                        '選択年月日の最初のデータを読込む
                        iRetCD = DTSA_ExpandDataRead(CInt(Index_Time), 120, CLS99999.grEXPDATREAD_TBL)
                        ' A result of 0 means the 120-unit read (one 60-second slot, starting at
                        ' Index_sDate + i * 120 through CX_HOLD / 3 and CLng) filled
                        ' grEXPDATREAD_TBL.
                        If iRetCD = 0 Then
                            .PenColor = Color.DarkRed

                            '右車速
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 10) > 140 Then
                                Spd_Max = 9500
                            Else
                                Spd_Max = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Max Mod 5 > 2 Then
                                    Spd_Max = Spd_Max - 15
                                End If
                            End If
                            '===
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 10) > 140 Then
                                Spd_Min = 9500
                            Else
                                Spd_Min = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Min Mod 5 > 2 Then
                                    Spd_Min = Spd_Min - 15
                                End If
                            End If
                            ' In this view, equal lSpd ends are separated by only 1.
                            If Spd_Max = Spd_Min Then
                                Spd_Max = Spd_Max - 1
                            End If

                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Min < Spd_Max Then
                                .DrawLine(lngPixelX, pHOLD_Spd_Min, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Max > Spd_Min Then
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, pHOLD_Spd_Max)
                            Else
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            End If

                            leftX = lngPixelX
                            pHOLD_Spd_Min = Spd_Min
                            pHOLD_Spd_Max = Spd_Max

                            '----------------------------------------------------------------
                            .PenColor = Color.DarkRed

                            ' Same first-call setup of the outside trace state as in the day view.
                            If strUpDown = "" Then
                                strUpDown = "U"
                                intYkyoriStart = 14850
                            End If

                            .PenColor = Color.DarkRed

                            ' Same zero-distance substitution as in the day view. The substituted
                            ' values are written back into grEXPDATREAD_TBL, so they also decide
                            ' the direction chosen below.
                            If bolstartFlg = True Then

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lStartDistance = lngChgInitTime
                                End If
                                lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lStartDistance '前程値と保存する

                                If CLS99999.grEXPDATREAD_TBL.lEndDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lEndDistance = lngChgInitTime
                                Else
                                    lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lEndDistance '前程値と保存する
                                End If
                            Else

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance <> 0 Then
                                    bolstartFlg = True
                                End If
                            End If

                            lngChgStartTime = CInt(CLS99999.grEXPDATREAD_TBL.lStartDistance * 10 * 0.15)
                            lngChgEndTime = CInt(CLS99999.grEXPDATREAD_TBL.lEndDistance * 10 * 0.15)

                            'Y2:ピクセルに変換　縦軸
                            lngGraphIsTrasitionFlg = lngChgEndTime - lngChgStartTime
                            TotalDistance = TotalDistance + lngGraphIsTrasitionFlg

                            If strUpDown = "U" Then
                                intYkyoriNow = intYkyoriStart - lngGraphIsTrasitionFlg - lngZeroTime
                                lngZeroTime = 0
                                If intYkyoriNow < 14100 Then
                                    lngZeroTime = 14100 - intYkyoriNow
                                    intYkyoriNow = 14100
                                End If
                            Else
                                intYkyoriNow = intYkyoriStart + lngGraphIsTrasitionFlg + lngZeroTime
                                lngZeroTime = 0
                                If intYkyoriNow > 14850 Then
                                    lngZeroTime = intYkyoriNow - 14850
                                    intYkyoriNow = 14850
                                End If
                            End If

                            If lngGraphIsTrasitionFlg = 0 Then
                                If lngZeroTime <> 0 Then
                                    If intYkyoriNow = 14100 Then
                                        intYkyoriNow = 14100 + lngZeroTime
                                        .DrawLine(lngPixelX, 14100, lngPixelX, intYkyoriNow)
                                    End If
                                    If intYkyoriNow = 14850 Then
                                        intYkyoriNow = 14850 - lngZeroTime
                                        .DrawLine(lngPixelX, 14850, lngPixelX, intYkyoriNow)
                                    End If
                                End If
                            End If

                            'ゼロ地点を越えた場合
                            Do While lngZeroTime > 750
                                lngZeroTime = lngZeroTime - 750
                            Loop

                            If intYkyoriStart = intYkyoriNow Then
                                intYkyoriStart = intYkyoriStart - 1
                            End If

                            ' On later slots, a second line joins the previous slot's end point
                            ' (leftXKyori, pHOLD_Kyori) to this slot's start. This bridges the
                            ' cntNo gap between columns, so the trace reads as one connected line;
                            ' the day view draws only the vertical strokes.
                            If i = imSta Then
                                .DrawLine(lngPixelX, intYkyoriStart, lngPixelX, intYkyoriNow)
                            Else
                                .DrawLine(lngPixelX, intYkyoriStart, lngPixelX, intYkyoriNow)
                                .DrawLine(leftXKyori, pHOLD_Kyori, lngPixelX, intYkyoriStart)
                            End If

                            ' Stored after every drawn slot; pHOLD_Kyori takes the end point, not
                            ' the nudged start.
                            leftXKyori = lngPixelX
                            pHOLD_Kyori = intYkyoriNow
                            intYkyoriStart = intYkyoriNow

                            If CLS99999.grEXPDATREAD_TBL.lEndDistance Mod 1000 >= 500 Then
                                strUpDown = "D"
                            Else
                                strUpDown = "U"
                            End If

                            '空気圧
                            .PenColor = Color.Blue

                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) > 50 Then
                                Eng_Max = 15050
                            Else
                                Eng_Max = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) * 15)
                            End If
                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) > 50 Then
                                Eng_Min = 15050
                            Else
                                Eng_Min = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) * 15)
                            End If
                            '空気圧
                            If Eng_Max = Eng_Min Then
                                ' Here equal lEng ends are spread by 15.
                                Eng_Max = Eng_Max - 15
                            End If

                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Min < Eng_Max Then
                                .DrawLine(lngPixelX, pHOLD_Eng_Min, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Max > Eng_Min Then
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, pHOLD_Eng_Max)
                            Else
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            End If

                            leftXEng = lngPixelX
                            pHOLD_Eng_Min = Eng_Min
                            pHOLD_Eng_Max = Eng_Max
                            '------------------------------------------------------------------
                        Else
                            '3501（データ無し）以外はエラー
                            If iRetCD <> 3501 Then
                                If CLS99999.FncDLLErr(iRetCD) = False Then
                                    Exit Sub
                                End If
                            End If
                        End If
                        '============================================================================================
                    Next i

                End With

            Else

                ' Four-minute view: each slot is one index unit, half a second, so 480 slots cover
                ' 240 seconds.
                dtStart = Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd")
                dtEnd = Format(CLS99999.gdtBasic(0).RecEnd, "yyyy/MM/dd")

                dtSelectDay = Format(printStartPageDate, "yyyy/MM/dd 00:00:00") '選択した年月日
                sDate = Format(printStartPageDate, "yyyy/MM/dd 00:00:00")
                ' Seconds from midnight to the page start; only the trailing-slot test after the
                ' loop reads it.
                lngSttTime = DateDiff(DateInterval.Second, sDate, printStartPageDate) 'sDate からのインデックス

                ' The first slot is the recording start's offset within its four-minute block,
                ' counted in half-seconds. For example, 10:02:30 is 36150 s, Mod 240 = 150, and
                ' times 2 gives slot 300.
                If printStartPageDate > CLS99999.gdtBasic(0).RecStart Then
                    imSta = 0
                Else

                    CX = CLS99999.gdtBasic(0).RecStart.Hour * 60 * 60
                    CX = CX + CLS99999.gdtBasic(0).RecStart.Minute * 60
                    CX = CX + CLS99999.gdtBasic(0).RecStart.Second
                    imSta = CX Mod 240
                    imSta = imSta * 2
                End If

                ' If the recording goes on past this page's four minutes, every slot is drawn.
                ' Otherwise the end is found the same way: an end of 10:03:10 gives 36190 Mod 240
                ' = 190 and imEnd 380. Whole seconds times two leave no remainder, so no rounding
                ' up is needed.
                If printStartPageDate.AddMinutes(4) <= CLS99999.gdtBasic(0).RecEnd Then
                    imEnd = 481
                Else
                    CX = CLS99999.gdtBasic(0).RecEnd.Hour * 60 * 60
                    CX = CX + CLS99999.gdtBasic(0).RecEnd.Minute * 60
                    CX = CX + CLS99999.gdtBasic(0).RecEnd.Second
                    imEnd = CX Mod 240
                    imEnd = imEnd * 2

                    If (imEnd = 0) And Not ((CLS99999.gdtBasic(0).RecEnd.Second = 0) And (CLS99999.gdtBasic(0).RecEnd.Minute Mod 4 = 0)) Then
                        imEnd = 481
                    End If
                End If

                If imSta > 480 Then
                    imSta = 481
                End If
                If imEnd > 480 Then
                    imEnd = 481
                End If

                iRetCD = DTSA_GetExpandDataInfo(CLS99999.grEXPDATAINFO_TIME_TBL, CLS99999.grEXPDATAINFO_NAME_TBL, CLS99999.grEXPDATAINFO_RUN_TBL)
                If iRetCD <> 0 Then
                    CLS99999.FncDLLErr(iRetCD)
                End If

                dtStart = Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd 00:00:00")
                Index_sDate = DateDiff(DateInterval.Day, dtStart, dtSelectDay) * 172800
                ' Adds the page start's hour and minute at two units per second; its seconds are
                ' not added.
                Index_sDate = Index_sDate + (printStartPageDate.Hour * 3600 + printStartPageDate.Minute * 60) * 2

                '-----------------------------------------------------------------------------
                With objForm.VSPrinter
                    .PenWidth = 15
                    lngDataCnt = 0
                    For i = imSta To imEnd - 1
                        lngPixelX = intLStartPoint + cntNo * i 'データ表示位置計算
                        ' This view drives the printer's X1/X2/Y1/Y2 properties and Draw = doLine
                        ' for the distance trace, while the bands still use DrawLine.
                        .X1 = lngPixelX
                        .X2 = lngPixelX

                        '=========================================================================
                        Index_Time = Index_sDate + i

                        '選択年月日の最初のデータを読込む
                        iRetCD = DTSA_ExpandDataRead(CInt(Index_Time), 1, CLS99999.grEXPDATREAD_TBL)
                        ' A result of 0 means the single-unit read at Index_sDate + i, one
                        ' half-second record, filled grEXPDATREAD_TBL.
                        If iRetCD = 0 Then
                            .PenColor = Color.DarkRed

                            '右車速
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 10) > 140 Then
                                Spd_Max = 9500
                            Else
                                Spd_Max = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Max Mod 5 > 2 Then
                                    Spd_Max = Spd_Max - 15
                                End If
                            End If
                            '===
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 10) > 140 Then
                                Spd_Min = 9500
                            Else
                                Spd_Min = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Min Mod 5 > 2 Then
                                    Spd_Min = Spd_Min - 15
                                End If
                            End If
                            ' Equal lSpd ends are split by moving the minimum end's Y up by 15.
                            If Spd_Max = Spd_Min Then
                                Spd_Min = Spd_Min - 15
                            End If

                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Min < Spd_Max Then
                                .DrawLine(lngPixelX, pHOLD_Spd_Min, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Max > Spd_Min Then
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, pHOLD_Spd_Max)
                            Else
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            End If

                            leftX = lngPixelX
                            pHOLD_Spd_Min = Spd_Min
                            pHOLD_Spd_Max = Spd_Max

                            '----------------------------------------------------------------
                            .PenColor = Color.DarkRed

                            If bolstartFlg = True Then

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lStartDistance = lngChgInitTime
                                End If
                                lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lStartDistance '前程値と保存する

                                If CLS99999.grEXPDATREAD_TBL.lEndDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lEndDistance = lngChgInitTime
                                Else
                                    lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lEndDistance '前程値と保存する
                                End If
                            Else

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance <> 0 Then
                                    bolstartFlg = True
                                End If
                            End If

                            ' Gives the position within the current 1000 distance units, spread
                            ' over 0 to just under 1500. Because / binds tighter than Mod, this is
                            ' (distance / 10) Mod 100 times 15, then rounded. For example, 12345
                            ' gives 1234.5 Mod 100 = 34.5, and times 15 gives 517.5, which CInt
                            ' rounds to the even 518. Values below 750 lie on the rising half of
                            ' the sweep, and 750 and above on the falling half.
                            lngChgStartTime = CInt((CLS99999.grEXPDATREAD_TBL.lStartDistance / 10 Mod 100) * 15)
                            lngChgEndTime = CInt((CLS99999.grEXPDATREAD_TBL.lEndDistance / 10 Mod 100) * 15)

                            ' Both ends lie in the same thousand. Offsets run from 0 at the top to
                            ' 750 at the bottom before 14100 is added. The rising half maps v to
                            ' 750 - v and the falling half maps v to v - 750, so 0 and 1500 are
                            ' both the bottom and 750 is the top.
                            If CLS99999.grEXPDATREAD_TBL.lStartDistance \ 1000 = CLS99999.grEXPDATREAD_TBL.lEndDistance \ 1000 Then
                                If lngChgStartTime < 750 Then
                                    ' Both ends lie on the rising half, so this is a plain stroke;
                                    ' for example, 300 to 450 gives offsets 450 to 300.
                                    If lngChgEndTime <= 750 Then
                                        .Y1 = 750 - lngChgStartTime
                                        .Y2 = 750 - lngChgEndTime
                                        pc = True
                                    Else
                                        ' The end has crossed the top. Y2 goes to the top, and Y1
                                        ' is taken from the start or the end depending on how the
                                        ' start compares with gcTriasDaily minus the end.
                                        If gcTriasDaily - lngChgEndTime > lngChgStartTime Then
                                            .Y1 = 750 - lngChgStartTime
                                        Else
                                            .Y1 = lngChgEndTime - 750
                                        End If
                                        .Y2 = 0
                                        pc = False
                                    End If
                                ElseIf lngChgEndTime >= 750 Then
                                    ' Both ends lie on the falling half, so the offsets are v -
                                    ' 750, with Y1 taken from the end and Y2 from the start.
                                    .Y2 = lngChgStartTime - 750
                                    .Y1 = lngChgEndTime - 750
                                    pc = False
                                Else
                                    ' The start lies on the falling half but the end is below 750
                                    ' in the same thousand. Y1 is the bottom, and Y2 comes from
                                    ' the end or the start by comparing the end with gcTriasDaily
                                    ' minus the start.
                                    If lngChgEndTime > gcTriasDaily - lngChgStartTime Then
                                        .Y2 = 750 - lngChgEndTime
                                    Else
                                        .Y2 = lngChgStartTime - 750
                                    End If
                                    .Y1 = 750
                                    pc = True
                                End If
                                ' Shifts the offsets into the lane between 14100 and 14850.
                                .Y1 = .Y1 + 14100
                                .Y2 = .Y2 + 14100
                            Else
                                ' The ends lie in different thousands. A start on the rising half,
                                ' or an end on the falling half, draws the full lane height from
                                ' offset 750 to 0; otherwise the same end-or-start choice as above
                                ' is made.
                                If lngChgStartTime < 750 Then
                                    .Y1 = 750
                                    .Y2 = 0
                                ElseIf lngChgEndTime >= 750 Then
                                    .Y1 = 750
                                    .Y2 = 0
                                    pc = False
                                Else
                                    If lngChgEndTime > gcTriasDaily - lngChgStartTime Then
                                        .Y2 = 750 - lngChgEndTime
                                    Else
                                        .Y2 = lngChgStartTime - 750
                                    End If
                                    .Y1 = 750
                                    pc = True
                                End If
                                .Y1 = .Y1 + 14100
                                .Y2 = .Y2 + 14100
                            End If

                            longHOLD_t_Y = .Y1
                            longLNOW_Y = .Y2
                            ' Equal Y values would draw nothing, so Y2 moves down one.
                            If .Y1 = .Y2 Then
                                .Y2 = .Y2 + 1
                            End If

                            ' Only X2 and Y2 carry on as the trace point. The first slot draws a
                            ' one-point mark at Y1; later slots draw from the previous point
                            ' (leftXKyori, pHOLD_Kyori) to this slot's (X2, Y2). This view's
                            ' distance trace is therefore a polyline, not a set of vertical
                            ' strokes.
                            If i = imSta Then
                                .X2 = .X1
                                .Y2 = .Y1
                                .Draw = VSPrinter8Lib.DrawSettings.doLine
                            Else
                                .X1 = leftXKyori
                                .Y1 = pHOLD_Kyori
                                .Draw = VSPrinter8Lib.DrawSettings.doLine
                            End If

                            ' On the first slot this stores the point at Y1, because Y2 was set
                            ' equal to Y1 there.
                            leftXKyori = .X2
                            pHOLD_Kyori = .Y2

                            '空気圧
                            .PenColor = Color.Blue

                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) > 50 Then
                                Eng_Max = 15050
                            Else
                                Eng_Max = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) * 15)
                            End If
                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) > 50 Then
                                Eng_Min = 15050
                            Else
                                Eng_Min = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) * 15)
                            End If
                            '空気圧
                            If Eng_Min = Eng_Max Then
                                Eng_Min = Eng_Min - 1
                            End If

                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Min < Eng_Max Then
                                .DrawLine(lngPixelX, pHOLD_Eng_Min, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Max > Eng_Min Then
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, pHOLD_Eng_Max)
                            Else
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            End If

                            leftXEng = lngPixelX
                            pHOLD_Eng_Min = Eng_Min
                            pHOLD_Eng_Max = Eng_Max
                            '------------------------------------------------------------------
                        Else
                            '3501（データ無し）以外はエラー
                            If iRetCD <> 3501 Then
                                If CLS99999.FncDLLErr(iRetCD) = False Then
                                    Exit Sub
                                End If
                            End If
                        End If
                        '============================================================================================
                    Next i

                    ' After the loop, one more slot is drawn at imEnd when imEnd lies strictly
                    ' between (Ipage - 1) * 480 + lngSttTime * 2 and Ipage * 480 + lngSttTime * 2.
                    ' This is a 480-slot window shifted by the page start's seconds of the day in
                    ' half-seconds; the slot's column is imEnd Mod 480.
                    If (imEnd < Ipage * 4 * 60 * 2 + lngSttTime * 2) And (imEnd > (Ipage - 1) * 4 * 60 * 2 + lngSttTime * 2) Then
                        lngPixelX = intLStartPoint + cntNo * (imEnd Mod 480)
                        .X1 = lngPixelX
                        .X2 = lngPixelX

                        ' Reads the record one unit past imEnd, not the one at imEnd.
                        iRetCD = DTSA_ExpandDataRead(CInt(Index_sDate + imEnd + 1), 1, CLS99999.grEXPDATREAD_TBL)
                        If iRetCD = 0 Then
                            .PenColor = Color.DarkRed

                            '右車速
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 10) > 140 Then
                                Spd_Max = 9500
                            Else
                                ' The maximum here moves 30 per 10 units, with no remainder
                                ' round-up. For example, 523 gives Fix(52.3) = 52 and 13700 - 1560
                                ' = 12140, where the loop gives 12125.
                                Spd_Max = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 10) * 30)
                            End If
                            '===
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 10) > 140 Then
                                Spd_Min = 9500
                            Else
                                Spd_Min = CInt(13700 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 5) * 15)
                                If CLS99999.grEXPDATREAD_TBL.lSpd_Min Mod 5 > 2 Then
                                    Spd_Min = Spd_Min - 15
                                End If
                            End If
                            If Spd_Max = Spd_Min Then
                                Spd_Min = Spd_Min - 1
                            End If

                            ' After the loop, i equals imEnd, or imSta if the loop never ran, so
                            ' this first-slot branch is taken only when the loop drew nothing.
                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Min < Spd_Max Then
                                .DrawLine(lngPixelX, pHOLD_Spd_Min, lngPixelX, Spd_Min)
                            ElseIf pHOLD_Spd_Max > Spd_Min Then
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, pHOLD_Spd_Max)
                            Else
                                .DrawLine(lngPixelX, Spd_Max, lngPixelX, Spd_Min)
                            End If

                            leftX = lngPixelX
                            pHOLD_Spd_Min = Spd_Min
                            pHOLD_Spd_Max = Spd_Max

                            '----------------------------------------------------------------
                            .PenColor = Color.DarkRed

                            If bolstartFlg = True Then

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lStartDistance = lngChgInitTime
                                End If
                                lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lStartDistance '前程値と保存する

                                If CLS99999.grEXPDATREAD_TBL.lEndDistance = 0 Then
                                    CLS99999.grEXPDATREAD_TBL.lEndDistance = lngChgInitTime
                                Else
                                    lngChgInitTime = CLS99999.grEXPDATREAD_TBL.lEndDistance '前程値と保存する
                                End If
                            Else

                                If CLS99999.grEXPDATREAD_TBL.lStartDistance <> 0 Then
                                    bolstartFlg = True
                                End If
                            End If

                            lngChgStartTime = CInt((CLS99999.grEXPDATREAD_TBL.lStartDistance / 10 Mod 100) * 15)
                            lngChgEndTime = CInt((CLS99999.grEXPDATREAD_TBL.lEndDistance / 10 Mod 100) * 15)

                            If CLS99999.grEXPDATREAD_TBL.lStartDistance \ 1000 = CLS99999.grEXPDATREAD_TBL.lEndDistance \ 1000 Then
                                If lngChgStartTime < 750 Then
                                    If lngChgEndTime <= 750 Then
                                        .Y1 = 750 - lngChgStartTime
                                        .Y2 = 750 - lngChgEndTime
                                        pc = True
                                    Else
                                        If gcTriasDaily - lngChgEndTime > lngChgStartTime Then
                                            .Y1 = 750 - lngChgStartTime
                                        Else
                                            .Y1 = lngChgEndTime - 750
                                        End If
                                        .Y2 = 0
                                        pc = False
                                    End If
                                ElseIf lngChgEndTime >= 750 Then
                                    .Y2 = lngChgStartTime - 750
                                    .Y1 = lngChgEndTime - 750
                                    pc = False
                                Else
                                    If lngChgEndTime > gcTriasDaily - lngChgStartTime Then
                                        .Y2 = 750 - lngChgEndTime
                                    Else
                                        .Y2 = lngChgStartTime - 750
                                    End If
                                    .Y1 = 750
                                    pc = True
                                End If
                                .Y1 = .Y1 + 14100
                                .Y2 = .Y2 + 14100
                            Else
                                If lngChgStartTime < 750 Then
                                    .Y1 = 750
                                    .Y2 = 0
                                ElseIf lngChgEndTime >= 750 Then
                                    .Y1 = 750
                                    .Y2 = 0
                                    pc = False
                                Else
                                    If lngChgEndTime > gcTriasDaily - lngChgStartTime Then
                                        .Y2 = 750 - lngChgEndTime
                                    Else
                                        .Y2 = lngChgStartTime - 750
                                    End If
                                    .Y1 = 750
                                    pc = True
                                End If
                                .Y1 = .Y1 + 14100
                                .Y2 = .Y2 + 14100
                            End If

                            longHOLD_t_Y = .Y1
                            longLNOW_Y = .Y2
                            If .Y1 = .Y2 Then
                                .Y2 = .Y2 + 1
                            End If

                            ' The trailing slot always joins from the previous trace point, with
                            ' no first-slot case.
                            .X1 = leftXKyori
                            .Y1 = pHOLD_Kyori
                            .Draw = VSPrinter8Lib.DrawSettings.doLine

                            leftXKyori = .X2
                            pHOLD_Kyori = .Y2

                            '空気圧
                            .PenColor = Color.Blue

                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) > 50 Then
                                Eng_Max = 15050
                            Else
                                Eng_Max = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Max / 100) * 15)
                            End If
                            '空気圧
                            If VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) > 50 Then
                                Eng_Min = 15050
                            Else
                                Eng_Min = CInt(15800 - VB.Fix(CLS99999.grEXPDATREAD_TBL.lEng_Min / 100) * 15)
                            End If
                            '空気圧
                            If Eng_Min = Eng_Max Then
                                Eng_Min = Eng_Min - 1
                            End If

                            If imSta = i Then '開始
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Min < Eng_Max Then
                                .DrawLine(lngPixelX, pHOLD_Eng_Min, lngPixelX, Eng_Min)
                            ElseIf pHOLD_Eng_Max > Eng_Min Then
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, pHOLD_Eng_Max)
                            Else
                                .DrawLine(lngPixelX, Eng_Max, lngPixelX, Eng_Min)
                            End If

                            leftXEng = lngPixelX
                            pHOLD_Eng_Min = Eng_Min
                            pHOLD_Eng_Max = Eng_Max
                        Else
                            '3501（データ無し）以外はエラー
                            If iRetCD <> 3501 Then
                                If CLS99999.FncDLLErr(iRetCD) = False Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                End With

            End If

            Exit Sub

        Catch ex As Exception

            ' Any exception, including an Integer overflow from CInt on a large index, ends the
            ' page here; it is reported through FncRebootErrMsg with the VB Err object's
            ' description, which the Catch fills from the exception.
            CLS99999.FncRebootErrMsg("DigiV00200F.SubDegiGrafuMaxPoint_NEW", Err.Description, "")
        End Try
    End Sub


End Class
