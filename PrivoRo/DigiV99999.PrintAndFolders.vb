' Partial class holding the printing and folder helpers used when producing reports on a VSPrinter
' control. fncStartNippo sets up one DigiV00106F form and opens a document, then calls
' fncNippoPrint (through CLS99999) once per record. For each record, fncNippoPrint loads binary
' data, expands it through the DTSA_ calls and builds a list of stop times. It then uses
' SubGetPrintDate and pageCoutByTimeType to size the page range and hands each page to
' SubReport_Deji. The SubPrint* helpers each draw one text box and put the printer's font and
' alignment back afterwards. Shared state such as dtStopTimeList, strUpDown, TotalDistance,
' dtPrintTime and the CLS99999 globals carries data between these steps.
Partial Public Class DigiV99999
    ''' <summary>
    ''' Time range in which each start and end is split into a whole value and a separate
    ''' fractional-part field; fncNippoPrint fills a range with these four fields from the record
    ''' start and end, with both fractional parts zero, before calling DTSA_DataExpand.
    ''' </summary>
    Structure EXPANDDATA_RANGETIME_TBL
        '処理開始時間
        Dim lStart As Integer
        '処理開始時間小数点以下
        Dim lStart_05sec As Integer
        '処理終了時間
        Dim lEnd As Integer
        '処理終了時間小数点以下
        Dim lEnd_05sec As Integer
    End Structure

#Region " 科目項目閲覧機能用 "
    '========================================================
    '日報印刷機能用

    Structure EVENT_START_TBL
        ''' <summary>
        ''' Same four fields, in the same order, as EVENT_END_TBL, so a start record and an end
        ''' record share one layout.
        ''' </summary>
        Dim lTime As Integer
        Dim lDistance As Integer
        Dim lRoadKind As Integer
        Dim lCargoState As Integer
    End Structure

    Structure EVENT_END_TBL
        Dim lTime As Integer
        Dim lDistance As Integer
        Dim lRoadKind As Integer
        Dim lCargoState As Integer
    End Structure

    '指定時間の間の最高速度計測時間
    Structure EXPANDDATA_MAXSPEED
        ''' <summary>
        ''' Peak speed paired with the time it occurred, again split into a whole part and a
        ''' separate fractional field.
        ''' </summary>
        Dim lMaxSpeed As Integer
        Dim lTime As Integer
        Dim lTime05sec As Integer
    End Structure

    ''' <summary>
    ''' One stop interval: start and end each split into whole and fractional parts, plus the stop
    ''' length in lStopTime.
    ''' </summary>
    Structure EXPANDDATA_STOPTIME_TBL
        '停止開始時間
        Dim lStartTime As Integer
        '停止開始時間小数点以下
        Dim lStartTime05sec As Integer
        '停止終了時間
        Dim lEndTime As Integer
        '停止終了時間小数点以下
        Dim lEndTime05sec As Integer
        '停止時間
        Dim lStopTime As Integer
    End Structure

#End Region

    ''' <summary>
    ''' Converts a count of seconds into an hours-first text whose hour part can go past 24; pFlg
    ''' picks the layout, and 3, 5 or any other flag gives an empty string.
    ''' </summary>
    Public Function FncChangeTime(ByVal pdblsec As Double, pFlg As Integer) As String
        Dim dtmCangeTime As Date = "1970/01/01 00:00:00"
        Dim dtmTime As Date
        Dim tsTime As TimeSpan
        Dim strTempFormat As String = ""
        Dim strRetTime As String

        strTempFormat = ""
        strRetTime = ""
        Try
            ' Adding the seconds to the epoch and subtracting it again yields a TimeSpan whose
            ' TotalHours is not wrapped at 24. For example, 90061 seconds gives a TotalHours of
            ' about 25.017, printed as "25", while dtmTime reads 01:01:01 on the next day, so flag
            ' 6 returns "25:01:01".
            dtmTime = dtmCangeTime.AddSeconds(pdblsec)
            tsTime = dtmTime.Subtract(dtmCangeTime)
            strTempFormat = Format(Math.Truncate(tsTime.TotalHours), "00")
            Select Case pFlg
                Case 2 '"HH"
                    strRetTime = strTempFormat
                Case 4 '"HH:mm"
                    ' Minutes and seconds come from the clock time of dtmTime, which is correct
                    ' here because whole days and hours are already counted in the hour part.
                    strRetTime = strTempFormat & ":" & Format(dtmTime, "mm")
                Case 3, 5
                Case 6 '"HH:mm:ss"
                    strRetTime = strTempFormat & ":" & Format(dtmTime, "mm:ss")
                Case Else
            End Select

        Catch ex As Exception
            ' On an error the empty string set above is returned.
            Call FncRebootErrMsg("DigiV99999.FncChangeTime", Err.Description)
        End Try
        Return strRetTime

    End Function

    ''' <summary>
    ''' Draws one string in a text box. pblnWide selects the wide or narrow printer font, pblnTitle
    ''' centres the text, and pblnRight overrides both to right-align. The control's previous font
    ''' and alignment are saved first and restored afterwards, so calls can be mixed freely.
    ''' </summary>
    Public Sub SubPrintString(ByVal pstrValue As String, ByVal pintXs As Integer, ByVal pintYs As Integer, _
                              ByVal pintWidth As Integer, ByVal pintHeight As Integer, ByRef pVsPrt As AxVSPrinter8Lib.AxVSPrinter, _
                              Optional ByVal pblnWide As Boolean = True, Optional ByVal pblnTitle As Boolean = False, _
                              Optional ByVal pblnShade As Boolean = False, Optional ByVal pblnWrap As Boolean = False, _
                              Optional ByVal pblnRight As Boolean = False)

        Dim strTempPrintFont As String = ""
        Dim intTextalign As Integer

        Try
            With pVsPrt
                strTempPrintFont = .FontName
                intTextalign = .TextAlign
                If pblnWide Then '全角だったらTrue
                    .FontName = PrinterFontStrintWide
                Else
                    .FontName = PrinterFontStrintNarrow
                End If

                '印字項目の時には中央寄せ
                If pblnTitle Then
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taCenterMiddle
                Else
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taLeftMiddle
                End If

                '右揃えの場合
                If pblnRight Then
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taRightMiddle
                End If

                ' The fifth and last flags passed are wrap and shade; the unnamed False in between
                ' is always passed as False by this helper.
                .TextBox(pstrValue, pintXs, pintYs, pintWidth, _
                                             pintHeight, pblnWrap, False, pblnShade)

                .FontName = strTempPrintFont
                .TextAlign = intTextalign
            End With

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.SubPrintString", Err.Description)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Prints a number right-aligned in the numeric font. The format is built from a grouping part
    ''' and a decimal part. For example, 1234.5 with pblnKeta True, pintDecPos 1 and pblnDspZero
    ''' True uses "#,##0.0" and prints "1,234.5". pstrOptRight is placed before the number and
    ''' pstrOptLeft after it.
    ''' </summary>
    Public Sub SubPrintNumeric(ByVal pdblValue As Double, ByVal pintXs As Integer, ByVal pintYs As Integer, ByVal pintWidth As Integer, _
                                ByVal pintHeight As Integer, ByRef pVsPrt As AxVSPrinter8Lib.AxVSPrinter, Optional ByVal pblnKeta As Boolean = True, _
                                Optional ByVal pintDecPos As Integer = 0, Optional ByVal pblnDspZero As Boolean = True, _
                                Optional ByVal pstrOptRight As String = "", Optional ByVal pstrOptLeft As String = "", _
                                Optional ByVal pblnShade As Boolean = False)

        Dim intloop As Integer
        Dim strTempPrintFont As String = ""
        Dim strDecPo As String
        Dim strKetaWk As String
        Dim strFormat As String
        Dim strPrintValue As String = ""
        Dim intTextalign As Integer

        strDecPo = ""
        strKetaWk = ""
        strFormat = ""
        strPrintValue = ""

        Try
            With pVsPrt
                ' The "0" placeholder forces a digit when the value is zero; the "#"-only patterns
                ' print nothing for zero, so with pblnKeta True and pblnDspZero False a value of 0
                ' becomes an empty string plus any prefix or suffix.
                If pblnDspZero Then '0表示する場合
                    If pblnKeta Then
                        strKetaWk = "#,##0" '3桁表示の場合は#,##0(例：1,234,567)
                    Else
                        strKetaWk = "###0" '3桁表示でない場合は###0(例：123456)
                    End If

                Else '0表示しない場合
                    If pblnKeta Then
                        strKetaWk = "#,###"
                    Else
                        strKetaWk = "####"
                    End If

                End If

                '小数点位置がある場合
                If pintDecPos <= 0 Then  '0以下の場合は小数点は表示しない
                    strDecPo = ""
                Else
                    strDecPo = "."
                    For intloop = 1 To pintDecPos
                        strDecPo = strDecPo & "0"
                    Next
                End If

                strFormat = strKetaWk & strDecPo

                ' Only when both pblnKeta and pblnDspZero are False does the value skip formatting
                ' and print as plain text. In that case pintDecPos has no effect, and zero prints
                ' as "0".
                If pblnKeta Or pblnDspZero Then
                    strPrintValue = pstrOptRight & Format(pdblValue, strFormat) & pstrOptLeft
                Else
                    strPrintValue = pstrOptRight & pdblValue & pstrOptLeft
                End If

                strTempPrintFont = .FontName
                intTextalign = .TextAlign
                .FontName = PrinterFontNumeric
                .TextAlign = VSPrinter8Lib.TextAlignSettings.taRightMiddle
                .TextBox(strPrintValue, pintXs, pintYs, pintWidth, pintHeight, False, False, pblnShade)

                .FontName = strTempPrintFont
                .TextAlign = intTextalign
            End With

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.SubPrintNumeric", Err.Description)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Prints a date string in the date font, centred or, with pblnRight, right-aligned. With
    ''' pblnFormat True, text that IsDate accepts is converted and formatted with pstrFormat, which
    ''' defaults to year through seconds. Other text is passed to Format as a string. With
    ''' pblnFormat False the text is printed as given.
    ''' </summary>
    Public Sub SubPrintDate(ByVal pstrValue As String, ByVal pintXs As Integer, ByVal pintYs As Integer, _
                            ByVal pintWidth As Integer, ByVal pintHeight As Integer, ByRef pVsPrt As AxVSPrinter8Lib.AxVSPrinter, _
                            Optional ByVal pblnFormat As Boolean = True, Optional ByVal pstrFormat As String = "yyyy/MM/dd HH:mm:ss", _
                            Optional ByVal pblnRight As Boolean = False, Optional ByVal pblnShade As Boolean = False)

        Dim strTempPrintFont As String = ""
        Dim intTextalign As Integer
        Dim strPrintData As String = ""
        Dim strPrintValue As String

        strPrintValue = ""
        Try
            With pVsPrt

                If pblnFormat Then
                    If IsDate(pstrValue) Then
                        strPrintData = (Format(CDate(pstrValue), pstrFormat))
                    Else
                        strPrintData = (Format((pstrValue), pstrFormat))
                    End If
                Else
                    strPrintData = pstrValue
                End If

                strTempPrintFont = .FontName
                intTextalign = .TextAlign
                .FontName = PrinterFontDate

                '右揃えの場合
                If pblnRight Then
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taRightMiddle
                Else
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taCenterMiddle
                End If

                .TextBox(strPrintData, pintXs, pintYs, pintWidth, pintHeight, False, False, pblnShade)

                .FontName = strTempPrintFont
                .TextAlign = intTextalign

            End With

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.SubPrintDate", Err.Description)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as SubPrintDate, but it uses the date-time font and a default format without the
    ''' year ("MM/dd HH:mm:ss").
    ''' </summary>
    Public Sub SubPrintDate2(ByVal pstrValue As String, ByVal pintXs As Integer, ByVal pintYs As Integer, _
                            ByVal pintWidth As Integer, ByVal pintHeight As Integer, ByRef pVsPrt As AxVSPrinter8Lib.AxVSPrinter, _
                            Optional ByVal pblnFormat As Boolean = True, Optional ByVal pstrFormat As String = "MM/dd HH:mm:ss", _
                            Optional ByVal pblnRight As Boolean = False, Optional ByVal pblnShade As Boolean = False)

        Dim strTempPrintFont As String = ""
        Dim intTextalign As Integer
        Dim strPrintData As String = ""
        Dim strPrintValue As String

        strPrintValue = ""
        Try
            With pVsPrt

                If pblnFormat Then
                    If IsDate(pstrValue) Then
                        strPrintData = (Format(CDate(pstrValue), pstrFormat))
                    Else
                        strPrintData = (Format((pstrValue), pstrFormat))
                    End If
                Else
                    strPrintData = pstrValue
                End If

                strTempPrintFont = .FontName
                intTextalign = .TextAlign
                .FontName = PrinterFontDateTime

                '右揃えの場合
                If pblnRight Then
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taRightMiddle
                Else
                    .TextAlign = VSPrinter8Lib.TextAlignSettings.taCenterMiddle
                End If

                .TextBox(strPrintData, pintXs, pintYs, pintWidth, pintHeight, False, False, pblnShade)

                .FontName = strTempPrintFont
                .TextAlign = intTextalign

            End With

        Catch ex As Exception
            ' The error source passed here is the SubPrintDate name, so error messages from both
            ' date helpers look alike.
            Call FncRebootErrMsg("DigiV99999.SubPrintDate", Err.Description)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' With pintChg 0 the value is scaled down and cut to one decimal place without rounding: 12345
    ''' becomes 123.45, then 123 after Fix, then 12.3. Any other pintChg multiplies by 1000 instead.
    ''' On an error the function returns 0.
    ''' </summary>
    Public Function FncChangeKyori(ByVal pdblValue As Double, Optional ByVal pintChg As Integer = 0) As Double

        Try
            If pintChg = 0 Then
                Dim strWork As Double
                '数値の変換
                strWork = pdblValue * 0.01
                ' Fix truncates toward zero, so negative inputs are cut upward; for example -12345
                ' gives -12.3 rather than -12.4.
                strWork = Fix(strWork)
                strWork = strWork * 0.1

                FncChangeKyori = strWork
            Else
                FncChangeKyori = pdblValue * 1000
            End If

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.FncChangeKyori", Err.Description)
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Opens a folder picker starting at pstrPath and returns the chosen folder, or an empty string
    ''' on Cancel or on an error.
    ''' </summary>
    Public Function FncFolderBrowserDialog(ByVal pstrPath As String) As String

        Dim mcFolderBrowserDialog As New FolderBrowserDialog
        FncFolderBrowserDialog = ""

        Try
            mcFolderBrowserDialog.SelectedPath = pstrPath
            mcFolderBrowserDialog.ShowNewFolderButton = True
            If mcFolderBrowserDialog.ShowDialog() = DialogResult.OK Then
                FncFolderBrowserDialog = mcFolderBrowserDialog.SelectedPath
            End If

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.FncFolderBrowserDialog", Err.Description)
        Finally
            ' Disposeで現在のインスタンスを破棄する。
            mcFolderBrowserDialog.Dispose()
            mcFolderBrowserDialog = Nothing
        End Try

    End Function

#Region " ディレクトリ処理機能メイン "
    '********************************************
    '機能       : フォルダ処理機能
    '           :
    '   IN      : ByVal strPath -> ディレクトリ文字列
    '   OUT     : Function FncFolderOperation -> Boolean (FALSE=不正)
    '********************************************
    Public Function FncFolderOperation(ByVal pstrPath As String) As Boolean

        Dim strDrv As String = ""
        Dim strMsgCode As String = ""

        ' Starts as False, so every early exit and every caught exception reports the path as
        ' unusable.
        FncFolderOperation = False

        Try
            'フォルダパスが設定されているかのチェック
            If pstrPath.ToString.Trim = "" Then
                Call CLS99999.FncReadErrMsg(gcErrCode9, strMsgCode)
                Exit Function
            End If

            ' Splitting a UNC path such as "\\srv\share\dir" gives "", "", "srv", "share", "dir".
            ' Because of that, index 3 must exist before the server and share root can be rebuilt.
            ' A local path such as "C:\data" gives "C:\" as its root.
            Dim lpszSaveDataPart() As String = Split(pstrPath, "\")
            'ネットワークドライブかどうかの判定
            If Left$(pstrPath, 1) = "\" Then
                If UBound(lpszSaveDataPart) < 3 Then
                    Call CLS99999.FncReadErrMsg(gcErrCode23, strMsgCode)
                    Exit Function
                End If
                strDrv = "\\" & lpszSaveDataPart(2) & "\" & lpszSaveDataPart(3)
            Else
                strDrv = lpszSaveDataPart(0) & "\"
            End If

            'ドライブの存在するかのチェック
            If System.IO.Directory.Exists(strDrv) Then
            Else
                Call CLS99999.FncReadErrMsg(gcErrCode24, strMsgCode)
            End If

            'フォルダの存在するかのチェック
            If System.IO.Directory.Exists(pstrPath) Then
            Else
                ' The gcErrCode25 message is treated as a yes/no question; No leaves the result
                ' False, and any other answer creates the folder, including missing parent
                ' folders.
                If CLS99999.FncReadErrMsg(gcErrCode25, strMsgCode) = MsgBoxResult.No Then
                    Exit Function
                Else
                    System.IO.Directory.CreateDirectory(pstrPath)
                End If

            End If

            FncFolderOperation = True

        Catch ex As Exception
            Call FncRebootErrMsg("DigiV99999.FncFolderOperation", Err.Description)
        End Try

    End Function

#Region "VSPRINTER8 バイナリ日報の印刷"

#Region "日報印刷公開機能"

    ''' <summary>
    ''' Prints or previews every record in pStcNippo as one VSPrinter document. It returns
    ''' M99_SUCCESS, or M99_PRINT_ERR as soon as a record fails. A Nothing array returns success
    ''' without creating the form. An empty array still ends the document and shows or prints it.
    ''' </summary>
    Public Function fncStartNippo(ByVal pStcNippo() As StcNippo, _
                                  ByVal pBlnPreview As Boolean, _
                                  ByVal pPatturn As Integer, _
                                  Optional ByVal pTimeType As Object = 24) As Integer

        Dim objForm As DigiV00106F
        Dim lngRtnCode As Integer = 0
        Dim lngI As Integer = 0

        Try
            fncStartNippo = M99_SUCCESS

            If pStcNippo Is Nothing Then Exit Function
            objForm = New DigiV00106F
            objForm.SubMulti_Language()
            'ｾｯﾄｱｯﾌﾟ
            With objForm.VSPrinter
                .Zoom = 70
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
                .PenColor = System.Drawing.Color.Black
                .FontBold = False
            End With

            objForm.VSPrinter.StartDoc()
            objForm.VSPrinter.Preview = pBlnPreview

            ' Shared totals are cleared once per document, not per record, so values accumulated
            ' while printing one record carry into the next.
            strUpDown = ""
            TotalDistance = 0

            For lngI = 0 To (pStcNippo.Length - 1)
                lngRtnCode = CLS99999.fncNippoPrint(objForm, _
                                                pStcNippo(lngI).StrDriverCD, _
                                                pStcNippo(lngI).StrCarCD, _
                                                pStcNippo(lngI).DatTimeS, _
                                                pStcNippo(lngI).DatTimeE, _
                                                pStcNippo(lngI).StrEdaNo, _
                                                (lngI + 1), _
                                                pPatturn, _
                                                pTimeType)
                ' Any non-zero code discards the unfinished document and the form before
                ' returning, so nothing partial is printed.
                If lngRtnCode <> 0 Then
                    objForm.VSPrinter.KillDoc()
                    objForm.Dispose()
                    Return M99_PRINT_ERR
                End If
            Next lngI

            objForm.VSPrinter.EndDoc()

            ' Preview shows the form modally and waits; otherwise the finished document goes
            ' straight to the printer.
            If pBlnPreview Then
                objForm.ShowDialog()
            Else
                objForm.VSPrinter.PrintDoc()
            End If

            objForm.VSPrinter.KillDoc()
            objForm.Dispose()

            fncStartNippo = M99_SUCCESS
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV99999.fncStartNippo", Err.Description)
            If objForm IsNot Nothing Then objForm.Dispose()
            fncStartNippo = M99_PRINT_ERR
        End Try


    End Function

    '*************************************************************
    '機能       : 日報印刷
    '           :
    '   IN      : objForm -> フォーム
    '             
    '   OUT     : 戻り値 -> M99_SUCCESS  = 0 正常終了 
    '                    -> M99_PRINT_ERR  = -1 メイン印刷時エラー
    '             
    '   備考    : 
    '*************************************************************
    Public Function fncNippoPrint(ByVal objForm As DigiV00106F, _
                                  ByVal pDriverCd As String, _
                                  ByVal pCarCd As String, _
                                  ByVal pTimeS As Date, _
                                  ByVal pTimeE As Date, _
                                  ByVal pEdaNo As String, _
                                  ByVal pCnt As Integer, _
                                  ByVal pPatturn As Integer, _
                                  Optional ByVal pTimeType As Object = 24) As Integer

        ' True for every record after the first, so each new record begins on a fresh page.
        Dim pblnNewPg As Boolean = False
        Dim lngGettingPoint As Long = 0
        Dim lngRtnCode As Long
        Dim mrecBasic As DataRowView
        Dim mrecEvent As DataRowView
        Dim dtlEventData As DataView = New DataView
        Dim dtlPrintData As DataView = New DataView
        Dim intPageNum As Integer
        Dim strIniFile As String = ""
        Dim dtmPrintStartDate As Date
        Dim dtmPrintEndDate As Date
        Dim lngTotalPage As Long

        fncNippoPrint = M99_SUCCESS

        Try

            dtPrintTime = Now
            ' Fills strIniFile for the data load below and for the error message if that load
            ' fails.
            Call CLS99999.FncIniRead(strIniFile)

            With objForm
                If pCnt = 1 Then
                    pblnNewPg = False
                Else
                    pblnNewPg = True
                End If

                'スペックシート・事象データの取得==========================================
                If CLS99999.FncBinFileToDataTable(pDriverCd, pCarCd, pTimeS, pTimeS, pEdaNo, strIniFile, 0) = False Then
                    CLS99999.FncReadErrMsg(gcErrCode13, strIniFile)
                    Exit Function
                Else
                    'バイナリデータの時間でデータを拡張する
                    CLS99999.grEXPANDDATA_RANGETIME_TBL.lStart = CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime
                    CLS99999.grEXPANDDATA_RANGETIME_TBL.lStart_05sec = 0
                    CLS99999.grEXPANDDATA_RANGETIME_TBL.lEnd = CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndTime
                    CLS99999.grEXPANDDATA_RANGETIME_TBL.lEnd_05sec = 0

                    lngRtnCode = DTSA_DataExpand(CLS99999.grSEARCH_FILE(0).strFilePath, CLS99999.grEXPANDDATA_RANGETIME_TBL)
                    If lngRtnCode <> M99_SUCCESS Then
                        ' FncDLLErr decides whether a DLL error stops printing; when it returns
                        ' True, processing goes on despite the error code.
                        If CLS99999.FncDLLErr(lngRtnCode) = False Then
                            Return M99_PRINT_ERR
                        End If
                    End If

                    '拡張テーブルの情報を取得する
                    lngRtnCode = DTSA_GetExpandDataInfo(CLS99999.grEXPDATAINFO_TIME_TBL, _
                                                        CLS99999.grEXPDATAINFO_NAME_TBL, _
                                                        CLS99999.grEXPDATAINFO_RUN_TBL)

                    If lngRtnCode <> M99_SUCCESS Then
                        If CLS99999.FncDLLErr(lngRtnCode) = False Then
                            Return M99_PRINT_ERR
                        End If
                    End If

                    '拡張ファイルより停止時間一覧を作成
                    Dim intRec As Integer
                    Dim lngStartTime As Integer
                    Dim intStart05Sec As Integer
                    intRec = 0
                    lngStartTime = CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime
                    intStart05Sec = 0
                    ' Collects stop intervals one at a time, each search starting where the
                    ' previous stop ended. ReDim Preserve grows the array by one slot per call.
                    ' The loop ends on the first non-success code, and the last slot holds the
                    ' result of that final call. If the info call above returned an error that
                    ' FncDLLErr allowed, the loop does not run at all.
                    Do While lngRtnCode = M99_SUCCESS
                        ReDim Preserve dtStopTimeList(intRec)
                        lngRtnCode = DTSA_GetStopTime(lngStartTime, intStart05Sec, 0, dtStopTimeList(intRec))
                        lngStartTime = dtStopTimeList(intRec).lEndTime
                        intStart05Sec = dtStopTimeList(intRec).lEndTime05sec
                        intRec = intRec + 1
                    Loop

                    'パフォーマンス対応====================================================
                    dtlPrintData.Table = CLS99999.gdtBasic
                    ' Only the first basic row is used; its SearchYmd value is placed unquoted
                    ' into the event filter, so only events with that value are printed.
                    mrecBasic = dtlPrintData.Item(0)

                    dtlEventData.Table = CLS99999.gdtEvent
                    dtlEventData.RowFilter = "SearchYmd = " & mrecBasic("SearchYmd").ToString & " "
                    '======================================================================

                    'イベントポイント初期化
                    lngGettingPoint = 0
                    ' The outputs land in the order of SubGetPrintDate's parameters, so
                    ' dtmPrintEndDate receives the aligned range start and dtmPrintStartDate the
                    ' aligned end. pageCoutByTimeType is then called with them in that same order.
                    Call SubGetPrintDate(dtmPrintEndDate, dtmPrintStartDate, pTimeType)

                    lngTotalPage = CLS99999.pageCoutByTimeType(dtmPrintEndDate, dtmPrintStartDate, pTimeType)
                    For intPageNum = 1 To lngTotalPage

                        If pblnNewPg Then
                            objForm.VSPrinter.NewPage()
                        End If
                        pblnNewPg = True

                        Dim pageStartDate As Date

                        ' Below one, pTimeType is a fraction of an hour: page n starts (n - 1) *
                        ' pTimeType * 60 minutes after RecStart and is pulled back to a multiple
                        ' of that width. For example, with 0.5, page 3 and RecStart 10:47, the
                        ' start is 11:47 minus 17 minutes, giving 11:30:00.
                        If pTimeType < 1 Then
                            pageStartDate = DateAdd(DateInterval.Minute, pTimeType * 60 * (intPageNum - 1), CLS99999.gdtBasic.Item(0).RecStart)
                            pageStartDate = pageStartDate.AddMinutes(-(pageStartDate.Minute Mod (pTimeType * 60)))
                            pageStartDate = CDate(Format(pageStartDate, "yyyy/MM/dd HH:mm:00"))
                        Else
                            ' From one up, page n starts (n - 1) * pTimeType hours after RecStart,
                            ' is pulled back to a multiple of pTimeType hours and has its minutes
                            ' cleared. For example, with 6, page 2 and RecStart 07:20, the start
                            ' is 13:20 minus 1 hour, giving 12:00:00.
                            pageStartDate = DateAdd(DateInterval.Hour, pTimeType * (intPageNum - 1), CLS99999.gdtBasic.Item(0).RecStart)
                            pageStartDate = pageStartDate.AddHours(-(pageStartDate.Hour Mod pTimeType))
                            pageStartDate = CDate(Format(pageStartDate, "yyyy/MM/dd HH:00:00"))
                        End If
                        Call CLS99999.SubReport_Deji(objForm, mrecBasic, _
                                       dtlEventData, pageStartDate, intPageNum, CLng(lngTotalPage), pTimeType)

                    Next intPageNum

                End If
            End With

            fncNippoPrint = M99_SUCCESS

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV99999.fncNippoPrint", Err.Description)
            fncNippoPrint = M99_PRINT_ERR
        Finally
            ' The views are disposed on every exit path, including the early returns on DLL
            ' errors.
            If (Not (dtlPrintData) Is Nothing) Then
                dtlPrintData.Dispose()
            End If
            If (Not (dtlEventData) Is Nothing) Then
                dtlEventData.Dispose()
            End If
            dtlPrintData = Nothing
            mrecBasic = Nothing
            dtlEventData = Nothing
            mrecEvent = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Counts pages by ceiling division. From pTimeType 1 upward, the span is counted in whole
    ''' hours plus one, so a full day (00:00:00 to 23:59:59) gives 24 hours, which is 1 page at 24
    ''' or 4 pages at 6. Below 1, the span is counted in minutes plus one and split into fixed
    ''' 4-minute pages whatever the fraction is. A negative remainder, which comes from a reversed
    ''' range, gives 1 page. With no return type declared, the result is an Object.
    ''' </summary>
    Public Function pageCoutByTimeType(ByVal dStartDate As Date, ByVal dEndDate As Date, Optional ByVal pTimeType As Object = 24)

        If pTimeType >= 1 Then
            Dim intHour As Long = DateDiff(DateInterval.Hour, dStartDate, dEndDate) + 1
            If (intHour / pTimeType) - (intHour \ pTimeType) = 0 Then
                pageCoutByTimeType = intHour \ pTimeType
            ElseIf (intHour / pTimeType) - (intHour \ pTimeType) > 0 Then
                pageCoutByTimeType = (intHour \ pTimeType) + 1
            Else
                pageCoutByTimeType = 1
            End If
        Else
            Dim lngMinutes As Long = DateDiff(DateInterval.Minute, dStartDate, dEndDate) + 1
            If (lngMinutes Mod 4) = 0 Then
                pageCoutByTimeType = lngMinutes / 4
            ElseIf (lngMinutes Mod 4) > 0 Then
                pageCoutByTimeType = Fix(lngMinutes / 4) + 1
            Else
                pageCoutByTimeType = 1
            End If
        End If
    End Function

    ''' <summary>
    ''' Draws a solid red triangle pointing down, with its tip at (intX, intY) and a 150-unit-wide
    ''' base 150 units above. The red brush, solid style and red pen stay set on the control after
    ''' the call.
    ''' </summary>
    Public Sub drowP(ByVal objForm As DigiV00106F, ByVal intX As Long, ByVal intY As Long)

        With objForm.VSPrinter
            .BrushColor = Drawing.Color.Red
            .BrushStyle = VSPrinter8Lib.BrushStyleSettings.bsSolid
            .PenColor = Drawing.Color.Red
            .Polygon = intX & " " & intY & "," & _
                      intX - (75) & " " & intY - (150) & "," & _
                        intX + (75) & " " & intY - (150)
        End With

    End Sub

    '値を丸めする処理を行う
    Public Sub SubGetPrintDate(ByRef printStartDate As Date, ByRef printEndDate As Date, Optional ByVal pTimeType As Object = 24)

        ' Finds the page window that contains the recording's start and the one that contains its
        ' end. The windows are laid out from midnight of the start day to 23:59:59 of the end day.
        ' Each window is pTimeType hours long, or 4 minutes when pTimeType is below 1, and ends
        ' one second before the next begins. For example, with 6 and a recording from 07:20 to
        ' 15:10, the outputs are 06:00:00 and 17:59:59.
        Dim currentStartDate As Date
        Dim currentEndDate As Date
        Dim intPageNum As Long
        Dim lngTotalPage As Long
        Dim dtmActStartDate As Date
        Dim dtmActEndDate As Date
        Dim dtmRecStartDate As Date
        Dim dtmRecEndDate As Date

        Try
            ' Formatting to whole seconds and parsing back drops any fraction of a second, so the
            ' containment tests below compare at one-second resolution.
            dtmRecStartDate = CDate(Format(CLS99999.gdtBasic.Item(0).RecStart, "yyyy/MM/dd HH:mm:ss"))
            dtmRecEndDate = CDate(Format(CLS99999.gdtBasic.Item(0).RecEnd, "yyyy/MM/dd HH:mm:ss"))
            dtmActStartDate = CDate(Format(CLS99999.gdtBasic.Item(0).RecStart, "yyyy/MM/dd 00:00:00"))
            dtmActEndDate = CDate(Format(CLS99999.gdtBasic.Item(0).RecEnd, "yyyy/MM/dd 23:59:59"))

            lngTotalPage = pageCoutByTimeType(dtmActStartDate, dtmActEndDate, pTimeType)
            currentStartDate = dtmActStartDate
            For intPageNum = 1 To lngTotalPage

                If pTimeType >= 1 Then
                    currentEndDate = DateAdd(DateInterval.Hour, pTimeType, currentStartDate)
                Else
                    currentEndDate = DateAdd(DateInterval.Minute, 4, currentStartDate)
                End If
                currentEndDate = DateAdd(DateInterval.Second, -1, currentEndDate)

                ' If no window contains a boundary, the matching ByRef output keeps the value it
                ' came in with; an exception has the same effect, since the catch is empty.
                If (currentStartDate <= dtmRecStartDate) And _
                   (dtmRecStartDate <= currentEndDate) Then
                    printStartDate = currentStartDate
                End If
                If (currentStartDate <= dtmRecEndDate) And _
                   (dtmRecEndDate <= currentEndDate) Then
                    printEndDate = currentEndDate
                End If

                ' The next window starts one second after the current end, so consecutive windows
                ' neither overlap nor leave a gap.
                currentStartDate = DateAdd(DateInterval.Second, 1, currentEndDate)

            Next
        Catch ex As Exception

        End Try

    End Sub

#End Region

#End Region
#End Region

End Class
