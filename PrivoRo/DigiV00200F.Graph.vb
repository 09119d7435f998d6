' Draws the form's time-series chart on the VSDraw surface and keeps its time scale, scroll bar
' and position mark in step. SubSelectGraph switches between three scale check boxes:
' ChkTimeSelect1_Degi shows the whole day at 180 s per unit, ChkTimeSelect2_Degi uses 60 s per
' unit and ChkTimeSelect3_Degi uses 0.5 s per unit. It turns the saved second GPosSec into a
' scroll-bar value and an x position GPositionX, then redraws. The ValueChanged handler redraws
' whenever either bar moves. SubDegiGrafuShow paints the speed, distance and engine grids with
' their time labels, reads the data point at GPosSec unless gfRangeChange is set, and fills the
' guide labels.
Imports VSDraw8Lib

Partial Public Class DigiV00200F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes per scale. If the named box is still unchecked, this call only checks
    ''' it, bolds its font and returns. If the box is already checked, the call unchecks the other
    ''' two boxes, places the bar and the mark, and redraws. A pObjName that matches none of the
    ''' three box names goes straight to the redraw.
    ''' </summary>
    Private Sub SubSelectGraph(ByVal pObjName As String)

        Dim lngStartMinute As Decimal                   '開始分数
        Dim lngBaseMinute As Decimal                    '基準分数
        Dim lngOneMemory As Decimal                     ' コマ秒数
        Dim lngPoint As Decimal                         '色ベースの中心秒
        Dim Count As Integer
        Dim Count1 As Integer
        Dim Count2 As Integer

        ' 初期化
        lngOneMemory = 0                        ' コマ秒数
        lngStartMinute = 0                      '開始分数
        lngBaseMinute = 0                       '基準分数

        Count = 0
        Count1 = 0
        Count2 = 0

        lngPoint = 0                            '色ベースの中心秒
        lngPoint = GPosSec                      '色ベースの中心秒(場所をキープ)

        Select Case pObjName

            Case "ChkTimeSelect1_Degi"

                '１秒表示
                If ChkTimeSelect1_Degi.Checked = False Then
                    ChkTimeSelect1_Degi.Checked = True
                    ChkTimeSelect1_Degi.Font = New Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Bold)
                    ChkTimeSelect2_Degi.Font = New Font(ChkTimeSelect2_Degi.Font.Name, ChkTimeSelect2_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect3_Degi.Font = New Font(ChkTimeSelect3_Degi.Font.Name, ChkTimeSelect3_Degi.Font.Size, FontStyle.Regular)
                    Exit Sub
                Else
                    ' Only one scale box stays checked, and the bold font marks the active one.
                    ChkTimeSelect2_Degi.Checked = False ' 1分表示
                    ChkTimeSelect3_Degi.Checked = False ' 2分表示

                    ChkTimeSelect1_Degi.Font = New Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Bold)
                    ChkTimeSelect2_Degi.Font = New Font(ChkTimeSelect2_Degi.Font.Name, ChkTimeSelect2_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect3_Degi.Font = New Font(ChkTimeSelect3_Degi.Font.Name, ChkTimeSelect3_Degi.Font.Size, FontStyle.Regular)

                    ' スクロールバー初期化
                    HsbGurafu.Value = 0                             ' 位置を初期化する
                    ' One pixel is 180 s, so the 480 px width holds 86400 s, the whole day,
                    ' and the scroll bar is hidden. The saved second is used, as the redraw that
                    ' the Value change above raises has moved GPosSec. Example: 3600 gives Count1
                    ' 20 and GPositionX 100. Beyond 86400 s nothing matches and GPositionX keeps
                    ' its earlier value.
                    lngOneMemory = 180
                    ' スライダーバー 減算秒数
                    For Count1 = 0 To GintWith
                        ' Count1 is the unit offset, and the first offset whose second reaches the
                        ' saved one is taken, so the mark rounds up to the next 180 s step; for
                        ' example, 3700 gives Count1 21.
                        lngStartMinute = lngOneMemory * Count1
                        If lngPoint <= lngStartMinute Then ' GPositionX値に座標値を設定
                            GPositionX = Count1 + GintStartX
                            Exit For
                        End If
                    Next Count1
                    ' The whole day fits on one screen, so the graph bar is left at 0 and hidden,
                    ' and the redraw receives 0 as its start.
                    HsbGurafu.Visible = False
                End If

            Case "ChkTimeSelect2_Degi"

                '１分表示
                If ChkTimeSelect2_Degi.Checked = False Then
                    ChkTimeSelect2_Degi.Checked = True

                    ChkTimeSelect1_Degi.Font = New Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect2_Degi.Font = New Font(ChkTimeSelect2_Degi.Font.Name, ChkTimeSelect2_Degi.Font.Size, FontStyle.Bold)
                    ChkTimeSelect3_Degi.Font = New Font(ChkTimeSelect3_Degi.Font.Name, ChkTimeSelect3_Degi.Font.Size, FontStyle.Regular)
                    Exit Sub
                Else
                    ChkTimeSelect1_Degi.Checked = False
                    ChkTimeSelect3_Degi.Checked = False

                    ChkTimeSelect1_Degi.Font = New Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect2_Degi.Font = New Font(ChkTimeSelect2_Degi.Font.Name, ChkTimeSelect2_Degi.Font.Size, FontStyle.Bold)
                    ChkTimeSelect3_Degi.Font = New Font(ChkTimeSelect3_Degi.Font.Name, ChkTimeSelect3_Degi.Font.Size, FontStyle.Regular)

                    ' スクロールバー初期化
                    lngOneMemory = 60                            ' １分刻み
                    ' Each outer pass Count1 is one hour (3600 s) of scroll, and the inner loop
                    ' maps 60 s per unit from that hour, so GPositionX is the offset from hour
                    ' Count1. The inner loop spans GintWith minutes, so the first pass already
                    ' matches any second up to GintWith × 60, and later passes run only beyond
                    ' that.
                    For Count1 = 0 To 16
                        lngBaseMinute = Count1 * lngOneMemory * 60

                        For Count = 0 To GintWith
                            lngStartMinute = lngOneMemory * Count
                            lngStartMinute = lngStartMinute + lngBaseMinute
                            If GPosSec <= lngStartMinute Then
                                GPositionX = Count
                                Exit For
                            End If
                        Next Count

                        ' On a match, Count2 picks how many extra hours to scroll so the mark
                        ' lands below offset 240. It steps 60 units per hour until the offset
                        ' falls under 240, and stops once the bar would reach 16. Example: GPosSec
                        ' 18000 gives offset 300, and Count2 stops at 2 because 300 - 120 < 240.
                        If GPosSec <= lngStartMinute Then
                            If GPositionX > 4 * 60 Then
                                For Count2 = 1 To 16
                                    If GPositionX - (Count2 * 60) < 4 * 60 Then Exit For
                                    If Count1 + Count2 - 1 >= 16 Then Exit For
                                Next Count2
                            Else
                                Count2 = 1
                            End If

                            Exit For
                        End If
                    Next Count1

                    ' Moves the bar on by the extra hours. In the 18000 s example the bar becomes
                    ' 1.
                    Count1 = Count1 + (Count2 - 1)

                    ' Pulls the mark back 60 units per extra hour and adds the fixed 80. For 18000
                    ' s this gives 300 - 60 + 80 = 320, and 7200 s keeps bar 0 with the mark at
                    ' 120 + 80 = 200.
                    GPositionX = GPositionX - ((Count2 - 1) * 60) + 80

                    ' ValueChanged fires only when Value really changes, so the flag is set
                    ' exactly when the assignment below will raise a redraw. That redraw skips the
                    ' data read and clears the flag, and the call after the Select then reads with
                    ' the new position.
                    If HsbGurafu.Value <> Count1 Then gfRangeChange = True

                    With HsbGurafu                          '横スライダーバー
                        .Visible = True
                        ' On this scale each bar value is a start hour from 0 to 16, and every
                        ' click moves one hour.
                        .Maximum = 16
                        .SmallChange = 1                    ' 細かい時
                        .LargeChange = 1                    ' 大きな時
                        .Value = Count1
                    End With

                End If

            Case "ChkTimeSelect3_Degi"

                '１時間２分表示
                If ChkTimeSelect3_Degi.Checked = False Then
                    ChkTimeSelect3_Degi.Checked = True

                    ChkTimeSelect1_Degi.Font = New Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect2_Degi.Font = New Font(ChkTimeSelect2_Degi.Font.Name, ChkTimeSelect2_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect3_Degi.Font = New Font(ChkTimeSelect3_Degi.Font.Name, ChkTimeSelect3_Degi.Font.Size, FontStyle.Bold)
                    Exit Sub
                Else
                    ChkTimeSelect1_Degi.Checked = False
                    ChkTimeSelect2_Degi.Checked = False

                    ChkTimeSelect1_Degi.Font = New Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect2_Degi.Font = New Font(ChkTimeSelect2_Degi.Font.Name, ChkTimeSelect2_Degi.Font.Size, FontStyle.Regular)
                    ChkTimeSelect3_Degi.Font = New Font(ChkTimeSelect3_Degi.Font.Name, ChkTimeSelect3_Degi.Font.Size, FontStyle.Bold)

                    ' スクロールバー初期化
                    lngOneMemory = 0.5
                    ' Uses the same search as the 60 s scale but at 0.5 s per unit. Each bar step
                    ' is 60 s (0.5 × 120), and the inner loop gives the offset in half-seconds
                    ' from minute Count1.
                    For Count1 = 0 To 1436
                        lngBaseMinute = Count1 * lngOneMemory * 120

                        For Count = 0 To GintWith
                            lngStartMinute = lngOneMemory * Count
                            lngStartMinute = lngStartMinute + lngBaseMinute
                            If GPosSec <= lngStartMinute Then
                                GPositionX = Count
                                Exit For
                            End If
                        Next Count

                        If GPosSec <= lngStartMinute Then
                            ' The mark is pulled back below 240 in steps of 120 units, one minute
                            ' each, stopping at the bar maximum 1436. Example: GPosSec 200 gives
                            ' offset 400, Count2 stops at 2, the bar becomes 1 and the mark 400 -
                            ' 120 + 80 = 360. GPosSec 150 keeps bar 0 and puts the mark at 300 +
                            ' 80 = 380.
                            If GPositionX > 4 * 60 Then
                                For Count2 = 1 To 1436
                                    If GPositionX - (Count2 * 60 * 2) < 4 * 60 Then Exit For
                                    If Count1 + Count2 - 1 >= 1436 Then Exit For
                                Next Count2
                            Else
                                Count2 = 1
                            End If

                            Exit For
                        End If
                    Next Count1

                    Count1 = Count1 + (Count2 - 1)

                    GPositionX = GPositionX - ((Count2 - 1) * 60 * 2) + 80

                    ' Follows the same flag rule as the 60 s scale, so the redraw raised by the
                    ' Value change below does not read data.
                    If HsbGurafu.Value <> Count1 Then gfRangeChange = True

                    With HsbGurafu                          '横スライダーバー
                        .Visible = True
                        .Maximum = 1436
                        .SmallChange = 1                    ' 細かい時
                        .LargeChange = 1                    ' 大きな時
                        .Value = Count1
                    End With
                End If

        End Select

        ' グラフ再表示
        Call SubDegiGrafuShow(HsbGurafu.Value)

        ' Restores the second saved at entry, so the selected second survives the scale switch
        ' whatever the redraws did to GPosSec.
        GPosSec = lngPoint                      '色ベースの中心秒(場所をキープ)
    End Sub

    '------------------------------------------------------------------------------
    ' 処 理 名  : Scrollbar,ValueChanged 　イベント
    ' 機能説明  : Scrollbar,ValueChangedイベント処理
    '------------------------------------------------------------------------------
    Private Sub HsbGuideLine_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HsbGuideLine.ValueChanged, HsbGurafu.ValueChanged

        ' Handles both scroll bars. The guide-line bar moves the mark to GintStartX plus its
        ' value; the graph bar keeps the mark where it is, such as where a scale switch placed
        ' it. The graph is redrawn from the current HsbGurafu position (hour, minute or 0, by
        ' scale).
        If sender Is HsbGuideLine Then GPositionX = GintStartX + HsbGuideLine.Value

        ' グラフ再表示
        Call SubDegiGrafuShow(HsbGurafu.Value)
    End Sub

    ''' <summary>
    ''' Repaints the whole chart for pStartTime, the HsbGurafu value: an hour on the 60 s scale, a
    ''' minute on the 0.5 s scale and 0 on the whole-day scale. It then updates the guide labels for
    ''' GPosSec. Any exception inside goes to CLS99999.FncRebootErrMsg together with this method's
    ''' name.
    ''' </summary>
    Private Sub SubDegiGrafuShow(ByVal pStartTime As Integer)

        Dim lngTimePoint As Integer

        Dim X As Integer                                        '座標
        Dim Y As Integer                                        '座標

        Dim intSubTime As Integer                               '表示間隔
        Dim intPointSec As Integer                              '1ポイントの秒数
        Dim intLineCount As Integer                             '回転数ラインの本数

        Dim longSpeed As Long                                   '速度表示

        Dim strDaytime As String
        Dim strMsg As String

        Dim tstSTATICS_INFO() As String = Nothing               '表示文字列
        Dim StartTimeOLD As Integer
        Dim Result As Integer
        Dim drCar() As DataRow

        Dim lngTime As Integer                                  '時間座標値
        Dim lngMsgVal As Integer
        Dim dtmWork As DateTime
        Dim dtmWork2 As DateTime
        Dim lng_curDate As DateTime
        Dim lng_expDate As DateTime

        ' 初期化
        strDaytime = ""                                         '日付け＋時間
        ' Starts at 1970/01/01 midnight so that adding minutes yields only a time of day for the
        ' axis labels. It is overwritten later with the selected date plus GPosSec.
        dtmWork = "1970/01/01 00:00:00"
        longSpeed = 0                                           '速度表示
        strMsg = ""

        ' 結果エリア
        Call CLS99999.SubOtherMuteSet(Me.Name, 3, 17, tstSTATICS_INFO, strMsg)

        ' Strings 3 to 16 of the array read above caption the chart. The array is reloaded with
        ' another set before the guide labels are filled.
        Try

            With VSDraw
                ''---------------------------------------------------------------
                '' ①全体クリア
                ''---------------------------------------------------------------
                .Clear()
                ' All coordinates below are given in this 590 by 500 scale.
                .ScaleWidth = 590
                .ScaleHeight = 500

                ''---------------------------------------------------------------
                '' ②外枠罫線、タテ罫線
                ''---------------------------------------------------------------
                ' 速度表示
                .TextAlign = DrawTextAlignSettings.tadCenter
                .FontUnderline = False
                .FontSize = 10
                .FontBold = False
                .TextColor = Color.Black

                .X1 = 75
                .X1 = 75

                .TextAlign = DrawTextAlignSettings.tadRight
                .FontSize = 12
                .FontBold = True
                .TextColor = Color.Black
                ' Rows 175/187, 385/397 and 446/458 hold two-line captions for the speed, distance
                ' and engine bands, right-aligned at x 30.
                .X1 = 30
                .Y1 = 175
                .TextOut = tstSTATICS_INFO(3)
                .Y1 = 187
                .TextOut = tstSTATICS_INFO(4)

                ' 距離表示 
                .X1 = 30
                .Y1 = 385
                .TextOut = tstSTATICS_INFO(5)
                .Y1 = 397
                .TextOut = tstSTATICS_INFO(6)

                ' エンジン表示 
                .X1 = 30
                .Y1 = 446
                .TextOut = tstSTATICS_INFO(7)
                .Y1 = 458
                .TextOut = tstSTATICS_INFO(8)

                ' 速度ライン表示
                .PenStyle = PenStyleSettings.psSolid
                .PenColor = Color.Gray

                ' StartTimeOLD toggles on each line, so only every second line gets a number.
                ' Starting at 1, the first line is skipped, the second is labelled 140, the fourth
                ' 120, and so on down by 20.
                StartTimeOLD = 1
                longSpeed = 140                                 ' スピード最大値

                For Y = GSpeedY To 345 Step 20

                    If Y = GSpeedY Or Y = 345 Then .PenStyle = PenStyleSettings.psSolid Else .PenStyle = PenStyleSettings.psDot

                    .X1 = GintStartX
                    .Y1 = Y
                    .X2 = GintWith + GintStartX
                    .Y2 = Y
                    .Draw = DrawSettings.doLine

                    If StartTimeOLD = 0 Then

                        ' Mphを表示しなくなった 20/12/2011
                        .TextAlign = DrawTextAlignSettings.tadCenter
                        .FontSize = 10
                        .FontBold = False
                        .TextColor = Color.Black

                        .X1 = 75
                        .Y1 = Y - 5
                        .TextOut = longSpeed

                        StartTimeOLD = 1
                        longSpeed = longSpeed - 20                 ' スピード最大値から20減らす
                    Else
                        StartTimeOLD = 0
                    End If

                Next Y

                ''---------------------------------------------------------------
                '' ③時間・距離・回転数のスライドバー
                ''---------------------------------------------------------------
                lngTimePoint = pStartTime ' 開始時間表示

                ' intSubTime is the spacing of the vertical grid lines: 120 units on the 0.5 s
                ' scale and 60 otherwise. strDaytime is the unit caption written past the last
                ' line at x 560.
                If ChkTimeSelect3_Degi.Checked = True Then
                    intSubTime = 120  '2分刻み時
                    strDaytime = tstSTATICS_INFO(10)
                Else
                    intSubTime = 60  '1分刻み時
                    strDaytime = tstSTATICS_INFO(11)
                End If

                For X = GintStartX To 560 Step intSubTime
                    '外枠
                    If X = GintStartX Or X = 560 Then .PenStyle = PenStyleSettings.psSolid Else .PenStyle = PenStyleSettings.psDot

                    .X1 = X
                    .Y1 = 45
                    .X2 = X
                    .Y2 = 345
                    .Draw = DrawSettings.doLine

                    .X1 = X
                    .Y1 = 353

                    If X = 560 Then
                        .TextAlign = DrawTextAlignSettings.tadLeft
                        .FontBold = False
                        .FontSize = 10
                        .TextOut = strDaytime
                    Else
                        .TextAlign = DrawTextAlignSettings.tadRight
                        .FontBold = False
                        .FontSize = 10
                        If ChkTimeSelect3_Degi.Checked = True Then
                            ' On the 0.5 s scale lngTimePoint counts minutes and is shown as hh
                            ' and mm with string 12 between them; for example, bar value 75 gives
                            ' 01 and 15.
                            .TextOut = Format(dtmWork.AddMinutes(lngTimePoint).Hour, "00") & tstSTATICS_INFO(12) & Format(dtmWork.AddMinutes(lngTimePoint).Minute, "00")
                        Else
                            .TextOut = lngTimePoint
                        End If
                    End If

                    ' Each grid line advances the label by the time it spans. On the whole-day
                    ' scale 60 units × 180 s is 3 h. On the 60 s scale 60 × 60 s is 1 h, and on
                    ' the 0.5 s scale 120 × 0.5 s is 1 min, so both of these add 1.
                    If ChkTimeSelect1_Degi.Checked = True Then
                        lngTimePoint = lngTimePoint + 3                     ' 3秒刻み
                    Else
                        lngTimePoint = lngTimePoint + 1                     ' 1秒刻み
                    End If
                Next X

                '------------------------------------------------------

                ' 目盛りの間隔
                If ChkTimeSelect3_Degi.Checked = True Then
                    ' Minor ticks fall every intSubTime units, and Y is reused as a counter that
                    ' picks each tick's length. On the 0.5 s scale ticks come every 5 s, with a
                    ' long one on every 12th (one minute, on each grid line) and a medium one on
                    ' the 6th. The other scales cycle long, short, medium, short, so a tick marks
                    ' 15 min: 15 units on the 60 s scale and 5 units on the whole-day scale.
                    intSubTime = 10
                    Y = 12
                Else
                    Y = 0
                    If ChkTimeSelect2_Degi.Checked = True Then
                        intSubTime = 15
                    Else
                        intSubTime = 5
                    End If
                End If

                '開始時間
                For X = GintStartX To 560 Step intSubTime                 ' 左下
                    .PenStyle = PenStyleSettings.psSolid
                    .X1 = X
                    .Y1 = 345
                    .X2 = X
                    If ChkTimeSelect3_Degi.Checked = True Then
                        ' Starting Y at 12 makes the first tick a long one. Case 12 resets Y to 0,
                        ' and the increment below makes it 1.
                        Select Case Y
                            Case 12
                                .Y2 = 349
                                Y = 0
                            Case 6
                                .Y2 = 347
                            Case Else
                                .Y2 = 346
                        End Select
                        Y = Y + 1
                    Else
                        Select Case Y
                            Case 0
                                .Y2 = 349
                                Y = 1
                            Case 1
                                .Y2 = 346
                                Y = 2
                            Case 2
                                .Y2 = 347
                                Y = 3
                            Case 3
                                .Y2 = 346
                                Y = 0
                        End Select
                    End If

                    .Draw = DrawSettings.doLine
                Next X

                '開始時間、中間線
                If ChkTimeSelect3_Degi.Checked = True Then
                    Y = 12
                Else
                    Y = 0
                End If

                '開始時間
                For X = GintStartX To 560 Step intSubTime                 ' 左下
                    .PenStyle = PenStyleSettings.psSolid
                    .X1 = X
                    .Y1 = 370
                    .X2 = X

                    If ChkTimeSelect3_Degi.Checked = True Then
                        Select Case Y
                            Case 12
                                .Y2 = 366
                                Y = 0
                            Case 6
                                .Y2 = 368
                            Case Else
                                .Y2 = 369
                        End Select

                        Y = Y + 1

                    Else
                        Select Case Y
                            Case 0
                                .Y2 = 366
                                Y = 1
                            Case 1
                                .Y2 = 369
                                Y = 2
                            Case 2
                                .Y2 = 368
                                Y = 3
                            Case 3
                                .Y2 = 369
                                Y = 0
                        End Select
                    End If

                    .Draw = DrawSettings.doLine
                Next X

                ''---------------------------------------------------------------
                '' ⑦
                ''---------------------------------------------------------------
                ' 距離表示
                .TextAlign = DrawTextAlignSettings.tadCenter
                .FontSize = 10
                .FontBold = False
                ' Distance band: a horizontal line every 10 units from GKyoriY to 420. The top and
                ' bottom lines are solid and captioned with strings 13 and 14; the lines between
                ' are dotted.
                For Y = GKyoriY To 420 Step 10
                    If Y = GKyoriY Or Y = 420 Then
                        .PenStyle = PenStyleSettings.psSolid
                        .X1 = 75
                        .Y1 = Y - 5
                        If Y = GKyoriY Then
                            .TextOut = tstSTATICS_INFO(13)
                        Else
                            .TextOut = tstSTATICS_INFO(14)
                        End If
                    Else
                        .PenStyle = PenStyleSettings.psDot
                    End If

                    .X1 = GintStartX
                    .Y1 = Y
                    .X2 = GintWith + GintStartX
                    .Y2 = Y
                    .Draw = DrawSettings.doLine
                Next Y

                If ChkTimeSelect3_Degi.Checked = True Then
                    intSubTime = 120 ' 2分
                Else
                    intSubTime = 60  ' 1分
                End If

                ' The distance band's vertical lines use the same spacing as the time grid, so
                ' they line up with its labels.
                For X = GintStartX To 560 Step intSubTime                 ' 左下
                    '外枠
                    If X = GintStartX Or X = 560 Then .PenStyle = PenStyleSettings.psSolid Else .PenStyle = PenStyleSettings.psDot
                    .X1 = X
                    .Y1 = 370
                    .X2 = X
                    .Y2 = 420
                    .Draw = DrawSettings.doLine

                Next X

                ''---------------------------------------------------------------
                '' ⑧
                ''---------------------------------------------------------------
                ' 回転表示

                .TextAlign = DrawTextAlignSettings.tadCenter
                .FontSize = 10
                .FontBold = False

                ' ''---------------------
                ' ' 回転数
                ' ''---------------------
                drCar = CLS99999.gdtCar.Select("SyaryoNo = " & CLS99999.gdtBasic(0).CarCode.ToString)

                intLineCount = 0
                ' Engine band: a solid line every 10 units, with captions 15 and 16 on the second
                ' and fourth lines as counted by intLineCount.
                For Y = GKaitenY To GintWith Step 10
                    .PenStyle = PenStyleSettings.psSolid
                    .X1 = GintStartX
                    .Y1 = Y
                    .X2 = GintWith + GintStartX
                    .Y2 = Y
                    .Draw = DrawSettings.doLine

                    intLineCount = intLineCount + 1
                    If intLineCount = 2 Or intLineCount = 4 Then
                        .X1 = 75
                        .Y1 = Y - 5
                        If intLineCount = 2 Then
                            .TextOut = tstSTATICS_INFO(15)
                        Else
                            .TextOut = tstSTATICS_INFO(16)
                        End If
                    End If
                Next Y

                If ChkTimeSelect3_Degi.Checked = True Then
                    intSubTime = 120 ' 2分
                Else
                    intSubTime = 60  ' 1分
                End If
                For X = GintStartX To 560 Step intSubTime                 ' 左下
                    ' 外枠
                    If X = GintStartX Or X = 560 Then .PenStyle = PenStyleSettings.psSolid Else .PenStyle = PenStyleSettings.psDot
                    .X1 = X
                    .Y1 = 430
                    .X2 = X
                    .Y2 = 480
                    .Draw = DrawSettings.doLine

                Next X

                '================================================
                ' 最大値
                '================================================
                Call SubDegiGrafuMaxPoint(pStartTime)

            End With

            '------------------------------------------
            ' 統計表示
            '------------------------------------------
            ' 開始データの時間設定
            dtmWork2 = "1970/01/01 00:00:00"
            ' intPointSec is the seconds per unit doubled (180, 60 and 0.5 s give 360, 120 and 1).
            ' This matches the two-per-second position passed to the read, and it also chooses the
            ' label layout below.
            If ChkTimeSelect1_Degi.Checked = True Then
                intPointSec = 360

            ElseIf ChkTimeSelect2_Degi.Checked = True Then
                intPointSec = 120

            Else
                intPointSec = 1

            End If

            ' 表示開始時間の決定 (選択された日付＋０：00：00)
            lng_curDate = CDate(CmbDateSelect_Degi.Text & " 00:00:00")

            ' 開始/終了日一致時間の設定
            lng_expDate = dtmWork2.AddSeconds(CLS99999.grEXPDATAINFO_TIME_TBL.lStart)

            ' Gives the day offset of the selected date from the data's start day in read units.
            ' Both dates are cut to yyyy/MM/dd and the day count is multiplied by 172800, two
            ' units per second over 86400 s. One day later gives 172800.
            lngMsgVal = DateDiff(DateInterval.Day, CDate(Format(lng_expDate, "yyyy/MM/dd")), CDate(Format(lng_curDate, "yyyy/MM/dd")), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) * 172800

            ' With the flag clear, the read position is GPosSec doubled plus the day offset;
            ' GPosSec 3600 on the next day gives 7200 + 172800 = 180000. When the flag is set, as
            ' SubSelectGraph does just before changing the bar value, the read is skipped and the
            ' flag is cleared for the following call.
            If gfRangeChange = False Then
                ' UPDATE 施行 2015.03.06 ****************************************************************
                lngTime = (GPosSec * 2) + lngMsgVal
                ' UPDATE 施行 2015.03.06 ****************************************************************

                ' [時間]の条件（開始時間）から構造体へデータ取得
                Result = DigiV99999.DTSA_ExpandDataRead(CType(lngTime, System.Int32), intPointSec, CLS99999.grEXPDATREAD_TBL)

            Else
                gfRangeChange = False
            End If

            ' ================================================================
            ' ラベル表示
            ' ================================================================
            dtmWork = CDate(CmbDateSelect_Degi.Text & " " & Format(CLng(Int(GPosSec)) \ 3600, "00") & ":" & Format(CLng(Int(GPosSec) Mod 3600) \ 60, "00") & ":" & Format(GPosSec Mod 60, "00.0"))

            '------------------------------------------
            ' メッセージの読み込み
            '------------------------------------------
            tstSTATICS_INFO = Nothing
            ' 結果エリア
            Call CLS99999.SubOtherMuteSet(Me.Name, 1, 7, tstSTATICS_INFO, strMsg)

            ' dtmWork now holds the selected date plus GPosSec as hh:mm:ss.s; for example, 3725.5
            ' s gives 01:02:05.5. The reloaded strings supply units 1 to 3, placeholders 4 to 6
            ' and text 0. On the 0.5 s scale only single-point values are shown, and only when
            ' dtmWork lies between lStart and lEnd counted as seconds after 1970/01/01.
            If intPointSec = 1 Then
                lblGuideTimeMin.Text = Format(CLng(Int(GPosSec)) \ 3600, "00") & ":" & Format(CLng(Int(GPosSec) Mod 3600) \ 60, "00") & ":" & Format(GPosSec Mod 60, "00.0")
                If dtmWork2.AddSeconds(CLS99999.grEXPDATAINFO_TIME_TBL.lStart) <= dtmWork And dtmWork2.AddSeconds(CLS99999.grEXPDATAINFO_TIME_TBL.lEnd) >= dtmWork Then

                    lblGuideTimeMax.Text = ""
                    ' Raw values are scaled for display: distance is divided by 100 and shown with
                    ' two decimals, speed by 10 with one decimal, and engine is shown as a whole
                    ' number.
                    lblGuideDistMin.Text = Format(CLS99999.grEXPDATREAD_TBL.lStartDistance / 100, "0.00") & tstSTATICS_INFO(1)
                    lblGuideDistMax.Text = ""

                    lblGuideSpeedMin.Text = Format(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 10, "0.0") & tstSTATICS_INFO(2)
                    lblGuideSpeedMax.Text = ""

                    lblGuideEngineMin.Text = Format(CLS99999.grEXPDATREAD_TBL.lEng_Min, "0") & tstSTATICS_INFO(3)
                    lblGuideEngineMax.Text = ""

                Else

                    lblGuideTimeMax.Text = ""

                    ' Outside the recorded span, the placeholder strings replace the values.
                    lblGuideDistMin.Text = tstSTATICS_INFO(4)
                    lblGuideDistMax.Text = ""

                    lblGuideSpeedMin.Text = tstSTATICS_INFO(5)
                    lblGuideSpeedMax.Text = ""

                    lblGuideEngineMin.Text = tstSTATICS_INFO(6)
                    lblGuideEngineMax.Text = ""

                End If

                ' 【解析】
                lblGuide1.Text = ""
                lblGuide2.Text = ""
                lblGuide3.Text = ""
                lblGuide4.Text = ""
            Else
                '------------------------------------------------------------------------------------
                '  '１分・２分の場合のラベル表示箇所
                '------------------------------------------------------------------------------------
                lblGuideTimeMin.Text = Format(CLng(Int(GPosSec)) \ 3600, "00") & ":" & Format(CLng(Int(GPosSec) Mod 3600) \ 60, "00")
                If intPointSec = 120 Then
                    lblGuideTimeMax.Text = ""
                Else
                    ' The end time is GPosSec - 1 plus half of intPointSec, which is one unit's
                    ' seconds on the whole-day scale. GPosSec 3600 gives 3779 s, shown as 01:02.
                    lblGuideTimeMax.Text = Format(CLng((GPosSec - 1) + (intPointSec \ 2)) \ 3600, "00") & ":" & Format(CLng(((GPosSec - 1) + (intPointSec \ 2)) Mod 3600) \ 60, "00")
                End If

                ' The lower bound is lStart rounded down to a multiple of half intPointSec, so the
                ' window opens at the start of the span that holds lStart. lStart 1000 with
                ' intPointSec 360 gives 900.
                If dtmWork2.AddSeconds((CLS99999.grEXPDATAINFO_TIME_TBL.lStart \ (intPointSec \ 2)) * (intPointSec \ 2)) <= dtmWork And dtmWork2.AddSeconds(CLS99999.grEXPDATAINFO_TIME_TBL.lEnd) >= dtmWork Then
                    ' When the array is Nothing, every label keeps its previous text.
                    If tstSTATICS_INFO Is Nothing Then

                    Else
                        lblGuideDistMin.Text = Format(CLS99999.grEXPDATREAD_TBL.lStartDistance / 100, "0.00") & tstSTATICS_INFO(1)
                        lblGuideDistMax.Text = Format(CLS99999.grEXPDATREAD_TBL.lEndDistance / 100, "0.00") & tstSTATICS_INFO(1)

                        lblGuideSpeedMin.Text = Format(CLS99999.grEXPDATREAD_TBL.lSpd_Min / 10, "0.0") & tstSTATICS_INFO(2)
                        lblGuideSpeedMax.Text = Format(CLS99999.grEXPDATREAD_TBL.lSpd_Max / 10, "0.0") & tstSTATICS_INFO(2)

                        lblGuideEngineMin.Text = Format(CLS99999.grEXPDATREAD_TBL.lEng_Min, "0") & tstSTATICS_INFO(3)
                        lblGuideEngineMax.Text = Format(CLS99999.grEXPDATREAD_TBL.lEng_Max, "0") & tstSTATICS_INFO(3)

                        ' lblGuide1 stays empty on the 60 s scale. On the whole-day scale it shows
                        ' string 0, as lblGuide2 to lblGuide4 do on both scales.
                        If intPointSec = 120 Then
                            lblGuide1.Text = ""
                        Else
                            lblGuide1.Text = tstSTATICS_INFO(0)
                        End If


                        lblGuide2.Text = tstSTATICS_INFO(0)


                        lblGuide3.Text = tstSTATICS_INFO(0)

                        lblGuide4.Text = tstSTATICS_INFO(0)

                    End If

                Else
                    '************************************************
                    If tstSTATICS_INFO Is Nothing Then

                    Else
                        ' Outside the span, the placeholders fill both the minimum and maximum
                        ' labels.
                        lblGuideDistMin.Text = tstSTATICS_INFO(4)
                        lblGuideDistMax.Text = tstSTATICS_INFO(4)

                        lblGuideSpeedMin.Text = tstSTATICS_INFO(5)
                        lblGuideSpeedMax.Text = tstSTATICS_INFO(5)

                        lblGuideEngineMin.Text = tstSTATICS_INFO(6)
                        lblGuideEngineMax.Text = tstSTATICS_INFO(6)

                        If intPointSec = 120 Then
                            lblGuide1.Text = ""
                        Else
                            lblGuide1.Text = tstSTATICS_INFO(0)
                        End If

                        lblGuide2.Text = tstSTATICS_INFO(0)

                        lblGuide3.Text = tstSTATICS_INFO(0)

                        lblGuide4.Text = tstSTATICS_INFO(0)

                    End If

                End If
            End If
        Catch ex As Exception
            ' Err.Description describes the caught exception, because VB sets Err inside a Catch
            ' block.
            Call CLS99999.FncRebootErrMsg("DigiV00200F.SubDegiGrafuShow", Err.Description, "")

        End Try

    End Sub

End Class
