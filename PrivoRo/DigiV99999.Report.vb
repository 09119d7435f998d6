' Draws one page of a daily report onto objForm.VSPrinter for the calendar day of
' printStartPageDate. It first asks the DTSA_ routines for that day's maximum speed, its start and
' end expanded records and its run time. It then sets up an A4 portrait page and hands the graph
' to SubGraphDegi. After that it prints the header, the stamp box and several labelled blocks
' built from pobjRowBasic and the fetched values. Label texts come from SubPrtMuteSet, keyed by
' the form key and numeric ids, through the shared LOutput array, and positions use fixed X
' columns from basepoint with PgWidth as the vertical cursor each block moves down.
Option Strict Off
Option Explicit On


Imports AxVSPrinter8Lib
Imports AxVSDraw8Lib
Imports VSDraw8Lib
Imports VSPrinter8Lib
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

Partial Public Class DigiV99999
#Region "Debug対応共通"

#End Region


#Region "変数定義領域"


#End Region

#Region "イベントプロシージャ"

#End Region

#Region "メソッドレポート作成"

#End Region

#Region "作成サブ一覧"

    ''下地及びデータ設定(デジタコ)
    Public Sub SubReport_Deji(ByVal objForm As DigiV00106F, ByVal pobjRowBasic As DataRowView, ByVal pobjRowEventData As DataView, ByVal printStartPageDate As Date, ByVal pPageNo As Integer, ByVal PTotalpage As Integer, Optional ByVal pTimeType As Object = 24)

        '***************************************************************************************
        '機能      : 下地及びデータ設定(デジタコ)
        '返り値    : なし
        '引数      : pobjRowBasic      ( I ) データRow(基本データ用)
        '          : pobjRowEventData  ( I ) データView(イベントデータ)
        '機能説明  : (デジタコ)帳票の下地及びデータをセットする
        '備考      : 
        '***************************************************************************************
        '変数宣言
        Dim lZone As Integer

        ' basepoint and startpoint take the same constant. basepoint is the horizontal origin for
        ' every X column, while startpoint is reused as the standard row height and row step.
        ' PgHead is the fixed Y of the page-number line, and PgWidth starts at 500 before it
        ' becomes the running Y position.
        Dim basepoint As Integer = gcTriasStartEnd
        Dim startpoint As Integer = gcTriasStartEnd
        Dim PgHead As Integer = 400
        Dim PgWidth As Integer = 500

        '座標計算(ＸＹ座標)
        Dim MapXLeft As Object = basepoint
        ' MapXRight is the right edge of the title and company lines, 11350 past the left edge.
        ' The stamp columns sit inside it at basepoint+9130, +10230 and +11330, so the two
        ' 1100-wide stamp cells end 20 short of MapXRight.
        Dim MapXRight As Object = MapXLeft + 11350
        Dim MapXStamp0 As Object = basepoint + 9130
        Dim MapXStamp1 As Object = MapXStamp0 + 1100
        Dim MapXStamp2 As Object = MapXStamp1 + 1100
        ' MapX0 to MapX4 bound the label and value columns of the upper blocks. Each field's width
        ' is the gap between two adjacent X values, so changing one offset shifts every column to
        ' its right.
        Dim MapX0 As Object = basepoint + gcTriasStartEnd
        ' MapXA1 to MapXA3 split the area block into cells at MapX0+2000, +4000 and +6000, and the
        ' fourth cell runs from MapXA3 to MapX3.
        Dim MapXA1 As Object = MapX0 + 2000
        Dim MapX1 As Object = MapX0 + gckBuzzerHzMid_Min
        Dim MapXA2 As Object = MapXA1 + 2000
        Dim MapX2 As Object = MapX1 + gckBuzzerHzMid_Min
        Dim MapXA3 As Object = MapXA2 + 2000
        Dim MapX3 As Object = MapX2 + gckBuzzerHzMid_Mid
        Dim MapX4 As Object = MapX3 + gckBuzzerHzMid_Min
        ' MapXD0 to MapXD4 lay out the bottom daily summary line; after the first gap the columns
        ' are 2000, 1800 and 2200 wide.
        Dim MapXD0 As Object = basepoint + gcTriasStartEnd
        Dim MapXD1 As Object = MapXD0 + gckBuzzerHzLow_Min
        Dim MapXD2 As Object = MapXD1 + 2000
        Dim MapXD3 As Object = MapXD2 + 1800
        Dim MapXD4 As Object = MapXD3 + 2200

        ''下地帳票に表示する(PrintStringメソッドで)
        Dim rsCar As New DataView
        Dim rsCrew As New DataView

        ' The page number goes at basepoint+9595 in a 290-wide field, then a 90-wide separator at
        ' +9885, then the total page count at +9975.
        Dim PrintPageNumberWidth As Integer = 290
        Dim PrintPage As Integer = basepoint + 8630
        Dim PrintPageNumber As Integer = basepoint + 9595
        ' Each SubPrtMuteSet call refills LOutput and the next call overwrites it, so every print
        ' of LOutput must directly follow its own SubPrtMuteSet call.
        Dim LOutput() As String
        Dim StrSub As String = ""
        ' SFormKey together with the numeric id selects which label texts SubPrtMuteSet returns,
        ' so changing the key changes every label on the page.
        Dim SFormKey As String = "DigiV99999F"
        Dim LDataSerial As UInteger

        ' lZone counts whole calendar days from the first basic record's start date to the page
        ' date, multiplied by 86400 and then by 2. Formatting to a date drops the time, so partial
        ' days do not count: a page two days after the start gives 2*86400*2 = 345600. The start
        ' read uses lZone, and the end read uses lZone+172799, the last count before the next
        ' day's lZone (172800 = 86400*2).
        Try
            '距離補正係数
            lZone = (DateDiff(DateInterval.Day, CDate(Format(gdtBasic(0).RecStart, "yyyy/MM/dd")), CDate(Format(printStartPageDate, "yyyy/MM/dd")))) * 24 * 60 * 60 * 2

            '１．ＨＩＳデータ設定
            ''HISデータ用の変数
            Dim dtFrom As DateTime = CDate("1970/01/01 00:00:00")
            Dim dtTo As DateTime
            Dim pintFromTime As Integer
            Dim pintToTime As Integer
            ' The day window is given as whole seconds since the 1970 base, from midnight to
            ' 23:59:59 of the page date; the day after the base gives 86400 to 172799. Both bounds
            ' go to DTSA_GetMaxSpeed and DTSA_GetRunTime, so speed and run time cover only this
            ' page's day.
            dtTo = CDate(Format(printStartPageDate, "yyyy/MM/dd 00:00:00"))
            pintFromTime = DateDiff(DateInterval.Second, dtFrom, dtTo)
            dtTo = CDate(Format(printStartPageDate, "yyyy/MM/dd 23:59:59"))
            pintToTime = DateDiff(DateInterval.Second, dtFrom, dtTo)

            ''ＨＩＳデータの取得
            ''データ変更イベントで設定
            '最高速度(ＨＩＳ)
            DTSA_GetMaxSpeed(pintFromTime, pintToTime, tbMaxSpeed)
            '（時間 単位なし）
            ''ドア開閉イベント
            ''最初にドア使用になった時間から時間情報を作成し直す
            'ドアの使用時間が２交番以上の人は、最初に使用したものを表示
            'ドア開イベント
            DTSA_ExpandDataRead(lZone, 1, tbExpandStart)
            'ドア閉イベント
            DTSA_ExpandDataRead(lZone + 172798 + 1, 1, tbExpandEnd)
            '実車時間
            ''（時間 単位秒）
            DTSA_GetRunTime(pintFromTime, pintToTime, plRunTime)

            ' The printing below reads tbMaxSpeed, tbExpandStart, tbExpandEnd and plRunTime as
            ' filled by the DTSA_ calls above, so those calls must stay first. Printer properties
            ' persist between draws, which is why each section sets font name, size and bold
            ' again.
            With objForm.VSPrinter '帳票出力オブジェクト

                'プリンタ設定
                .Zoom = 70
                ' With zero margins and indents, every coordinate passed below is an absolute
                ' position on the A4 portrait page.
                .PaperSize = VSPrinter8Lib.PaperSizeSettings.pprA4
                .Orientation = VSPrinter8Lib.OrientationSettings.orPortrait
                .PageBorder = VSPrinter8Lib.PageBorderSettings.pbNone
                .MarginBottom = 0
                .MarginTop = 0
                .MarginLeft = 0
                .MarginRight = 0
                .IndentLeft = 0
                .IndentRight = 0
                .BrushStyle = VSPrinter8Lib.BrushStyleSettings.bsTransparent
                .PenWidth = 10
                .PenColor = Color.Black
                .FontBold = False
                .Preview = True
                'フッタ構成
                .Footer = ""

                'グラフ作成
                SubGraphDegi(objForm, pobjRowEventData, printStartPageDate, pPageNo, pTimeType)

                '車両・乗務員の絞り込み
                rsCar.Table = gdtCar
                ' The filters are built by plain concatenation without quotes, so the codes are
                ' compared as numbers. An empty CarCode or DriverCode leaves an incomplete
                ' expression, and the resulting exception goes to the Catch.
                rsCar.RowFilter = "SyaryoNo=" & pobjRowBasic("CarCode").ToString
                rsCrew.Table = gdtCrew
                rsCrew.RowFilter = "JyoumuinCd=" & pobjRowBasic("DriverCode").ToString

                '1-1.タイトル
                .FontName = "ＭＳ 明朝"
                .FontSize = 9

                '作成日時
                SubPrtMuteSet(SFormKey, gcTriasCrewChange, 1, objForm.VSPrinter, LOutput, StrSub)
                ' PgWidth still holds 500 here and is passed in the fifth argument position; it is
                ' moved by startpoint just after, and only later begins to serve as the row
                ' cursor.
                SubPrintString(LOutput(0), MapXStamp0 - 500, startpoint + gcTriasDaily, basepoint + 1000, PgWidth, objForm.VSPrinter)
                SubPrintDate(dtPrintTime.ToString, 0, startpoint + gcTriasDaily, MapXRight, PgWidth, objForm.VSPrinter)
                PgWidth += startpoint

                ''改ページ
                SubPrtMuteSet(SFormKey, 203, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), PrintPage, PgHead, basepoint + 1000, PgWidth + gcTriasDaily, objForm.VSPrinter)

                ''  ページ数
                SubPrintNumeric(pPageNo, PrintPageNumber, PgHead, PrintPageNumberWidth, PgWidth + gcTriasDaily, objForm.VSPrinter, True)
                SubPrtMuteSet(SFormKey, 258, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), PrintPageNumber + PrintPageNumberWidth, PgHead, 90, PgWidth + gcTriasDaily, objForm.VSPrinter, False)
                SubPrintNumeric(PTotalpage, PrintPageNumber + PrintPageNumberWidth + 90, PgHead, PrintPageNumberWidth, PgWidth + gcTriasDaily, objForm.VSPrinter, True)


                '表題
                .FontName = "ＭＳ Ｐゴシック"
                .FontSize = 18
                .FontBold = True
                .FontUnderline = True

                ' Two label entries are requested because the title uses either the first one,
                ' prefixed by pTimeType, or the second one alone.
                SubPrtMuteSet(SFormKey, gcTriasCarChange, 2, objForm.VSPrinter, LOutput, StrSub)

                ' pTimeType is an Object compared late-bound under Option Strict Off. With the
                ' default of 24 the title is "24" followed by LOutput(0), and a value of 0 or
                ' below prints LOutput(1) alone.
                If pTimeType >= 1 Then
                    SubPrintString(pTimeType & LOutput(0), MapXLeft, PgWidth, MapXRight - MapXLeft, startpoint + gcTriasDaily, objForm.VSPrinter, True, True)
                Else
                    SubPrintString(LOutput(1), MapXLeft, PgWidth, MapXRight - MapXLeft, startpoint + gcTriasDaily, objForm.VSPrinter, True, True)
                End If

                .FontUnderline = False

                ' From here on, PgWidth is the vertical cursor. It moves past the title by
                ' startpoint+gcTriasDaily and is then pulled back by startpoint just below, before
                ' the company name.
                PgWidth = PgWidth + startpoint + gcTriasDaily

                '2-1.タイトル下

                '会社名・地区＆支社名印字
                'フォント設定
                .FontName = "ＭＳ 明朝"
                .FontSize = 11
                .FontBold = False

                PgWidth = PgWidth - startpoint

                '会社名/短縮会社名印字
                SubPrintString(grGeneral.StrCompanyName, MapXLeft, PgWidth, MapXRight - MapXLeft, startpoint, objForm.VSPrinter, True, False, , , True)
                PgWidth = PgWidth + startpoint

                '支社/公称印字
                SubPrintString(grGeneral.StrBranchName, MapXLeft, PgWidth, MapXRight - MapXLeft, startpoint, objForm.VSPrinter, True, False, , , True)
                PgWidth = PgWidth + startpoint

                .FontSize = 8

                ' The stamp box is 2200 wide and 1400 tall from the current row. The line
                ' gcTriasStartEnd below its top forms a header row, and the divider at MapXStamp1
                ' splits the box into two 1100-wide cells for the left and right stamp texts.
                .DrawRectangle(MapXStamp0, PgWidth, MapXStamp2, PgWidth + 1400)

                .DrawLine(MapXStamp0, PgWidth + gcTriasStartEnd, MapXStamp2, PgWidth + gcTriasStartEnd)

                .DrawLine(MapXStamp1, PgWidth, MapXStamp1, PgWidth + 1400)
                '左右定型文設定
                SubPrtMuteSet(SFormKey, 259, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(grGeneral.StrLeftStamp, MapXStamp0, PgWidth, 1100, gcTriasStartEnd, objForm.VSPrinter, True, True)
                SubPrtMuteSet(SFormKey, 260, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(grGeneral.StrRightStamp, MapXStamp1, PgWidth, 1100, gcTriasStartEnd, objForm.VSPrinter, True, True)
                ' The cursor advances only one row after the stamp box even though the box is 1400
                ' tall, so the blocks below share vertical space with it.
                PgWidth = PgWidth + startpoint


                .FontName = "ＭＳ Ｐゴシック"
                .FontBold = True
                .FontSize = 11
                'ダイヤ区分
                SubPrtMuteSet(SFormKey, 204, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0, PgWidth, MapX1 - MapX0, startpoint, objForm.VSPrinter)
                'ダイヤ日付
                SubPrtMuteSet(SFormKey, 205, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX1, PgWidth, MapX2 - MapX1, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 206, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX2, PgWidth, MapX3 - MapX2, startpoint, objForm.VSPrinter)

                ' Heading rows advance by startpoint+10 so the underline sits 10 below the heading
                ' text, and a further 50 is added before the data row.
                PgWidth = PgWidth + startpoint + 10

                ' These underlines stop 700 short of the next column to leave gaps between the
                ' headings; the last one runs on to MapX3.
                .DrawLine(MapX0, PgWidth, MapX1 - 700, PgWidth)
                .DrawLine(MapX1, PgWidth, MapX2 - 700, PgWidth)
                .DrawLine(MapX2, PgWidth, MapX3, PgWidth)


                PgWidth = PgWidth + 50

                .FontName = "ＭＳ 明朝"
                .FontSize = 8
                .FontBold = False
                '運転士
                SubPrintString(pobjRowBasic("DriverName").ToString, MapX0 + gcTriasDaily, PgWidth, MapX1 - MapX0, startpoint, objForm.VSPrinter)
                '添乗員
                SubPrintString(pobjRowBasic("FellowName").ToString, MapX1 + gcTriasDaily, PgWidth, MapX2 - MapX1, startpoint, objForm.VSPrinter)

                '車庫印字
                SubPrintString(pobjRowBasic("CarName").ToString, MapX2 + gcTriasDaily, PgWidth, MapX3 - MapX2, startpoint, objForm.VSPrinter)

                PgWidth = PgWidth + 200
                .FontSize = 7
                'シリアルナンバー取得
                Call DTSA_GetExpandDataSerial(LDataSerial)
                ' LDataSerial was filled by DTSA_GetExpandDataSerial just above and is printed
                ' after this label.
                SubPrtMuteSet(SFormKey, 207, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX2 + gcTriasDaily, PgWidth, MapX3 - MapX2, startpoint, objForm.VSPrinter)

                ' The serial is zero-padded to ten digits, so 4521 becomes "0000004521". It is
                ' drawn at the fixed X of 6900, which does not move with basepoint.
                SubPrintString(LDataSerial.ToString.PadLeft(10, "0"c), 6900, PgWidth, 800, startpoint, objForm.VSPrinter)


                PgWidth = PgWidth + 500

                .FontName = "ＭＳ Ｐゴシック"
                .FontBold = True
                .FontSize = 11

                'データ区分(所定/休日）
                SubPrtMuteSet(SFormKey, 208, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0, PgWidth, MapX4 - MapX0, startpoint, objForm.VSPrinter)
                PgWidth = PgWidth + startpoint + 10

                .DrawLine(MapX0, PgWidth, MapX3, PgWidth)

                '区間作り
                Dim dAllEndPoint As Double '走行距離
                Dim lAllEndTime As Double '走行時間
                Dim dScanSpeed As Double   '走査速度
                Dim dAllEndTime As Double

                ' dAllEndTime is the number of whole seconds from RecStart to RecEnd, because the
                ' Format and CDate round trip drops fractional seconds; 06:00:00 to 14:30:15 gives
                ' 30615. If any of these columns holds DBNull, the read throws and the page ends
                ' in the Catch.
                dAllEndTime = DateDiff(DateInterval.Second, CDate(Format(pobjRowBasic("RecStart"), "yyyy/MM/dd HH:mm:ss")), CDate(Format(pobjRowBasic("RecEnd"), "yyyy/MM/dd HH:mm:ss")))
                lAllEndTime = DateDiff(DateInterval.Minute, pobjRowBasic("RecEnd"), pobjRowBasic("RecStart"))
                dAllEndPoint = pobjRowBasic("RecEndDistance") - pobjRowBasic("RecStartDistance") '距離
                ' GeneralMaxSpeed passes through ToString and then an implicit conversion to
                ' Double, so an empty or non-numeric value throws.
                dScanSpeed = pobjRowBasic("GeneralMaxSpeed").ToString '走査速度

                PgWidth = PgWidth + 50

                .FontName = "ＭＳ 明朝"
                .FontSize = 8
                .FontBold = False
                '①実出庫時刻
                SubPrtMuteSet(SFormKey, 209, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0 + gcTriasDaily, PgWidth, MapX1 - MapX0, startpoint, objForm.VSPrinter)

                SubPrintDate(pobjRowBasic("RecStart").ToString, MapX0, PgWidth, MapX1 - 650, startpoint, objForm.VSPrinter)

                '②実入庫時刻
                SubPrtMuteSet(SFormKey, 210, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX1 + gcTriasDaily, PgWidth, MapX2 - MapX1, startpoint, objForm.VSPrinter)

                '④実走行時間
                SubPrtMuteSet(SFormKey, 251, 1, objForm.VSPrinter, LOutput, StrSub)

                ' The integer division drops the last two digits before the division by 10, so one
                ' decimal is kept and the rest is truncated: 123456 becomes 1234 and then 123.4.
                SubPrintNumeric(CDbl((dAllEndPoint \ 100) / 10), MapX1, PgWidth, (MapX2 - MapX1) - gcTriasStartEnd, startpoint, objForm.VSPrinter, , 1, , , LOutput(0))
                '⑤最高速度
                SubPrtMuteSet(SFormKey, 212, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX2 + gcTriasDaily, PgWidth, MapX4 - MapX3, startpoint, objForm.VSPrinter)

                SubPrintDate(FncChangeTime(submain.CLS99999.grEXPDATAINFO_TIME_TBL.lMaxRunTime.ToString, 6), MapX2, PgWidth, MapX4 - MapX3, startpoint, objForm.VSPrinter, False, "")

                PgWidth = PgWidth + startpoint

                SubPrtMuteSet(SFormKey, 213, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0 + gcTriasDaily, PgWidth, MapX1 - MapX0, startpoint, objForm.VSPrinter)

                '③実入庫時刻
                SubPrintDate(pobjRowBasic("RecEnd").ToString, MapX0, PgWidth, MapX1 - 650, startpoint, objForm.VSPrinter)

                SubPrtMuteSet(SFormKey, 214, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX1 + gcTriasDaily, PgWidth, MapX2 - MapX1, startpoint, objForm.VSPrinter)

                ' lRunTime is halved by integer division before FncChangeTime, the same factor of
                ' 2 that lZone applies; 7201 becomes 3600.
                SubPrintDate(FncChangeTime(submain.CLS99999.grEXPDATAINFO_TIME_TBL.lRunTime \ 2, 6).ToString, MapX1, PgWidth, (MapX2 - MapX1) - gcTriasStartEnd, startpoint, objForm.VSPrinter, False, "")

                SubPrtMuteSet(SFormKey, 216, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX2 + gcTriasDaily, PgWidth, MapX4 - MapX3, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 254, 1, objForm.VSPrinter, LOutput, StrSub)
                ' dScanSpeed is printed unscaled, with the label for id 254 passed as the last
                ' argument.
                SubPrintNumeric(dScanSpeed, MapX2, PgWidth, MapX4 - MapX3, startpoint, objForm.VSPrinter, , 1, , , LOutput(0))

                ''客扱い情報
                PgWidth = PgWidth + startpoint

                '①入庫時刻
                SubPrtMuteSet(SFormKey, 217, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0 + gcTriasDaily, PgWidth, MapX1 - MapX0, startpoint, objForm.VSPrinter)

                SubPrintDate(FncChangeTime(dAllEndTime, 6), MapX0, PgWidth, MapX1 - 650, startpoint, objForm.VSPrinter, False, "")

                PgWidth = PgWidth + 600
                '管理課印字
                .FontName = "ＭＳ Ｐゴシック"
                .FontBold = True
                .FontSize = 11


                SubPrtMuteSet(SFormKey, 218, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0, PgWidth, MapX3 - MapX0, startpoint, objForm.VSPrinter)

                PgWidth = PgWidth + startpoint + 10

                .DrawLine(MapX0, PgWidth, MapX3, PgWidth)


                PgWidth = PgWidth + 50

                .FontName = "ＭＳ 明朝"
                .FontSize = 8
                .FontBold = False


                SubPrtMuteSet(SFormKey, 219, 1, objForm.VSPrinter, LOutput, StrSub)
                ' Each area cell prints its label followed directly by the matching Area column
                ' text. Area1 to Area4 fill one row across MapX0 to MapX3, and Area5 to Area8 fill
                ' the next row with the same X bounds.
                SubPrintString(LOutput(0) & pobjRowBasic("Area1").ToString, MapX0 + gcTriasDaily, PgWidth, MapXA1 - MapX0, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 220, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area2").ToString, MapXA1 + gcTriasDaily, PgWidth, MapXA2 - MapXA1, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 221, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area3").ToString, MapXA2 + gcTriasDaily, PgWidth, MapXA3 - MapXA2, startpoint, objForm.VSPrinter)

                SubPrtMuteSet(SFormKey, 222, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area4").ToString, MapXA3 + gcTriasDaily, PgWidth, MapX3 - MapXA3, startpoint, objForm.VSPrinter)
                PgWidth = PgWidth + startpoint
                SubPrtMuteSet(SFormKey, 223, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area5").ToString, MapX0 + gcTriasDaily, PgWidth, MapXA1 - MapX0, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 224, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area6").ToString, MapXA1 + gcTriasDaily, PgWidth, MapXA2 - MapXA1, startpoint, objForm.VSPrinter)

                SubPrtMuteSet(SFormKey, 225, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area7").ToString, MapXA2 + gcTriasDaily, PgWidth, MapXA3 - MapXA2, startpoint, objForm.VSPrinter)

                SubPrtMuteSet(SFormKey, 226, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) & pobjRowBasic("Area8").ToString, MapXA3 + gcTriasDaily, PgWidth, MapX3 - MapXA3, startpoint, objForm.VSPrinter)

                PgWidth = PgWidth + 600

                .FontName = "ＭＳ Ｐゴシック"
                .FontBold = True
                .FontSize = 11

                'データ区分(運転者区分）
                SubPrtMuteSet(SFormKey, 227, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX0, PgWidth, MapX1 - MapX0, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 228, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapX1, PgWidth, MapX2 - MapX1, startpoint, objForm.VSPrinter)
                PgWidth = PgWidth + startpoint + 10

                .DrawLine(MapX0, PgWidth, MapX1 - 700, PgWidth)
                ' This underline runs 200 past MapX2, which matches the wider field given to the
                ' section name printed below it.
                .DrawLine(MapX1, PgWidth, MapX2 + 200 _
                        , PgWidth)

                PgWidth = PgWidth + 50

                .FontName = "ＭＳ 明朝"
                .FontSize = 8
                .FontBold = False
                '入力日時
                SubPrintDate(pobjRowBasic("ReadDate").ToString, MapX0 + gcTriasDaily, PgWidth, MapX1 - 1550, startpoint, objForm.VSPrinter)
                '管理課名
                SubPrintString(gStrKanriNm, MapX1 + gcTriasDaily, PgWidth, MapX2 - MapX1 + 200, startpoint, objForm.VSPrinter)

                PgWidth = PgWidth + 600
                .FontName = "ＭＳ Ｐゴシック"
                .FontBold = True
                .FontSize = 11

                ' Three entries are requested: the first and the third wrap the page date
                ' formatted as yyyy/MM/dd, and the second is not printed here.
                SubPrtMuteSet(SFormKey, 229, 3, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0) _
                & Format(printStartPageDate, "yyyy/MM/dd") _
                & LOutput(2), MapXD0, PgWidth, MapXD4 - MapXD0, startpoint, objForm.VSPrinter)
                PgWidth = PgWidth + startpoint + 10

                ' This underline ends at MapXD3, so it covers the first three summary columns but
                ' not the last 2200-wide one.
                .DrawLine(MapXD0, PgWidth, MapXD3, PgWidth)

                PgWidth = PgWidth + 50

                .FontName = "ＭＳ 明朝"
                .FontSize = 8
                .FontBold = False
                'アナログ車を判定しない
                SubPrtMuteSet(SFormKey, 231, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapXD0 + gcTriasDaily, PgWidth, MapXD1 - MapXD0, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 232, 1, objForm.VSPrinter, LOutput, StrSub)
                ' The day's distance is the end read's lEndDistance minus the start read's
                ' lStartDistance, divided by 100; a difference of 12345 gives 123.45.
                SubPrintNumeric((tbExpandEnd.lEndDistance - tbExpandStart.lStartDistance) / 100, MapXD0, PgWidth, (MapXD1 - MapXD0) - gcTriasStartEnd, startpoint, objForm.VSPrinter, , 1, False, , LOutput(0))

                SubPrtMuteSet(SFormKey, 233, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapXD1 + gcTriasDaily, PgWidth, MapXD2 - MapXD1, startpoint, objForm.VSPrinter)
                SubPrtMuteSet(SFormKey, 234, 1, objForm.VSPrinter, LOutput, StrSub)
                ' lMaxSpeed is divided by 10, so a stored value of 853 prints as 85.3.
                SubPrintNumeric(tbMaxSpeed.lMaxSpeed / 10, MapXD1, PgWidth, (MapXD2 - MapXD1) - 400, startpoint, objForm.VSPrinter, True, 1, , , LOutput(0))
                SubPrtMuteSet(SFormKey, 235, 1, objForm.VSPrinter, LOutput, StrSub)
                SubPrintString(LOutput(0), MapXD2 + gcTriasDaily, PgWidth, MapXD3 - MapXD2, startpoint, objForm.VSPrinter)

                ' plRunTime is halved and added as seconds to the 1970 base, and only HH:mm:ss is
                ' printed, so it appears as a clock value: 7200 becomes 3600 seconds, shown as
                ' 01:00:00. Totals of 24 hours or more wrap around.
                SubPrintDate(dtFrom.AddSeconds(plRunTime / 2), MapXD2 - 200, PgWidth, MapXD3 - MapXD2, startpoint, objForm.VSPrinter, , "HH:mm:ss")

            End With

        Catch ex As Exception
            ' Any exception stops drawing where it occurs and leaves a partly printed page. It is
            ' reported by FncRebootErrMsg with this method's name and Err.Description, and the Sub
            ' then returns normally.
            FncRebootErrMsg("DigiV99999.SubReport_Deji", Err.Description, "")
        End Try
    End Sub
    '----(デジタコ)----

#End Region

End Class
