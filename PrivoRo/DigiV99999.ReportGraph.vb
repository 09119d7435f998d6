' Draws one page of the sheet onto the form's VSPrinter. SubGraphDegi lays out three stacked bands
' that share one horizontal time axis of 24 equal divisions: a 15-row grid with numeric row
' labels, then two 5-row bands. It then calls SubDegiGrafuMaxPoint_NEW and SubTriangleDeji_NEW to
' overlay markers on that grid. pTimeType is the number of hours the page width covers: 24 and 8
' each get their own tick pattern, and values below 1 switch to HH:mm labels on every sixth
' division. SubTriangleDeji_NEW places a blue downward triangle at the maximum speed and upward
' triangles at stop ends, reading tbMaxSpeed and dtStopTimeList rather than parameters, while
' SubTriangleDeji places only the maximum from a day row on a 3-minute slot scale.
Imports AxVSPrinter8Lib
Imports VSPrinter8Lib
Imports AxVSDraw8Lib
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports System.text

Partial Public Class DigiV99999

    '**************************************************************
    '* ここから帳票描画処理関連のサブルーチン/ファンクション群　  *
    '**************************************************************


    '**********************************************************************
    '* 機能      : デジタル図描画処理
    '* 機能説明  : デジモコシートを描画する
    '* 
    '* 返り値    : なし
    '* 機能       : SubGraphDegi
    '* 引き数    : objForm   I   Form        対象となるフォーム
    '*           : pobjRowEventData   I Dataview データビュー(イベントテーブル)
    '*           : printStartPageDate I Date   ページの開始日時
    '*           : pPageNo   I   Integer     ページ番号
    '*           : pTimeType I   Object      時間単位
    '* 
    '* 機能説明  : デジモコシートを描画する処理のルーチン
    '* 備考      :
    '**********************************************************************
    Private Sub SubGraphDegi(ByVal objForm As DigiV00106F, ByVal pobjRowEventData As Data.DataView, ByVal printStartPageDate As Date, _
                                 ByVal pPageNo As Integer, Optional ByVal pTimeType As Object = 24)

        ' Left edge of the plotting area; every time position on the page is this value plus some
        ' multiple of wTimeDivison.
        Dim clngLeftVpos0 As Integer = gckBuzzerHzMid_Min       '縦グラフ０点
        Dim clngRightVpos0 As Integer = clngLeftVpos0 + 7200
        ' Running vertical position: it starts at 8500, is moved down past the title area, then
        ' advances row by row through all three bands, so every later drawing call depends on the
        ' steps above it having run in order.
        Dim clngTopVpos0 As Integer = 8500                        '横グラフ０点
        Dim clngSpeedTimeMinDivison As Object = gcTriasDaily      'グラフの最大横幅(y)
        Dim clngFontHight As Object = 200                         'フォントのサイズ（縦幅）(Y軸)

        Dim iCnt As Integer
        Dim iCnt2 As Integer
        ' Caption column left of the grid, from 1300 to 50 units before the left edge; band
        ' captions and row numbers are all fitted into this width.
        Dim gColCaption0_Start As Integer = clngLeftVpos0 - 1300
        Dim gColCaption0_End As Integer = clngLeftVpos0 - 50
        Dim wStartVpos1 As Integer = clngLeftVpos0

        Dim wVerFrameHight As Integer = 250
        Dim wDegiHeight As Integer = gcTriasStartEnd
        Dim wSectionHeight As Integer = 150

        ' Width of one of the 24 time divisions; the half and quarter values below are tick
        ' spacings, rounded by CInt.
        Dim wTimeDivison As Integer = gcTriasStartEnd             '1時間ごとの時間目盛分刻み
        Dim wLine30minSpace As Integer = CInt(wTimeDivison / 2)
        Dim wLine15minSpace As Integer = CInt(wTimeDivison / 4)
        Dim wKey As String
        Dim wStr() As String = Nothing
        Dim wErrKey As String = ""


        wKey = "DigiV99999F"

        ' Font, pen style and pen width are printer state that persists between calls, so each
        ' block below sets the ones it needs before drawing.
        Try

            '基本情報
            With objForm.VSPrinter

                .FontName = "ＭＳ　Ｐゴシック"
                .FontSize = 6
                .PenColor = System.Drawing.Color.DimGray


                '最初に記録部以外の罫線を描画

                'タイトル文字
                clngTopVpos0 = clngTopVpos0 + wVerFrameHight + clngSpeedTimeMinDivison + wVerFrameHight + clngSpeedTimeMinDivison

                ' The top was just pushed down by two frame heights plus twice gcTriasDaily; that
                ' point is the top of the first band, and the two title captions below sit 2100
                ' and 2320 under it in the caption column.
                .FontBold = True
                .FontSize = 11


                ' SubPrtMuteSet takes the key, an item number and a count; wStr is indexed
                ' straight after each call, so the call is what supplies the caption strings.
                SubPrtMuteSet(wKey, 242, 1, objForm.VSPrinter, wStr, wErrKey)
                SubPrintString(wStr(0), gColCaption0_Start - 40, clngTopVpos0 + 2100, gColCaption0_End - gColCaption0_Start, wDegiHeight, objForm.VSPrinter, True, False, False, False, False)

                SubPrtMuteSet(wKey, 243, 1, objForm.VSPrinter, wStr, wErrKey)
                SubPrintString(wStr(0), gColCaption0_Start, clngTopVpos0 + 2320, gColCaption0_End - gColCaption0_Start, wDegiHeight, objForm.VSPrinter, True, False, False, False, False)


                ' Outer frame of the first band: 15 rows of wDegiHeight each.
                .DrawRectangle(clngLeftVpos0, clngTopVpos0, clngRightVpos0, clngTopVpos0 + wDegiHeight * 15)

                '1時間目盛分枠
                .PenStyle = PenStyleSettings.psDot
                .PenWidth = 3
                ' Dotted verticals start three divisions in; the loop draws them at divisions 3,
                ' 6, ... 21 (seven lines), and when pTimeType is below 1 only the odd passes draw,
                ' leaving lines at 6, 12 and 18 to match the sparser labels.
                wStartVpos1 = wStartVpos1 + wTimeDivison * 3

                For iCnt = 0 To 6

                    If pTimeType >= 1 Then
                        .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + (wDegiHeight * 15))
                    Else
                        If iCnt Mod 2 = 1 Then
                            .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + (wDegiHeight * 15))
                        End If
                    End If

                    wStartVpos1 = wStartVpos1 + (wTimeDivison * 3)


                Next iCnt


                ' iCnt2 indexes the eight strings fetched for the row labels; it only moves on
                ' even rows, so rows 0, 2, ... 14 take labels 0 to 7.
                iCnt2 = 0

                '速度目盛
                For iCnt = 0 To 14

                    ' Each label box is placed half a row below the current row top; the strings
                    ' go through CDbl, so they must be numeric text.
                    If (iCnt Mod 2) = 0 Then
                        .FontSize = 8
                        .FontBold = False

                        SubPrtMuteSet(wKey, 255, 8, objForm.VSPrinter, wStr, wErrKey)
                        SubPrintNumeric(CDbl(wStr(iCnt2)), gColCaption0_Start, CInt(clngTopVpos0 + wDegiHeight / 2), gColCaption0_End - gColCaption0_Start, wDegiHeight, objForm.VSPrinter, True, 0, True, "", "", False)
                        iCnt2 = iCnt2 + 1
                    End If


                    ' The last row draws no line because its bottom is the frame edge; after the
                    ' loop clngTopVpos0 is the bottom of the first band, where the time axis goes.
                    If iCnt <> 14 Then
                        .DrawLine(clngLeftVpos0, clngTopVpos0 + wDegiHeight, clngRightVpos0, clngTopVpos0 + wDegiHeight)
                    End If
                    clngTopVpos0 = clngTopVpos0 + wDegiHeight
                Next iCnt


                '3．縦目盛

                wStartVpos1 = clngLeftVpos0
                .PenStyle = PenStyleSettings.psSolid
                .PenWidth = 10

                '1時間目盛
                For iCnt = 0 To 23
                    ' Labels go on divisions 0, 3, ... 21; division 24 gets the unit caption after
                    ' the loop instead.
                    If iCnt <> 23 AndAlso (iCnt Mod 3) = 0 Then
                        If pTimeType >= 1 Then
                            ' The page spans pTimeType hours over 24 divisions, so division iCnt
                            ' is pTimeType/24*iCnt hours after the start; with 8, division 3 is
                            ' one hour later, with 24 it is three hours later. Only the hour
                            ' number is printed.
                            SubPrintString(printStartPageDate.AddHours(pTimeType / 24 * iCnt).Hour.ToString, CInt(wStartVpos1 - wTimeDivison / 2 + 15), clngTopVpos0 + gcTriasDaily, wTimeDivison, CInt(clngFontHight), objForm.VSPrinter, False, True, False, False, False)
                        Else
                            If iCnt Mod 2 = 0 Then
                                ' Below one hour per page the labels are HH:mm on divisions 0, 6,
                                ' 12 and 18 only, each pTimeType*60/24*iCnt minutes after the
                                ' start, in a box three divisions wide for the longer text.
                                SubPrintString(Format(printStartPageDate.AddMinutes(pTimeType * 60 / 24 * iCnt), "HH:mm"), CInt(wStartVpos1 - wTimeDivison / 2 + 15), clngTopVpos0 + gcTriasDaily, wTimeDivison * 3, CInt(clngFontHight), objForm.VSPrinter, False, True, False, False, False)
                            End If
                        End If

                    End If

                    ' Ticks hang down from the first band's bottom. In 8-hour mode only divisions
                    ' 0, 3, ... 21 do work: a full tick, a half-height tick after two steps of
                    ' three quarters (1.5 divisions), then two more steps, so each pass moves
                    ' three divisions and eight passes reach division 24.
                    If pTimeType = 8 Then '8時間単位
                        If iCnt Mod 3 <> 0 Then
                            'スルー
                        Else
                            .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily)
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                            .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily \ 2)
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                        End If
                    ElseIf pTimeType = 24 Then '1日単位=24分割
                        ' 24-hour mode: a full tick, then quarter ticks at 1/5, 1/2 and 1/5 of
                        ' full height; four quarter-steps move one whole division, so 24 passes
                        ' reach division 24.
                        .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                        .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily \ 5)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                        .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily \ 2)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                        .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily \ 5)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                    Else
                        ' Any other value, including those below 1, steps one division per pass
                        ' and draws a full tick only where iCnt is a multiple of 6.
                        If iCnt Mod 3 = 0 AndAlso iCnt Mod 2 = 0 Then
                            .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily)
                        End If
                        wStartVpos1 = wStartVpos1 + wTimeDivison
                    End If
                Next iCnt
                ' The closing tick at division 24 is placed from the left edge rather than from
                ' the loop's running position, which stops one division short.
                wStartVpos1 = clngLeftVpos0 + wTimeDivison * 24
                .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + gcTriasDaily)

                .FontSize = 9
                SubPrtMuteSet(wKey, 244, 2, objForm.VSPrinter, wStr, wErrKey)
                ' Two strings are fetched; the first is the axis caption for hour-based pages, the
                ' second for pages under one hour.
                If pTimeType >= 1 Then
                    SubPrintString(wStr(0), wStartVpos1 + 50, clngTopVpos0 + gcTriasDaily, wTimeDivison, CInt(clngFontHight), objForm.VSPrinter, True, False, False, False, False)
                Else
                    SubPrintString(wStr(1), wStartVpos1 + 50, clngTopVpos0 + gcTriasDaily, wTimeDivison, CInt(clngFontHight), objForm.VSPrinter, True, False, False, False, False)
                End If
                ' Skips the label row plus 200 before the second band.
                clngTopVpos0 = clngTopVpos0 + clngFontHight + 200

                .FontBold = True
                .FontSize = 11

                SubPrtMuteSet(wKey, 245, 1, objForm.VSPrinter, wStr, wErrKey)
                SubPrintString(wStr(0), gColCaption0_Start, clngTopVpos0, gColCaption0_End - gColCaption0_Start, wSectionHeight * 2, objForm.VSPrinter, True, False, False, False, False)

                SubPrtMuteSet(wKey, 246, 1, objForm.VSPrinter, wStr, wErrKey)
                SubPrintString(wStr(0), gColCaption0_Start, clngTopVpos0 + 230, gColCaption0_End - gColCaption0_Start, wSectionHeight * 2, objForm.VSPrinter, True, False, False, False, False)

                ' Second band: five rows of wSectionHeight.
                .DrawRectangle(clngLeftVpos0, clngTopVpos0, clngRightVpos0, clngTopVpos0 + wSectionHeight * 5)

                wStartVpos1 = clngLeftVpos0


                For iCnt = 0 To 23


                    ' Dotted lines on divisions 3 to 21 (division 0 is the frame edge), thinned to
                    ' 6, 12 and 18 when pTimeType is below 1, as in the first band. The pen turns
                    ' dotted here and solid again for the ticks, so the order inside each pass
                    ' matters.
                    If (iCnt <> 0 And iCnt <> 23) AndAlso (iCnt Mod 3) = 0 Then
                        .PenStyle = PenStyleSettings.psDot
                        .PenWidth = 3
                        If pTimeType >= 1 Then
                            .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + wSectionHeight * 5)
                        Else
                            If iCnt Mod 2 = 0 Then
                                .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + wSectionHeight * 5)
                            End If
                        End If
                    End If

                    '1時間目盛
                    If pTimeType = 8 Then '8時間単位
                        If iCnt Mod 3 <> 0 Then
                            'スルー
                        Else
                            .PenStyle = PenStyleSettings.psSolid
                            .PenWidth = 10
                            ' These ticks rise above the band top toward the time labels,
                            ' mirroring the ones hanging below the first band, with the same three
                            ' spacing patterns.
                            .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily, wStartVpos1, clngTopVpos0)
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                            .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily \ 2, wStartVpos1, clngTopVpos0)
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                            wStartVpos1 = wStartVpos1 + wTimeDivison - wLine15minSpace
                        End If
                    ElseIf pTimeType = 24 Then '1日単位=24分割
                        .PenStyle = PenStyleSettings.psSolid
                        .PenWidth = 10
                        .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily, wStartVpos1, clngTopVpos0)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                        .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily \ 5, wStartVpos1, clngTopVpos0)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                        .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily \ 2, wStartVpos1, clngTopVpos0)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                        .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily \ 5, wStartVpos1, clngTopVpos0)
                        wStartVpos1 = wStartVpos1 + wLine15minSpace
                    Else
                        If iCnt Mod 3 = 0 AndAlso iCnt Mod 2 = 0 Then
                            .PenStyle = PenStyleSettings.psSolid
                            .PenWidth = 10
                            .DrawLine(wStartVpos1, clngTopVpos0 - gcTriasDaily, wStartVpos1, clngTopVpos0)
                        End If
                        wStartVpos1 = wStartVpos1 + wTimeDivison
                    End If


                Next iCnt

                .PenStyle = PenStyleSettings.psSolid
                .PenWidth = 10
                ' Closing tick at division 24, as for the first band.
                .DrawLine(clngLeftVpos0 + wTimeDivison * 24, clngTopVpos0 - gcTriasDaily, clngLeftVpos0 + wTimeDivison * 24, clngTopVpos0)


                .FontSize = 8
                .FontBold = False

                .TextAlign = TextAlignSettings.taLeftMiddle

                ' Two captions: with left-middle alignment and a box one row high starting half a
                ' row up, the first is centred on the band's top edge and the second, after the
                ' loop, on its bottom edge.
                SubPrtMuteSet(wKey, 257, 2, objForm.VSPrinter, wStr, wErrKey)
                .TextBox(wStr(0), gColCaption0_Start, clngTopVpos0 - wDegiHeight / 2, gColCaption0_End - gColCaption0_Start, wDegiHeight)
                clngTopVpos0 = clngTopVpos0 + wSectionHeight

                ' Dotted rows at 150, 300, 450 and 600 below the top; after the loop clngTopVpos0
                ' is the band bottom, top plus 750.
                For iCnt = 0 To 3
                    If iCnt <> 4 Then
                        .PenStyle = PenStyleSettings.psDot
                        .PenWidth = 3
                        .DrawLine(clngLeftVpos0, clngTopVpos0, clngRightVpos0, clngTopVpos0)
                    End If
                    clngTopVpos0 = clngTopVpos0 + wSectionHeight

                Next iCnt
                .TextBox(wStr(1), gColCaption0_Start, clngTopVpos0 - wDegiHeight / 2, gColCaption0_End - gColCaption0_Start, wDegiHeight)

                ' Two steps of gcTriasDaily separate the second and third bands.
                clngTopVpos0 = clngTopVpos0 + clngSpeedTimeMinDivison
                .PenStyle = PenStyleSettings.psSolid

                clngTopVpos0 = clngTopVpos0 + clngSpeedTimeMinDivison

                .FontBold = True
                .FontSize = 11

                SubPrtMuteSet(wKey, 247, 1, objForm.VSPrinter, wStr, wErrKey)
                SubPrintString(wStr(0), gColCaption0_Start + 10, clngTopVpos0 + 50, gColCaption0_End - gColCaption0_Start, wSectionHeight * 2, objForm.VSPrinter, True, False, False, False, False)

                SubPrtMuteSet(wKey, 248, 1, objForm.VSPrinter, wStr, wErrKey)
                SubPrintString(wStr(0), gColCaption0_Start, clngTopVpos0 + wSectionHeight * 2 - gcTriasDaily, gColCaption0_End - gColCaption0_Start, wSectionHeight * 3, objForm.VSPrinter, True, False, False, False, False)

                .PenStyle = PenStyleSettings.psSolid
                .PenWidth = 10

                ' Third band, the same height as the second.
                .DrawRectangle(clngLeftVpos0, clngTopVpos0, clngRightVpos0, clngTopVpos0 + wSectionHeight * 5)

                .PenStyle = PenStyleSettings.psDot
                .PenWidth = 3
                wStartVpos1 = clngLeftVpos0
                wStartVpos1 = wStartVpos1 + wTimeDivison * 3
                ' Dotted lines on divisions 3 to 21 again; the counter starts at 1 here, so the
                ' even passes (divisions 6, 12, 18) are the ones kept when pTimeType is below 1.
                For iCnt = 1 To 7
                    If pTimeType >= 1 Then
                        .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + wSectionHeight * 5)
                    Else
                        If iCnt Mod 2 = 0 Then
                            .DrawLine(wStartVpos1, clngTopVpos0, wStartVpos1, clngTopVpos0 + wSectionHeight * 5)
                        End If
                    End If


                    wStartVpos1 = wStartVpos1 + wTimeDivison * 3

                Next iCnt
                clngTopVpos0 = clngTopVpos0 + wSectionHeight

                ' Four dotted row lines as in the second band; captions go on the first (150 below
                ' the top) and third (450 below).
                For iCnt = 0 To 3

                    .FontSize = 8
                    .FontBold = False
                    .TextAlign = TextAlignSettings.taLeftMiddle

                    .PenStyle = PenStyleSettings.psDot
                    .PenWidth = 3
                    .DrawLine(clngLeftVpos0, clngTopVpos0, clngRightVpos0, clngTopVpos0)

                    If iCnt = 0 Then
                        .TextAlign = TextAlignSettings.taLeftMiddle
                        SubPrtMuteSet(wKey, 249, 1, objForm.VSPrinter, wStr, wErrKey)
                        .TextBox(wStr(0), gColCaption0_Start, clngTopVpos0 - wDegiHeight / 2, gColCaption0_End - gColCaption0_Start, wDegiHeight)
                    End If
                    If iCnt = 2 Then
                        SubPrtMuteSet(wKey, 250, 1, objForm.VSPrinter, wStr, wErrKey)
                        .TextBox(wStr(0), gColCaption0_Start, clngTopVpos0 - wDegiHeight / 2, gColCaption0_End - gColCaption0_Start, wDegiHeight)
                    End If
                    clngTopVpos0 = clngTopVpos0 + wSectionHeight
                Next iCnt
                .PenStyle = PenStyleSettings.psSolid

                ' The markers are drawn after the grid so they lie over it; SubTriangleDeji_NEW
                ' leaves a blue pen and a solid blue brush on the printer, hence the reset that
                ' follows.
                SubDegiGrafuMaxPoint_NEW(objForm, printStartPageDate, pPageNo, pTimeType)
                SubTriangleDeji_NEW(objForm, printStartPageDate, pPageNo, pTimeType)
                .PenColor = System.Drawing.Color.Black
                .BrushColor = System.Drawing.Color.White
            End With
        Catch ex As Exception
            ' Any failure stops drawing where it was and goes to FncRebootErrMsg with this
            ' routine's name and the error text; nothing is rethrown.
            FncRebootErrMsg("DigiV99999.SubGraphDegi", Err.Description, "")
        End Try
    End Sub
    '*****************************************************************************************
    Private Sub SubTriangleDeji(ByVal objForm As DigiV00106F, ByVal pobjRowDayData As DataRowView)
        ' Places one downward triangle for the day's maximum speed on a 24-hour axis split into
        ' 3-minute slots.
        Dim clngLeftVpos0 As Integer = gckBuzzerHzMid_Min         '縦グラフ０点
        Dim clngRightVpos0 As Integer = clngLeftVpos0 + 7200
        Dim clngTopVpos0 As Integer = 13700                        '横グラフ０点
        ' Vertical scale: each speed unit lifts the mark 30 above the baseline at 13700.
        Dim clngSpeedStep As Integer = 30                          '1km/hごとの時間目刻み
        Dim clngSpeedTimeMinDivison As Integer = gcTriasStartEnd  'グラフの最大横幅(y)
        Dim clngSpeedCount As Integer
        Dim clngHiwaySpeed As Double
        Dim Stdate As Date
        Dim Eddate As Date
        Dim btime As Date
        Dim iDate As Integer
        ' A 3-minute slot is a twentieth of a division, so one division stands for an hour (20
        ' slots of 3 minutes).
        Dim wLine30minSpace As Integer = CInt(clngSpeedTimeMinDivison / 20)

        Try
            With objForm.VSPrinter
                .BrushColor = System.Drawing.Color.Blue
                .BrushStyle = BrushStyleSettings.bsSolid
                .PenColor = System.Drawing.Color.Blue
                ' The larger of the general and highway maximums is used with its own timestamp;
                ' on a tie the general one wins.
                If pobjRowDayData("GeneralMaxSpeed") >= pobjRowDayData("HighwayMaxSpeed") Then
                    clngHiwaySpeed = CDbl(pobjRowDayData("GeneralMaxSpeed").ToString)
                    Stdate = CDate(pobjRowDayData("GeneralMaxDate"))
                Else
                    clngHiwaySpeed = CDbl(pobjRowDayData("HighwayMaxSpeed").ToString)
                    Stdate = CDate(pobjRowDayData("HighwayMaxDate").ToString)
                End If

                ' Speeds are capped at 140 and then truncated, so 151.7 plots as 140 and 87.9 as
                ' 87.
                If clngHiwaySpeed >= 140 Then clngHiwaySpeed = 140

                clngHiwaySpeed = Fix(clngHiwaySpeed)

                '最大値の時刻を含む区間を探す
                Eddate = CDate(Format(Stdate, "yyyy/MM/dd") & " 00:00:00")


                ' Starting at midnight of the maximum's date, each pass tests a window from the
                ' slot start to 179 s later and counts passed slots. A maximum at 01:07:30 is 4050
                ' s after midnight, so it falls in slot 22 (3960 to 4139 s) and x moves 22
                ' twentieths of a division right.
                clngSpeedCount = 0
                For iDate = 0 To (clngSpeedTimeMinDivison * 24) Step wLine30minSpace
                    btime = DateAdd(DateInterval.Second, 179, Eddate)

                    If Eddate <= Stdate And Stdate <= btime Then

                        ' If no slot matches within the loop's range, x stays at the left edge.
                        clngLeftVpos0 = clngLeftVpos0 + (wLine30minSpace * clngSpeedCount)
                        Exit For
                    End If
                    Eddate = DateAdd(DateInterval.Second, 180, Eddate)
                    clngSpeedCount = clngSpeedCount + 1

                Next iDate
                ' The apex sits at the speed's height, with the flat side 150 higher and 150 wide,
                ' so the triangle points down onto the value; speed 100 puts the apex at 13700 -
                ' 3000 = 10700 and the base at 10550. Zero draws nothing.
                If clngHiwaySpeed > 0 Then
                    '三角形表示
                    .Polygon = clngLeftVpos0 & " " & clngTopVpos0 - (clngHiwaySpeed * clngSpeedStep) & "," & clngLeftVpos0 - 75 & " " & clngTopVpos0 - (clngHiwaySpeed * clngSpeedStep) - 150 & "," & clngLeftVpos0 + 75 & " " & clngTopVpos0 - (clngHiwaySpeed * clngSpeedStep) - 150
                End If
            End With
        Catch ex As Exception
            FncRebootErrMsg("DigiV99999.SubTriangleDeji", Err.Description, "")
        End Try

    End Sub

    '************************************************************************************
    Private Sub SubTriangleDeji_NEW(ByVal objForm As DigiV00106F, ByVal printStartPageDate As Date, ByVal Ipage As Integer, Optional ByVal pTimeType As Object = 24)

        ' Same marker scale as SubTriangleDeji, but speed and time come from tbMaxSpeed and stop
        ' times from dtStopTimeList, and x is computed for the page's time span instead of
        ' searched.
        Const clngLeftVpos0 As Integer = gckBuzzerHzMid_Min         '縦グラフ０点
        Dim clngBaseVpos0 As Integer = gckBuzzerHzMid_Min
        Dim clngRightVpos0 As Integer = clngBaseVpos0 + 7200
        Dim wStopVpos As Integer
        Dim clngStdVpos As Integer = 13700                           '横グラフ０点
        Dim clngSpeedStep As Integer = 30                            '1km/hごとの時間目刻み
        Dim clngSpeedTimeMinDivison As Integer = gcTriasStartEnd    'グラフの最大横幅(y)

        Dim wLine30minSpace As Integer = CInt(clngSpeedTimeMinDivison / 20)
        ' Stored times are whole seconds counted from this base date.
        Dim wBaseDate As DateTime = "1970/01/01 00:00:00"   '整数秒指定用基底日時
        Dim wStpDate As DateTime
        Dim wPoligonflg As Boolean = False
        Dim wMaxSpeed As Double
        Dim wCnt As Integer

        Try
            With objForm.VSPrinter
                .BrushColor = System.Drawing.Color.Blue
                .BrushStyle = BrushStyleSettings.bsSolid
                .PenColor = System.Drawing.Color.Blue

                ' The stored speed is in tenths, so 1234 becomes 123.4 and, after the cap and Fix
                ' below, 123.
                wMaxSpeed = (tbMaxSpeed.lMaxSpeed / 10)
                wStpDate = DateAdd(DateInterval.Second, tbMaxSpeed.lTime, wBaseDate)

                If wMaxSpeed >= 140 Then wMaxSpeed = 140

                wMaxSpeed = Fix(wMaxSpeed)

                Dim wStpEndDate As DateTime

                ' For each span the maximum is only marked when its time lies in [page start, page
                ' start + span); its x comes from the time of day, not from the difference to the
                ' page start.
                If pTimeType = 24 Then
                    If printStartPageDate <= wStpDate And printStartPageDate.AddDays(1) > wStpDate Then
                        wPoligonflg = True
                        ' 24-hour: minutes of the day over 3 give slots of a twentieth of a
                        ' division; 07:30 is 450 minutes, 150 slots, 7.5 divisions right.
                        clngBaseVpos0 = CInt(clngBaseVpos0 + ((wStpDate.Hour * 60) + wStpDate.Minute) / 3 * wLine30minSpace)
                    End If
                    ' Each stop end in the page gets an upward triangle with its tip on the 13700
                    ' baseline and its base 150 below; the last list entry is skipped, so a list
                    ' with fewer than two entries draws none.
                    For wCnt = 0 To dtStopTimeList.Length - 2 '最終停止始端は対象外
                        wStpEndDate = wBaseDate.AddSeconds(CDbl(dtStopTimeList(wCnt).lEndTime))
                        If printStartPageDate <= wStpEndDate And printStartPageDate.AddDays(1) > wStpEndDate Then
                            wStopVpos = CInt(clngLeftVpos0 + ((wStpEndDate.Hour * 60) + wStpEndDate.Minute) / 3 * wLine30minSpace)
                            .Polygon = wStopVpos & " " & clngStdVpos & "," & wStopVpos - 75 & " " & clngStdVpos + 150 & "," & wStopVpos + 75 & " " & clngStdVpos + 150
                        End If
                    Next wCnt
                ElseIf pTimeType = 8 Then
                    If printStartPageDate <= wStpDate And printStartPageDate.AddHours(8) > wStpDate Then
                        wPoligonflg = True
                        ' 8-hour: the hour is taken Mod 8 and each minute is a twentieth of a
                        ' division, so 8 hours fill 480 twentieths (24 divisions); 10:15 gives
                        ' 2*60+15 = 135, 6.75 divisions right.
                        clngBaseVpos0 = clngBaseVpos0 + ((wStpDate.Hour Mod 8) * 60 + wStpDate.Minute) * wLine30minSpace
                    End If
                    For wCnt = 0 To dtStopTimeList.Length - 2
                        wStpEndDate = wBaseDate.AddSeconds(CDbl(dtStopTimeList(wCnt).lEndTime))
                        If printStartPageDate <= wStpEndDate And printStartPageDate.AddHours(8) > wStpEndDate Then
                            wStopVpos = gckBuzzerHzMid_Min + ((wStpEndDate.Hour Mod 8) * 60 + wStpEndDate.Minute) * wLine30minSpace
                            .Polygon = wStopVpos & " " & clngStdVpos & "," & wStopVpos - 75 & " " & clngStdVpos + 150 & "," & wStopVpos + 75 & " " & clngStdVpos + 150
                        End If
                    Next wCnt
                Else
                    ' Any other value is treated as a 4-minute page: minute Mod 4 and seconds are
                    ' doubled into half-second steps and lTime05sec is added, each step a
                    ' twentieth of a division; 12:02:30 with lTime05sec 1 gives (2*60+30)*2+1 =
                    ' 301 steps.
                    If printStartPageDate <= wStpDate And printStartPageDate.AddMinutes(4) > wStpDate Then
                        wPoligonflg = True
                        clngBaseVpos0 = clngBaseVpos0 + (((wStpDate.Minute Mod 4) * 60 + wStpDate.Second) * 2 + tbMaxSpeed.lTime05sec) * wLine30minSpace
                    End If
                    For wCnt = 0 To dtStopTimeList.Length - 2
                        wStpEndDate = wBaseDate.AddSeconds(CDbl(dtStopTimeList(wCnt).lEndTime))
                        If printStartPageDate <= wStpEndDate And printStartPageDate.AddMinutes(4) > wStpEndDate Then
                            ' Stop ends use the same half-second formula with their own
                            ' lEndTime05sec.
                            wStopVpos = gckBuzzerHzMid_Min + (((wStpEndDate.Minute Mod 4) * 60 + wStpEndDate.Second) * 2 + dtStopTimeList(wCnt).lEndTime05sec) * wLine30minSpace
                            .Polygon = wStopVpos & " " & clngStdVpos & "," & wStopVpos - 75 & " " & clngStdVpos + 150 & "," & wStopVpos + 75 & " " & clngStdVpos + 150
                        End If
                    Next wCnt
                End If

                ' The maximum triangle is drawn after the stop triangles, and only when its time
                ' fell inside the page and the truncated speed is above zero.
                If wPoligonflg = True AndAlso wMaxSpeed > 0 Then
                    '三角形表示
                    .Polygon = clngBaseVpos0 & " " & clngStdVpos - (wMaxSpeed * clngSpeedStep) & "," & clngBaseVpos0 - 75 & " " & clngStdVpos - (wMaxSpeed * clngSpeedStep) - 150 & "," & clngBaseVpos0 + 75 & " " & clngStdVpos - (wMaxSpeed * clngSpeedStep) - 150
                End If
            End With
        Catch ex As Exception
            ' As in the other routines, failures are reported under this routine's name and not
            ' rethrown.
            FncRebootErrMsg("DigiV99999.SubTriangleDeji_NEW", Err.Description, "")
        End Try

    End Sub
End Class
