Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class DigiV99999

#Region "処理結果コード"
    ''' <summary>
    ''' Result codes for this class's operations: zero marks success and 1 a print failure. Both are
    ''' plain Integers, not an Enum, so any Integer can be compared with them.
    ''' </summary>
    Public Const M99_SUCCESS As Integer = 0       '正常
    Public Const M99_PRINT_ERR As Integer = 1     '印刷異常
#End Region

#Region "検索・設定構造体"
    ''' <summary>FncBinFileToDataTable が見つけたデータファイル１件</summary>
    Structure SEARCH_FILE
        ''' <summary>
        ''' Keeping the date as a yyyyMMdd number lets found files be compared or sorted by date in
        ''' plain numeric order, since a later day always gives a larger number.
        ''' </summary>
        Dim lngSearchYmd As Long            '年月日(yyyyMMdd)
        Dim lngSearchDriverCode As Long     '乗務員コード
        Dim lngSearchCarCode As Long        '車両コード
        ''' <summary>
        ''' The branch number stays text, so any leading zeros in it survive.
        ''' </summary>
        Dim strSearchEdaNo As String        '枝番
        Dim strFilePath As String           'ファイルパス
    End Structure

    ''' <summary>日報印刷のキー</summary>
    Structure StcNippo
        ''' <summary>
        ''' Driver and car codes are Strings here, while SEARCH_FILE and the DLL structures hold
        ''' them as numbers, so a value moving between them goes through a string/number conversion.
        ''' </summary>
        Dim StrDriverCD As String           '乗務員コード
        Dim StrCarCD As String              '車両コード
        ''' <summary>
        ''' Start and end are Date values, so each holds a time of day as well as the day.
        ''' </summary>
        Dim DatTimeS As Date                '開始日
        Dim DatTimeE As Date                '終了日
        Dim StrEdaNo As String              '枝番
    End Structure

    ''' <summary>[General] 共通設定情報</summary>
    Structure StcGeneral
        ''' <summary>
        ''' Values of the [General] INI section. The twelve administrator name and password slots
        ''' are separate fields, not an array, so code reaches each slot by its own field name.
        ''' </summary>
        Dim StrCompanyName As String
        Dim StrBranchName As String
        Dim StrAdminName1 As String
        Dim StrAdminPass1 As String
        Dim StrAdminName2 As String
        Dim StrAdminPass2 As String
        Dim StrAdminName3 As String
        Dim StrAdminPass3 As String
        Dim StrAdminName4 As String
        Dim StrAdminPass4 As String
        Dim StrAdminName5 As String
        Dim StrAdminPass5 As String
        Dim StrAdminName6 As String
        Dim StrAdminPass6 As String
        Dim StrAdminName7 As String
        Dim StrAdminPass7 As String
        Dim StrAdminName8 As String
        Dim StrAdminPass8 As String
        Dim StrAdminName9 As String
        Dim StrAdminPass9 As String
        Dim StrAdminName10 As String
        Dim StrAdminPass10 As String
        Dim StrAdminName11 As String
        Dim StrAdminPass11 As String
        Dim StrAdminName12 As String
        Dim StrAdminPass12 As String
        Dim StrLeftStamp As String
        Dim StrRightStamp As String
    End Structure

    ''' <summary>[PathName] 経路情報</summary>
    Structure StcPathName
        ''' <summary>
        ''' The text lookups in this class pass grPathName.StrLanguageFile as the INI file, and
        ''' FncRebootErrMsg writes under grPathName.StrFilePath, so these fields must be filled
        ''' before those calls run.
        ''' </summary>
        Dim StrDataFolder As String
        Dim StrFilePath As String
        Dim StrBuckUp As String
        Dim StrLanguageFile As String
        Dim StrDigiFile As String
    End Structure

    ''' <summary>[FileName] ファイル名管理情報</summary>
    Structure StcFileName
        Dim StrCrewMasterFile As String
        Dim StrCarMasterFile As String
    End Structure

    ''' <summary>[Setting] 実行モード情報</summary>
    Structure StcSetting
        Dim IntStopTime As Integer
        Dim IntSavePeriod As Integer
        Dim IntLogSavePeriod As Integer
        Dim IntExecMode As Integer
    End Structure

    ''' <summary>一般道最高速度とその時刻</summary>
    Structure strGeneralMaxSpeed
        Dim DblMaxSpeed As Double
        Dim DatMaxDate As Date
    End Structure
#End Region

