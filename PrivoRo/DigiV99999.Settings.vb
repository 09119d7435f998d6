' Holds the shared state of the DigiV99999 class and the routines that load and save its settings.
' FncIniRead fills grGeneral, grPathName, grFileName and grSetting from the ini file named by
' gcIniName, using FncIniApiStr and FncIniApiDec, and expands a %NAME% part in each folder path
' with FncGetenvironment. It then reads printer font names from the language file whose path it
' has just loaded, so the paths must be read before the fonts. FncMasterRead uses the data folder
' and master file names to load the crew and car files into gdtCrew and gdtCar through
' FncStreamReaderTo, and FncCboSet builds combo box lists from those tables, so the lists have
' rows only after the masters are read. FncIniUpdate writes selected values back one section at a
' time, and FncFormCtlMuteSet relabels a form and its nested controls from the language file. Each
' routine reports a caught exception through FncRebootErrMsg and returns a Boolean instead of
' throwing.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic

Partial Public Class DigiV99999


    '初期処理
    Public gcMsgtitle As String = "利用者ソフト"        ' メッセージボックス用汎用タイトル
    ''' <summary>
    ''' gdtCrew and gdtCar are filled by FncMasterRead and read by FncCboSet; FncStreamReaderTo only
    ''' appends rows, so reading the masters a second time adds to these tables rather than
    ''' replacing their contents.
    ''' </summary>
    Public gdtCrew As New Crew.CrewMasterTblDataTable       '航海士マスタ
    Public gdtCar As New Car.CarMasterTblDataTable          '車両マスタ
    Public gdtEvent As New EventData.EventDataTableDataTable
    Public gdtBasic As New Basic.BasicTableDataTable
    Public gStrKanriNm As String = ""        '管理名称
    Public gIntKanriNo As Integer = 0        '管理時コード
    Public gStrJyomuinCd As String = ""        '乗務員コード
    Public gStrSyaryoCd As String = ""        '車両コード

    '画像取込処理
    Public gdtKaisiYMD As Date = "1900/01/01 00:00:00"      ' Ｙ－Ｍ－Ｄ ｈ：ｍｍ：ｓｓ開始日時
    Public gStrEdaNo As String = ""        '枝番

    Public ii As Integer = 0
    Public ix As Integer = 0
    Public iy As Integer = 0
    Public ii2 As Integer = 0
    Public ix2 As Integer = 0
    Public iy2 As Integer = 0
    Public ii3 As Integer = 0
    Public ix3 As Integer = 0
    Public iy3 As Integer = 0
    Public strUpDown As String = ""
    Public TotalDistance As Integer = 0
    Public gstrSelectedRow1 As String = ""
    Public gstrSelectedRow2 As String = ""
    Public gstrSelectedRowList1 As String = ""
    Public gstrSelectedRowList2 As String = ""
    Public iDay As Integer = 0
    Public iii As Integer = 0
    Public dblGMaxSpeed_taihi As Double = 0.0
    Public dblHMaxSpeed_taihi As Double = 0.0

    '自動起動用


    Public flgAutoRead As Boolean = False
    Public flgAutoPrint As Boolean = False
    Public flgMinimize As Boolean = False

    '------------------------------------------------------------------------------------------------------------
    '   機能：iniファイル読み込み

    '   機能説明：iniファイルからiniを読み込む
    '------------------------------------------------------------------------------------------------------------
    Public Function FncIniRead(ByRef pErrMsg As String) As Boolean
        ' Settings are read in a fixed order, and pErrMsg is handed to each helper but not set in
        ' this function; a missing string key comes back empty and a missing numeric key comes
        ' back as 0.
        Try
            FncIniRead = False

            '会社名
            grGeneral.StrCompanyName = FncIniApiStr(gcsGeneral, gckCompanyName, gcIniName, pErrMsg)
            '営業所名
            grGeneral.StrBranchName = FncIniApiStr(gcsGeneral, gckBranchName, gcIniName, pErrMsg)
            '管理者パスワード１
            grGeneral.StrAdminName1 = FncIniApiStr(gcsGeneral, gckAdminName1, gcIniName, pErrMsg)
            '管理者パスワード１
            grGeneral.StrAdminPass1 = FncIniApiStr(gcsGeneral, gckAdminPass1, gcIniName, pErrMsg)
            '管理者パスワード２
            grGeneral.StrAdminName2 = FncIniApiStr(gcsGeneral, gckAdminName2, gcIniName, pErrMsg)
            '管理者パスワード２
            grGeneral.StrAdminPass2 = FncIniApiStr(gcsGeneral, gckAdminPass2, gcIniName, pErrMsg)
            '管理者パスワード３
            grGeneral.StrAdminName3 = FncIniApiStr(gcsGeneral, gckAdminName3, gcIniName, pErrMsg)
            '管理者パスワード３
            grGeneral.StrAdminPass3 = FncIniApiStr(gcsGeneral, gckAdminPass3, gcIniName, pErrMsg)
            '管理者パスワード４
            grGeneral.StrAdminName4 = FncIniApiStr(gcsGeneral, gckAdminName4, gcIniName, pErrMsg)
            '管理者パスワード４
            grGeneral.StrAdminPass4 = FncIniApiStr(gcsGeneral, gckAdminPass4, gcIniName, pErrMsg)
            '管理者パスワード５
            grGeneral.StrAdminName5 = FncIniApiStr(gcsGeneral, gckAdminName5, gcIniName, pErrMsg)
            '管理者パスワード５
            grGeneral.StrAdminPass5 = FncIniApiStr(gcsGeneral, gckAdminPass5, gcIniName, pErrMsg)
            '管理者パスワード６
            grGeneral.StrAdminName6 = FncIniApiStr(gcsGeneral, gckAdminName6, gcIniName, pErrMsg)
            '管理者パスワード６
            grGeneral.StrAdminPass6 = FncIniApiStr(gcsGeneral, gckAdminPass6, gcIniName, pErrMsg)
            '管理者パスワード７
            grGeneral.StrAdminName7 = FncIniApiStr(gcsGeneral, gckAdminName7, gcIniName, pErrMsg)
            '管理者パスワード７
            grGeneral.StrAdminPass7 = FncIniApiStr(gcsGeneral, gckAdminPass7, gcIniName, pErrMsg)
            '管理者パスワード８
            grGeneral.StrAdminName8 = FncIniApiStr(gcsGeneral, gckAdminName8, gcIniName, pErrMsg)
            '管理者パスワード８
            grGeneral.StrAdminPass8 = FncIniApiStr(gcsGeneral, gckAdminPass8, gcIniName, pErrMsg)
            '管理者パスワード９
            grGeneral.StrAdminName9 = FncIniApiStr(gcsGeneral, gckAdminName9, gcIniName, pErrMsg)
            '管理者パスワード９
            grGeneral.StrAdminPass9 = FncIniApiStr(gcsGeneral, gckAdminPass9, gcIniName, pErrMsg)
            '管理者パスワード１０
            grGeneral.StrAdminName10 = FncIniApiStr(gcsGeneral, gckAdminName10, gcIniName, pErrMsg)
            '管理者パスワード１０
            grGeneral.StrAdminPass10 = FncIniApiStr(gcsGeneral, gckAdminPass10, gcIniName, pErrMsg)
            '管理者パスワード１１
            grGeneral.StrAdminName11 = FncIniApiStr(gcsGeneral, gckAdminName11, gcIniName, pErrMsg)
            '管理者パスワード１１
            grGeneral.StrAdminPass11 = FncIniApiStr(gcsGeneral, gckAdminPass11, gcIniName, pErrMsg)
            '管理者パスワード１２
            grGeneral.StrAdminName12 = FncIniApiStr(gcsGeneral, gckAdminName12, gcIniName, pErrMsg)
            '管理者パスワード１２
            grGeneral.StrAdminPass12 = FncIniApiStr(gcsGeneral, gckAdminPass12, gcIniName, pErrMsg)

            '左押印
            grGeneral.StrLeftStamp = FncIniApiStr(gcsGeneral, gckLeftStamp, gcIniName, pErrMsg)
            '右押印
            grGeneral.StrRightStamp = FncIniApiStr(gcsGeneral, gckRightStamp, gcIniName, pErrMsg)

            'データフォルダ
            grPathName.StrDataFolder = FncIniApiStr(gcsPathName, gckDataFolder, gcIniName, pErrMsg)
            ' pPath is ByRef in FncGetenvironment, so the expanded folder is written straight back
            ' into grPathName; for example %APPDATA%\Data becomes the user's application data
            ' folder followed by \Data.
            FncGetenvironment(grPathName.StrDataFolder)
            'フォルダ
            grPathName.StrFilePath = FncIniApiStr(gcsPathName, gckFilePath, gcIniName, pErrMsg)
            FncGetenvironment(grPathName.StrFilePath)

            grPathName.StrBuckUp = FncIniApiStr(gcsPathName, gckBackUp, gcIniName, pErrMsg)
            FncGetenvironment(grPathName.StrBuckUp)
            '言語フォルダ
            grPathName.StrLanguageFile = FncIniApiStr(gcsPathName, gckLanguageFile, gcIniName, pErrMsg)
            ' The language file path has to be expanded here, because the font entries below and
            ' FncFormCtlMuteSet both use it as the ini file to read.
            FncGetenvironment(grPathName.StrLanguageFile)
            'デジタコファイル
            grPathName.StrDigiFile = FncIniApiStr(gcsPathName, gckDigiFile, gcIniName, pErrMsg)
            FncGetenvironment(grPathName.StrDigiFile)

            '航海士マスターファイル
            grFileName.StrCrewMasterFile = FncIniApiStr(gcsFileName, gckCrewMasterFile, gcIniName, pErrMsg)
            '車両マスターファイル
            grFileName.StrCarMasterFile = FncIniApiStr(gcsFileName, gckCarMasterFile, gcIniName, pErrMsg)

            '停止時間
            grSetting.IntStopTime = FncIniApiDec(gcsSetting, gckStopTime, gcIniName, pErrMsg)
            '履歴保存期間
            grSetting.IntSavePeriod = FncIniApiDec(gcsSetting, gckSavePeriod, gcIniName, pErrMsg)
            'ログ保存期間
            grSetting.IntLogSavePeriod = FncIniApiDec(gcsSetting, gckLogSavePeriod, gcIniName, pErrMsg)

            '起動モード
            grSetting.IntExecMode = FncIniApiDec(gcsSetting, gckExecMode, gcIniName, pErrMsg)

            'frmPrint用
            'フォント指定
            PrinterFontStrintWide = FncIniApiStr(gcsPrinterFont, gcsFontStringWide, grPathName.StrLanguageFile, pErrMsg)
            ' Fonts come from the language file, not from gcIniName; a blank or missing entry is
            ' replaced by a built-in Japanese font name, so the print form never gets an empty
            ' name.
            If PrinterFontStrintWide.ToString.Trim = "" Then
                PrinterFontStrintWide = "ＭＳ Ｐ明朝"
            End If
            'フォント指定
            PrinterFontStrintNarrow = FncIniApiStr(gcsPrinterFont, gcsFontStringNarrow, grPathName.StrLanguageFile, pErrMsg)
            ' The narrow, numeric, date and date-time fonts all share one fallback name, which
            ' differs from the fallback used for the wide font.
            If PrinterFontStrintNarrow.ToString.Trim = "" Then
                PrinterFontStrintNarrow = "ＭＳ ゴシック"
            End If
            'フォント指定
            PrinterFontNumeric = FncIniApiStr(gcsPrinterFont, gcsFontNumeric, grPathName.StrLanguageFile, pErrMsg)
            If PrinterFontNumeric.ToString.Trim = "" Then
                PrinterFontNumeric = "ＭＳ ゴシック"
            End If
            'フォント指定
            PrinterFontDate = FncIniApiStr(gcsPrinterFont, gcsFontDate, grPathName.StrLanguageFile, pErrMsg)
            If PrinterFontDate.ToString.Trim = "" Then
                PrinterFontDate = "ＭＳ ゴシック"
            End If
            'フォント指定
            PrinterFontDateTime = FncIniApiStr(gcsPrinterFont, gcsFontDateTime, grPathName.StrLanguageFile, pErrMsg)
            If PrinterFontDateTime.ToString.Trim = "" Then
                PrinterFontDateTime = "ＭＳ ゴシック"
            End If

            ' Reached only when no read threw; on an exception the result stays False from the
            ' first assignment.
            FncIniRead = True
        Catch ex As Exception
            ' Inside a Catch, Visual Basic fills the Err object from the caught exception, so
            ' VB.Err.Description carries that exception's message.
            FncRebootErrMsg("DigiV99999FncIniRead", VB.Err.Description, "")
        End Try
    End Function
    ''' <summary>
    ''' Only the keys of the section named by pSection are written, and any other section name
    ''' writes nothing and still returns True. The path section saves only the backup folder and the
    ''' setting section only the stop time and save period, so the data folder, language file, log
    ''' period and run mode are read by FncIniRead but not written here.
    ''' </summary>
    Public Function FncIniUpdate(ByVal pSection As String, ByRef pErrMsg As String) As Boolean
        ' Each write result overwrites the previous one and none is tested, so the True result
        ' depends only on no exception being raised.
        Dim FuncRet As Long = 0
        Try
            FncIniUpdate = False
            Select Case pSection
                Case gcsGeneral
                    ' WritePrivateProfileString creates the section or key when it does not exist
                    ' yet and replaces any value already stored under that key.
                    FuncRet = WritePrivateProfileString(pSection, gckCompanyName, grGeneral.StrCompanyName, gcIniName) '会社名
                    FuncRet = WritePrivateProfileString(pSection, gckBranchName, grGeneral.StrBranchName, gcIniName) '営業所名
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName1, grGeneral.StrAdminName1, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass1, grGeneral.StrAdminPass1, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName2, grGeneral.StrAdminName2, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass2, grGeneral.StrAdminPass2, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName3, grGeneral.StrAdminName3, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass3, grGeneral.StrAdminPass3, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName4, grGeneral.StrAdminName4, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass4, grGeneral.StrAdminPass4, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName5, grGeneral.StrAdminName5, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass5, grGeneral.StrAdminPass5, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName6, grGeneral.StrAdminName6, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass6, grGeneral.StrAdminPass6, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName7, grGeneral.StrAdminName7, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass7, grGeneral.StrAdminPass7, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName8, grGeneral.StrAdminName8, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass8, grGeneral.StrAdminPass8, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName9, grGeneral.StrAdminName9, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass9, grGeneral.StrAdminPass9, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName10, grGeneral.StrAdminName10, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass10, grGeneral.StrAdminPass10, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName11, grGeneral.StrAdminName11, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass11, grGeneral.StrAdminPass11, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminName12, grGeneral.StrAdminName12, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckAdminPass12, grGeneral.StrAdminPass12, gcIniName)

                    FuncRet = WritePrivateProfileString(pSection, gckLeftStamp, grGeneral.StrLeftStamp.ToString, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckRightStamp, grGeneral.StrRightStamp.ToString, gcIniName)

                Case gcsPathName
                    FuncRet = WritePrivateProfileString(pSection, gckBackUp, grPathName.StrBuckUp, gcIniName)

                Case gcsFileName
                    FuncRet = WritePrivateProfileString(pSection, gckCrewMasterFile, grFileName.StrCrewMasterFile, gcIniName)

                    FuncRet = WritePrivateProfileString(pSection, gckCarMasterFile, grFileName.StrCarMasterFile, gcIniName)

                Case gcsSetting
                    ' The integers are turned into text because the profile API stores only
                    ' strings; FncIniApiDec parses them back into numbers when they are read.
                    FuncRet = WritePrivateProfileString(pSection, gckStopTime, grSetting.IntStopTime.ToString, gcIniName)
                    FuncRet = WritePrivateProfileString(pSection, gckSavePeriod, grSetting.IntSavePeriod.ToString, gcIniName)

            End Select
            FncIniUpdate = True
        Catch ex As Exception
            FncRebootErrMsg("DigiV99999FncIniUpdate", VB.Err.Description, "")
        End Try
    End Function ''Add Ver1.1.5.0 2008/01/22

    '------------------------------------------------------------------------------------------------------------
    '   機能：iniファイル読み込み

    '   機能説明：iniファイルからiniを読み込む
    '------------------------------------------------------------------------------------------------------------
    Public Function FncIniApiDec(ByVal pSection As String, ByVal pKey As String, ByVal pIniName As String, ByRef pErrMsg As String) As Double
        ' GetPrivateProfileInt returns the default 0 when the key or the file is missing, and its
        ' integer result is widened to the Double return type; if an exception occurs, the
        ' function returns 0, the default for Double.
        Try

            FncIniApiDec = GetPrivateProfileInt(pSection, pKey, 0, pIniName)
            Exit Function
        Catch ex As Exception
            FncRebootErrMsg("DigiV99999FncIniApiDec", VB.Err.Description, "")
        Finally
        End Try
    End Function
    Public Function FncIniApiStr(ByVal pSection As String, ByVal pKey As String, ByVal pIniName As String, ByRef pErrMsg As String) As String
        'INIファイルの値の取得に使う


        Dim CHR_INDATA As String                 'INIファイルの値

        Dim intRet As Long = 0

        ' The 256-character buffer caps what can be read, and the API truncates any longer value
        ' to fit.
        Dim ss As New System.Text.StringBuilder(256)

        ' Set before the Try, so the caller gets an empty string even when an exception ends the
        ' function.
        FncIniApiStr = ""
        Try


            CHR_INDATA = ""

            ' With an empty default, a missing key copies nothing and the call returns 0, which
            ' the Select turns into an empty string; any positive count means the buffer holds the
            ' value.
            intRet = GetPrivateProfileString(pSection, pKey, CHR_INDATA, ss, ss.Capacity, pIniName)

            Select Case intRet

                Case 0
                    FncIniApiStr = ""

                Case Else
                    FncIniApiStr = ss.ToString

            End Select
            Exit Function
        Catch ex As Exception
            FncRebootErrMsg("DigiV99999FncIniApiStr", VB.Err.Description, "")
        Finally
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------
    '   機能：フォルダ内の(%)がついたファイルの指定する（別のプログラムでも使えそう）
    '   機能説明：Iniファイルのフォルダ設定に使う
    '   返り値：Boolean     --True:正常   False:エラー終了

    '------------------------------------------------------------------------------------------------------------
    Public Function FncGetenvironment(ByRef pPath As String) As Boolean
        Dim lngRet As Integer
        Dim intIdx As Integer = 0
        Dim strKeyStr As String = ""
        Dim strGetenv As String = ""

        Try
            ' InStr is 1-based and returns 0 when there is no percent sign, in which case the path
            ' is left unchanged and True is returned.
            intIdx = InStr(pPath, "%")
            FncGetenvironment = False
            If intIdx > 0 Then
                lngRet = InStr(intIdx + 1, pPath, "%")
                ' Because InStr positions are 1-based, the substring starts at intIdx - 1 and its
                ' length covers both percent signs. For %TEMP%\Log, intIdx is 1 and lngRet is 6,
                ' which gives Substring(0, 6) = %TEMP%. A lone percent sign makes lngRet 0, so
                ' Substring or Replace throws and the Catch returns False.
                strKeyStr = pPath.Substring(intIdx - 1, lngRet - intIdx + 1)
                ' ExpandEnvironmentVariables returns an undefined variable unchanged, so the path
                ' then keeps its %NAME% text.
                strGetenv = Environment.ExpandEnvironmentVariables(strKeyStr)
                ' Replace swaps every occurrence of the token, but only the first %...% pair is
                ' looked for; in C:\%A%\%B%, %A% is expanded and %B% is left as it is.
                pPath = pPath.Replace(strKeyStr, strGetenv)
            End If
            FncGetenvironment = True
        Catch ex As Exception

            FncRebootErrMsg("DigiV99999FncGetenvironment", VB.Err.Description, "")
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------
    '   機能：マスター読込処理

    '   機能説明：マスターを読み込む

    '   返り値：True    --正常
    '           False   --異常
    '------------------------------------------------------------------------------------------------------------
    Public Function FncMasterRead(ByRef pErrMsg As String) As Boolean
        Dim c_tR As StreamReader
        Dim strFName As String
        Try
            strFName = ""
            c_tR = Nothing

            FncMasterRead = False

            '航海士マスター読み込み'入力ファイルのストリームリーダー作成
            strFName = grPathName.StrDataFolder & "\" & grFileName.StrCrewMasterFile
            ' Each master is optional: when FncStreamReader gives Nothing, that table is skipped
            ' and the function still returns True.
            c_tR = FncStreamReader(strFName)
            '読み込みデータがあるか判定
            If Not IsNothing(c_tR) Then
                'データ読込
                Call FncStreamReaderTo(c_tR, gdtCrew)
                ' FncStreamReaderTo catches its own errors and its result is not checked, so a
                ' partly read table is closed here and the function still goes on to True.
                c_tR.Close()
            End If

            '車両マスタ
            '入力ファイルのストリームリーダー作成
            strFName = grPathName.StrDataFolder & "\" & grFileName.StrCarMasterFile
            c_tR = FncStreamReader(strFName)
            '読み込みデータがあるか判定
            If Not IsNothing(c_tR) Then
                'データ読込
                Call FncStreamReaderTo(c_tR, gdtCar)
                c_tR.Close()
            End If

            ' Also reached when neither master file could be opened, leaving both tables as they
            ' were.
            FncMasterRead = True
        Catch ex As Exception

            FncRebootErrMsg("DigiV99999.FncMasterRead", VB.Err.Description, "")
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------
    '   機能：StreamReaderからデータテーブルへの読込処理

    '   機能説明：StreamReaderの内容をデータテーブルへ読み込む

    '   パラメータ説明：
    '   　　　　　pStream：                 I:読取対象となるストリーム
    '
    '   返り値：True    --正常
    '           False   --異常
    '
    '   機能説明：
    '       ストリームの内容をデータテーブルに読み込み、
    '       データテーブルを更新する
    '------------------------------------------------------------------------------------------------------------
    Public Function FncStreamReaderTo(ByVal pStream As StreamReader, ByRef pdataTbl As DataTable) As Boolean
        Dim strData As String = String.Empty
        Dim strAryData() As String
        Dim Row As DataRow
        Dim m As Integer
        FncStreamReaderTo = True

        ' The result is set True before the loop and the Catch sets it False. Rows added before
        ' a failing line stay in the table, and later lines are not read.
        Try
            ' Peek returns -1 at the end of the stream, so the loop reads every line, including a
            ' last line that has no newline.
            While pStream.Peek() >= 0
                strData = pStream.ReadLine()
                ' Fields go to columns by position, so the file's column order must match the
                ' table's. A line with more fields than the table has columns throws, and fewer
                ' fields leave the remaining columns unset.
                strAryData = strData.Split(",")
                Row = pdataTbl.NewRow()
                For m = 0 To UBound(strAryData)
                    ' Each value is assigned as text and the DataRow converts it to the column's
                    ' type, so a non-numeric value in a numeric column throws; an empty line
                    ' yields one empty field.
                    Row(m) = CType(strAryData(m), String)
                Next m
                pdataTbl.Rows.Add(Row)
            End While

        Catch ex As Exception

            FncStreamReaderTo = False
            FncRebootErrMsg("DigiV99999.FncStreamReaderTo", VB.Err.Description, "")
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------
    '   機能：コンボボックスにアイテムを設定する

    '   機能説明：
    '       コントロールに指定されたアイテムを設定する
    '
    '   パラメータ説明：
    '       pCtlCmb：   I:対象コンボボックス(コントロール)
    '       pFileNm：           I:ファイル名
    '       pErrMsg：  I:エラーメッセージ
    '
    '   返り値：           True    --正常
    '                               False   --異常
    '------------------------------------------------------------------------------------------------------------
    Public Function FncCboSet(ByRef pCtlCmb As System.Windows.Forms.ComboBox, ByVal pFileNm As String, ByVal pSpaceFlg As Boolean, ByRef pErrMsg As String) As Boolean
        Dim m As Integer
        Dim c As IEnumerator
        Dim drv As DataRowView 'データ行の1レコードをバインドする範囲
        Dim dvC As DataView 'DataRowViewのコレクション
        Dim m_ListItems As ArrayList

        Dim intCD As Integer      'コード
        Dim strName As String

        Try
            dvC = New DataView '初期化
            m_ListItems = New ArrayList

            FncCboSet = False

            'データソースにより用意された既存のデータをすべて削除してから
            pCtlCmb.DataSource = Nothing
            '項目をクリアするには、Clearメソッドを使う
            pCtlCmb.Items.Clear()

            ' When pSpaceFlg is False, a blank entry with code 0 goes first so the list offers an
            ' empty choice; when it is True, only master rows are listed.
            If pSpaceFlg = False Then
                intCD = 0
                strName = ""
                m_ListItems.Add(New MyList(strName, intCD))
            End If


            ' pFileNm is compared with the ini key names, not with a file path; any other value
            ' binds a list that holds at most the blank entry.
            Select Case pFileNm
                Case gckCrewMasterFile
                    '項目があるか判定
                    If gdtCrew.Rows.Count <= 0 Then
                        ' An empty master returns before binding, which leaves the combo box
                        ' cleared with no DataSource, even if a blank entry was prepared.
                        FncCboSet = True
                        Exit Function
                    End If
                    'データテーブルのビューをコピーし
                    dvC.Table = gdtCrew

                    ' Sorting the view orders the crew entries by JyoumuinNmH without changing the
                    ' row order of gdtCrew itself.
                    dvC.Sort = "JyoumuinNmH " '降順に並び替えるには"DESC"を使う
                    Try
                        '明示的に COM インターフェイス (IEnumerator) を使用せざるを得ないので
                        c = dvC.GetEnumerator
                        '短い形式のFor Each文の場合はさらに
                        'IEnumerator.Reset等を呼ぶ必要がある
                        While c.MoveNext
                            '取得したインターフェイスを使用してデータ行にアクセス
                            drv = c.Current
                            '取り出したいデータを追加
                            intCD = drv("JyoumuinCd").ToString
                            strName = drv("JyoumuinNm").ToString
                            ' The code text was converted to Integer when it was assigned to
                            ' intCD, which Option Strict Off allows; a non-numeric code throws,
                            ' and the Catch returns False with nothing bound.
                            m_ListItems.Add(New MyList(strName, intCD))
                        End While
                    Finally
                        '明示的にインターフェースを使用している場合は
                        If TypeOf c Is IDisposable Then
                            'IDisposable インターフェースを実装しているか、
                            'IDisposable を参照できる場合は明示的に Dispose を呼ぶ
                            TryCast(c, IDisposable).Dispose()
                        End If
                    End Try

                Case gckCarMasterFile
                    '項目があるか判定
                    If gdtCar.Rows.Count <= 0 Then
                        FncCboSet = True
                        Exit Function
                    End If

                    For m = 0 To gdtCar.Rows.Count - 1
                        ' Car entries keep the table's row order, unsorted, and SyaryoNo goes
                        ' through the same implicit text-to-Integer conversion.
                        intCD = gdtCar(m).SyaryoNo.ToString
                        strName = gdtCar(m).SyaryoNm.ToString
                        m_ListItems.Add(New MyList(strName, intCD))
                    Next m

            End Select

            ' DisplayMember and ValueMember make the combo box show each MyList's Name and return
            ' its ItemData as the selected value.
            pCtlCmb.DataSource = m_ListItems
            pCtlCmb.DisplayMember = "Name"
            pCtlCmb.ValueMember = "ItemData"

            FncCboSet = True

        Catch ex As Exception
            FncRebootErrMsg("DigiV99999.FncCboSet", VB.Err.Description, "")
        End Try
    End Function

    '------------------------------------------------------------------------------------------------------------
    '   パラメータ説明：
    '　　　　　　：         pFormId：            I:対象フォーム名
    ''            ：         pErrMsg：            I:エラーメッセージ
    '
    '   返り値：   ：        True    --正常
    '           False   --異常
    '------------------------------------------------------------------------------------------------------------
    Public Function FncFormCtlMuteSet(ByVal pFormId As System.Windows.Forms.Form, ByRef pErrMsg As String) As Boolean
        Dim strFormNm As String = ""
        Dim tmpARY() As String
        Dim strGetIniStr As String = ""

        FncFormCtlMuteSet = False
        'フォーム名を退避
        strFormNm = pFormId.Name
        Try
            ' Auto scaling is turned off before the font is replaced, so assigning the new font
            ' does not make the form rescale its layout.
            pFormId.AutoScaleMode = Windows.Forms.AutoScaleMode.None
            'フォーム名称変換
            strGetIniStr = FncIniApiStr(strFormNm, strFormNm & ".Text", grPathName.StrLanguageFile, pErrMsg)
            If strGetIniStr <> "" Then
                pFormId.Text = strGetIniStr
            End If

            strGetIniStr = FncIniApiStr(strFormNm, strFormNm & ".Font", grPathName.StrLanguageFile, pErrMsg)
            ' 値があるか判定
            If strGetIniStr <> "" Then
                ' The font entry has the form family,size; for example, Arial,10.5 gives a
                ' 10.5-point Arial font. A missing or non-numeric size throws, and the Catch
                ' returns False.
                tmpARY = strGetIniStr.Split(",")
                ' Only the Bold style of the current font is kept; any other style is dropped when
                ' the new font is built.
                If pFormId.Font.Bold = True Then
                    pFormId.Font = New Font(tmpARY(0), CType(tmpARY(1), Single), FontStyle.Bold) 'フォントサイズ
                Else
                    pFormId.Font = New Font(tmpARY(0), CType(tmpARY(1), Single)) 'フォントサイズ
                End If
            End If


            FncFormCtlMuteSet = False


            Dim ctl1 As Windows.Forms.Control
            ' The nested loops reach controls up to ten levels below the form and call
            ' SubCtlMuteSet once for each control, handling a parent before its children. Controls
            ' nested deeper than that are not visited.
            For Each ctl1 In pFormId.Controls
                Dim ctl2 As Windows.Forms.Control
                Call SubCtlMuteSet(strFormNm, ctl1, pErrMsg)
                For Each ctl2 In ctl1.Controls
                    Dim ctl3 As Windows.Forms.Control
                    Call SubCtlMuteSet(strFormNm, ctl2, pErrMsg)
                    For Each ctl3 In ctl2.Controls
                        Dim ctl4 As Windows.Forms.Control
                        Call SubCtlMuteSet(strFormNm, ctl3, pErrMsg)
                        For Each ctl4 In ctl3.Controls
                            Dim ctl5 As Windows.Forms.Control
                            Call SubCtlMuteSet(strFormNm, ctl4, pErrMsg)
                            For Each ctl5 In ctl4.Controls
                                Dim ctl6 As Windows.Forms.Control
                                Call SubCtlMuteSet(strFormNm, ctl5, pErrMsg)
                                For Each ctl6 In ctl5.Controls
                                    Dim ctl7 As Windows.Forms.Control
                                    Call SubCtlMuteSet(strFormNm, ctl6, pErrMsg)
                                    For Each ctl7 In ctl6.Controls
                                        Dim ctl8 As Windows.Forms.Control
                                        Call SubCtlMuteSet(strFormNm, ctl7, pErrMsg)
                                        For Each ctl8 In ctl7.Controls
                                            Dim ctl9 As Windows.Forms.Control
                                            Call SubCtlMuteSet(strFormNm, ctl8, pErrMsg)
                                            For Each ctl9 In ctl8.Controls
                                                Dim ctl10 As Windows.Forms.Control
                                                Call SubCtlMuteSet(strFormNm, ctl9, pErrMsg)
                                                For Each ctl10 In ctl9.Controls
                                                    Call SubCtlMuteSet(strFormNm, ctl10, pErrMsg)
                                                Next ctl10
                                            Next ctl9
                                        Next ctl8
                                    Next ctl7
                                Next ctl6
                            Next ctl5
                        Next ctl4
                    Next ctl3
                Next ctl2
            Next ctl1
            ' Set only when the whole walk finishes without an exception reaching this Catch.
            FncFormCtlMuteSet = True

        Catch ex As Exception
            FncRebootErrMsg("DigiV99999.FncFormCtlMuteSet", VB.Err.Description, "")
        End Try
    End Function
End Class