#Region "DLL構造体"
    ' The structures below are handed to C1DigiUserSoftDll by reference and laid out as its own
    ' structures, field for field: 4-byte integers, and text in fixed-size byte fields.

    ''' <summary>DTSA_ExpandDataRead: 指定範囲(0.5秒単位)の伸張データ</summary>
    <StructLayout(LayoutKind.Sequential)> _
    Structure EXPDATREAD_TBL
        ''' <summary>
        ''' Eight 4-byte fields make 32 bytes in all, in the order the DLL expects. Inserting,
        ''' removing or reordering a field shifts every later value the DLL writes.
        ''' </summary>
        Dim lTime As Integer                '開始時刻(1970/01/01からの秒)
        ''' <summary>
        ''' A value of 1 puts the start half a second after lTime; 0 puts it exactly on lTime.
        ''' </summary>
        Dim lTime05sec As Integer           '開始時刻小数点以下(0/1)
        Dim lSpd_Min As Integer             '最低速度(0.1km/h)
        ''' <summary>
        ''' Speeds are in tenths of km/h, so 853 here means 85.3 km/h.
        ''' </summary>
        Dim lSpd_Max As Integer             '最高速度(0.1km/h)
        Dim lEng_Min As Integer             '最低エンジン回転数(rpm)
        Dim lEng_Max As Integer             '最高エンジン回転数(rpm)
        ''' <summary>
        ''' Distances are in 10 m units: a start of 1200 and an end of 1535 mean 3.35 km were
        ''' covered in this span.
        ''' </summary>
        Dim lStartDistance As Integer       '開始距離(10m)
        Dim lEndDistance As Integer         '終了距離(10m)
    End Structure

    ''' <summary>DTSA_GetExpandDataInfo: 伸張データの時間情報</summary>
    <StructLayout(LayoutKind.Sequential)> _
    Structure EXPDATAINFO_TIME_TBL
        ''' <summary>
        ''' Four Integers make 16 bytes, with every time and duration in whole seconds.
        ''' </summary>
        Dim lStart As Integer               '開始時刻(秒)
        Dim lEnd As Integer                 '終了時刻(秒)
        Dim lRunTime As Integer             '走行時間(秒)
        Dim lMaxRunTime As Integer          '最長連続走行時間(秒)
    End Structure

    ''' <summary>DTSA_GetExpandDataInfo: 伸張データの名称情報</summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Structure EXPDATAINFO_NAME_TBL
        ''' <summary>
        ''' ByValTStr with the Ansi character set embeds each name as a 64-byte array inside the
        ''' structure, 128 bytes for both, instead of passing a pointer. A longer name is cut to fit
        ''' together with its terminating null.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szDriverName As String   '乗務員名
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szCarName As String      '車両名
    End Structure

    ''' <summary>DTSA_GetExpandDataInfo: 伸張データの走行情報</summary>
    <StructLayout(LayoutKind.Sequential)> _
    Structure EXPDATAINFO_RUN_TBL
        Dim lRunDistance As Integer         '走行距離(10m)
        ''' <summary>
        ''' Tenths of km/h, as in EXPDATREAD_TBL.
        ''' </summary>
        Dim lMaxSpeed As Integer            '最高速度(0.1km/h)
    End Structure

    ''' <summary>DTSA_GetOpt_BasicInfo / DTSA_SetOpt_BasicInfo: オプションデータ基本情報</summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Structure OPTDATA_BASICINFO_TBL
        ''' <summary>
        ''' Twelve Integers (48 bytes) and twelve 64-byte text fields (768 bytes) give 816 bytes
        ''' with no padding, since every field size is a multiple of 4. The Get and the Set call
        ''' share this layout, so a change here affects both directions.
        ''' </summary>
        Dim lReadTime As Integer            '読込日時(秒)
        Dim lDriverCode As Integer          '乗務員コード
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szDriverName As String       '乗務員名
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szDriverPostName As String   '所属
        Dim lShareCode As Integer           '副乗務員コード
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szShareName As String        '副乗務員名
        Dim lCarCode As Integer             '車両コード
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szCarName As String          '車両名
        Dim lRecStartTime As Integer        '記録開始時刻(秒)
        Dim lRecEndTime As Integer          '記録終了時刻(秒)
        ''' <summary>
        ''' These two distances use 100 m units, unlike the 10 m units of the expanded data, so
        ''' values of 40 and 65 mean 2.5 km.
        ''' </summary>
        Dim lRecStartDistance As Integer    '記録開始距離(100m)
        Dim lRecEndDistance As Integer      '記録終了距離(100m)
        Dim lWorkDayNum As Integer          '運転日数
        Dim lWorkTime As Integer            '運転時間(秒)
        Dim lMaxSpd_Low As Integer          '一般道最高速度(0.1km/h)
        Dim lMaxSpd_LowTime As Integer      '一般道最高速度時刻(秒)
        ''' <summary>
        ''' Eight region slots follow in sequence, each a separate 64-byte field.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName1 As String     '走行地域１
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName2 As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName3 As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName4 As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName5 As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName6 As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName7 As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)> Dim szEtcTollName8 As String
    End Structure
#End Region

    '------------------------------------------------------------------------------------------------------------
    '   機能：ファイルのストリームリーダー作成
    '   返り値：StreamReader --ファイルあり
    '           Nothing      --ファイルなし
    '------------------------------------------------------------------------------------------------------------
    Public Function FncStreamReader(ByVal pFileName As String) As StreamReader
        ' Nothing is the result whenever the file is absent, so callers must test for it before
        ' reading. File.Exists is also False for an empty or invalid path.
        FncStreamReader = Nothing
        If File.Exists(pFileName) Then
            ' Encoding.Default decodes the file with the system's default encoding. The caller
            ' owns the reader and must close it to release the file.
            FncStreamReader = New StreamReader(pFileName, System.Text.Encoding.Default)
        End If
    End Function

End Class
