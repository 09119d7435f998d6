#Region "モジュール説明"
' **********************************************************************************
'	モジュール名		:デジタコ動態管理データユーザソフト・モジュール
'
'	機能				:Cドライバインタフェース定義モジュール
'
'
'	備考				:------------------------
'				Microsoft Windows XP
'				Microsoft Visual BASIC .net 2003
'						2007.05.31		Ver1.0
' **********************************************************************************
#End Region

Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports PrivoRo.Crew
Imports PrivoRo.Car
Imports PrivoRo.EventData
Imports PrivoRo.Basic

Partial Public Class DigiV99999

#Region "共通変数定義"
    ''' <summary>
    ''' Declares the shared state, constants and native entry points that the other parts of the
    ''' partial class DigiV99999 use to work with digital tachograph data through the
    ''' C1DigiUserSoftDll.dll driver and the Win32 INI-file functions. The driver calls form a
    ''' pipeline: open the DLL, initialise and read a card (or read an existing data file), expand
    ''' the data, then query expanded records, summary info, start and end events, option data and
    ''' analysis results, and finally close. Each query writes into a caller-supplied structure
    ''' passed ByRef, and the public gr*, tb* and pl* fields here are those receiving buffers.
    ''' Readers and writers of a field therefore share one copy, and its contents are only as fresh
    ''' as the last call that filled it. The remaining constants supply INI section and key names,
    ''' form identifiers, card and reader/writer error codes with their messages, buzzer frequency
    ''' ranges and general return codes.
    ''' </summary>
    Dim dStartTime As Date         '処理開始時間

    ''' <summary>
    ''' Array field with no initialiser, so it is Nothing until a caller assigns an array. Code that
    ''' indexes it must check for Nothing or size it first.
    ''' </summary>
    Public grSEARCH_FILE As SEARCH_FILE()           'データファイル
    ''' <summary>
    ''' Has the same structure type as the ByRef output of DTSA_ExpandDataRead, so it can be passed
    ''' straight to that call to receive one expanded-data record. tbExpandStart and tbExpandEnd
    ''' share this type.
    ''' </summary>
    Public grEXPDATREAD_TBL As EXPDATREAD_TBL       'データの展開情報

    ''' <summary>
    ''' This field and the two after it are the three ByRef arguments of DTSA_GetExpandDataInfo. One
    ''' call fills time, name and run information together, so the three stay consistent only if
    ''' they are refreshed as a set.
    ''' </summary>
    Public grEXPDATAINFO_TIME_TBL As EXPDATAINFO_TIME_TBL       ' 展開データ情報関連
    Public grEXPDATAINFO_NAME_TBL As EXPDATAINFO_NAME_TBL       ' 展開データ情報関連
    ''' <summary>
    ''' Holds the run portion of the expanded-data summary. It is only valid after
    ''' DTSA_GetExpandDataInfo has succeeded.
    ''' </summary>
    Public grEXPDATAINFO_RUN_TBL As EXPDATAINFO_RUN_TBL         ' 展開データ情報関連

    ''' <summary>
    ''' Receiving buffer for DTSA_DataExpand. That declaration names its ByRef parameter exactly
    ''' like this field, but the parameter does not bind to the field, so callers must still pass
    ''' this field explicitly for it to be filled.
    ''' </summary>
    Public grEXPANDDATA_RANGETIME_TBL As EXPANDDATA_RANGETIME_TBL           ' 展開データ確認出力関連
    ''' <summary>
    ''' Filled by DTSA_GetEvent_Start and read back by callers. Its layout must match what the
    ''' native function writes, because the structure is marshalled by reference.
    ''' </summary>
    Public grEVENT_START_TBL As EVENT_START_TBL                             '開始イベント情報構造体
    ''' <summary>
    ''' Counterpart of grEVENT_START_TBL, filled by DTSA_GetEvent_End from the same data folder
    ''' path.
    ''' </summary>
    Public grEVENT_END_TBL As EVENT_END_TBL                                 ' 終了イベント情報構造体
    ''' <summary>
    ''' Used in both directions. DTSA_GetOpt_BasicInfo fills it from the DLL's in-memory option
    ''' data, and DTSA_SetOpt_BasicInfo sends it back. Changes made here reach a file only after a
    ''' later DTSA_OptionDataWrite.
    ''' </summary>
    Public grOPTDATA_BASICINFO_TBL As OPTDATA_BASICINFO_TBL                 ' オプションデータ　基本情報

    ''' <summary>
    ''' Receives the data file number returned ByRef by DTSA_CardRead or DTSA_DataRead. Passing it
    ''' later to DTSA_GetCardReadSaveFilePath recovers the saved path for that read.
    ''' </summary>
    Public plSaveFileNum As Integer ' データファイル番号


#End Region

#Region "メーター減速度・旋回特性判定条件"

    ''' <summary>
    ''' These are Const, so their values are compiled into every caller. Changing one requires
    ''' rebuilding any assembly that uses it, not just this one.
    ''' </summary>
    Public Const gcLatitudeMeter As Double = 3.08               'メーター非接地時の減速度
    Public Const gcLongitudeMeter As Double = 2.51              'メーター横Gの減速度

#End Region

#Region "ｱﾌﾟﾘｹｰｼｮﾝ管理に使用する定数"

    '***レジストリー関連***
    Public Const gcsGeneral As String = "General"               ' 共通設定
    ''' <summary>
    ''' The gcs-prefixed strings name sections and the gck-prefixed strings name keys, each gcs
    ''' entry being followed by its keys. Because they are plain String values, they fit the
    ''' lpApplicationName and lpKeyName arguments of the profile functions declared below.
    ''' </summary>
    Public Const gckCompanyName As String = "CompanyName"       ' 会社名
    Public Const gckBranchName As String = "BranchName"             ' 支社名

    ''' <summary>
    ''' Administrator entries come as twelve fixed name/password key pairs numbered 1 to 12.
    ''' Supporting another slot needs a new pair of constants, since nothing here builds these key
    ''' names from a counter.
    ''' </summary>
    Public Const gckAdminName1 As String = "AdminName1"         ' 管理者名１
    Public Const gckAdminPass1 As String = "AdminPass1"         ' 管理者パスワード１
    Public Const gckAdminName2 As String = "AdminName2"         ' 管理者名２
    Public Const gckAdminPass2 As String = "AdminPass2"         ' 管理者パスワード２
    Public Const gckAdminName3 As String = "AdminName3"         ' 管理者名３
    Public Const gckAdminPass3 As String = "AdminPass3"         ' 管理者パスワード３
    Public Const gckAdminName4 As String = "AdminName4"         ' 管理者名４
    Public Const gckAdminPass4 As String = "AdminPass4"         ' 管理者パスワード４
    Public Const gckAdminName5 As String = "AdminName5"         ' 管理者名５
    Public Const gckAdminPass5 As String = "AdminPass5"         ' 管理者パスワード５
    Public Const gckAdminName6 As String = "AdminName6"         ' 管理者名６
    Public Const gckAdminPass6 As String = "AdminPass6"         ' 管理者パスワード６
    Public Const gckAdminName7 As String = "AdminName7"         ' 管理者名７
    Public Const gckAdminPass7 As String = "AdminPass7"         ' 管理者パスワード７
    Public Const gckAdminName8 As String = "AdminName8"         ' 管理者名８
    Public Const gckAdminPass8 As String = "AdminPass8"         ' 管理者パスワード８
    Public Const gckAdminName9 As String = "AdminName9"         ' 管理者名９
    Public Const gckAdminPass9 As String = "AdminPass9"         ' 管理者パスワード９
    Public Const gckAdminName10 As String = "AdminName10"       ' 管理者名１０
    Public Const gckAdminPass10 As String = "AdminPass10"       ' 管理者パスワード１０
    Public Const gckAdminName11 As String = "AdminName11"       ' 管理者名１１
    Public Const gckAdminPass11 As String = "AdminPass11"       ' 管理者パスワード１１
    Public Const gckAdminName12 As String = "AdminName12"       ' 管理者名１２
    Public Const gckAdminPass12 As String = "AdminPass12"       ' 管理者パスワード１２

    ''' <summary>
    ''' Stamp keys for the left and right positions, as literal key names.
    ''' </summary>
    Public Const gckLeftStamp As String = "LeftStamp"           ' 捺印（左）
    Public Const gckRightStamp As String = "RightStamp"         ' 捺印（右）
    Public Const gcsPathName As String = "PathName"             ' レジストリ経路
    ''' <summary>
    ''' Together with the file path, backup and language file keys that follow, these are looked up
    ''' under the PathName section that precedes them.
    ''' </summary>
    Public Const gckDataFolder As String = "DataFolder"         ' Dataフォルダ
    Public Const gckFilePath As String = "FilePath"             ' ファイル・パス
    Public Const gckBackUp As String = "BackUp"                 ' バックアップ
    Public Const gckLanguageFile As String = "LanguageFile"     ' 言語ファイル
    Public Const gckDigiFile As String = "DigitachoFile"            ' デジタコデータファイル
    Public Const gcsFileName As String = "FileName"                 ' ファイル名
    ''' <summary>
    ''' Master file keys belong to the FileName section declared just above them.
    ''' </summary>
    Public Const gckCrewMasterFile As String = "CrewMasterFile"     ' 乗務員マスターファイル
    Public Const gckCarMasterFile As String = "CarMasterFile"       ' 車両マスターファイル
    Public Const gcsSetting As String = "Setting"               ' 設定
    ''' <summary>
    ''' Keys of the Setting section. Their values are read by whatever code loads grSetting and the
    ''' related settings.
    ''' </summary>
    Public Const gckStopTime As String = "StopTime"             ' 停車時間設定
    Public Const gckSavePeriod As String = "SavePeriod"         ' 運行情報保存期間
    Public Const gckLogSavePeriod As String = "LogSavePeriod"   ' ログ情報保存期間
    Public Const gckExecMode As String = "ExecMode"             ' 実行モード

    ''' <summary>
    ''' Profile lookups match section names by exact text. Renaming the constant is harmless, but
    ''' editing its value changes which section is read or written.
    ''' </summary>
    Public Const gcsMessage As String = "MASSAGE"               ' メッセージ
    Public Const gcsTitle As String = "TITLE"                   ' タイトル
    Public Const gckOutbreak As String = "OUTBREAK"             ' 電源遮断
    Public Const gckContents As String = "CONTENTS"             ' 内容
    Public Const gckReboot As String = "REBOOT"                 ' 再起動要求

    ''' <summary>
    ''' Section name for messages tied to DLL errors, used with the same profile functions as the
    ''' other section constants.
    ''' </summary>
    Public Const gcsDllErrMsg As String = "DLL_ERROR_MESSAGE"   'DLLエラーメッセージ

    ''' <summary>
    ''' Printer font section, followed by its five key names, one per font category.
    ''' </summary>
    Public Const gcsPrinterFont As String = "PrinterFont"       'プリンターフォント関連
    Public Const gcsFontStringWide As String = "FontStringWide"
    Public Const gcsFontStringNarrow As String = "FontStringNarrow"
    Public Const gcsFontNumeric As String = "FontNumeric"
    Public Const gcsFontDate As String = "FontDate"
    Public Const gcsFontDateTime As String = "FontDateTime"
#End Region

#Region "各フォームID"
    ''' <summary>
    ''' Each form ID is "DigiV", the constant's four-digit suffix zero-padded to five digits, then
    ''' "F". For example, PG_FormID_0205 gives "DigiV00205F". Forms are identified by these exact
    ''' strings, so values and names must stay in step.
    ''' </summary>
    Public Const PG_FormID_0100 As String = "DigiV00100F"
    Public Const PG_FormID_0101 As String = "DigiV00101F"
    Public Const PG_FormID_0102 As String = "DigiV00102F"
    Public Const PG_FormID_0103 As String = "DigiV00103F"
    Public Const PG_FormID_0104 As String = "DigiV00104F"
    Public Const PG_FormID_0105 As String = "DigiV00105F"
    Public Const PG_FormID_0106 As String = "DigiV00106F"
    Public Const PG_FormID_0107 As String = "DigiV00107F"
    Public Const PG_FormID_0108 As String = "DigiV00108F"
    Public Const PG_FormID_0109 As String = "DigiV00109F"
    Public Const PG_FormID_0200 As String = "DigiV00200F"
    Public Const PG_FormID_0201 As String = "DigiV00201F"
    Public Const PG_FormID_0202 As String = "DigiV00202F"
    Public Const PG_FormID_0203 As String = "DigiV00203F"
    Public Const PG_FormID_0204 As String = "DigiV00204F"
    Public Const PG_FormID_0205 As String = "DigiV00205F"
    Public Const PG_FormID_0208 As String = "DigiV00208F"
    Public Const PG_FormID_0700 As String = "DigiV00700F"
    Public Const PG_FormID_0800 As String = "DigiV00800F"
    Public Const PG_FormID_0900 As String = "DigiV00900F"
    Public Const PG_FormID_0801 As String = "DigiV00801F"
    Public Const PG_FormID_0901 As String = "DigiV00901F"
    Public Const PG_FormID_0902 As String = "DigiV00902F"
    Public Const PG_FormID_0903 As String = "DigiV00903F"
    Public Const PG_FormID_1000 As String = "DigiV01000F"
    Public Const PG_FormID_1100 As String = "DigiV01100F"
    Public Const PG_FormID_1200 As String = "DigiV01200F"
    Public Const PG_FormID_1300 As String = "DigiV01300F"
    Public Const PG_FormID_1500 As String = "DigiV01500F"
    Public Const PG_FormID_1700 As String = "DigiV01700F"
    Public Const PG_FormID_1800 As String = "DigiV01800F"
    Public Const PG_FormID_1900 As String = "DigiV01900F"
    Public Const PG_FormID_2000 As String = "DigiV02000F"
    Public Const PG_FormID_2100 As String = "DigiV02100F"
    Public Const PG_FormID_2200 As String = "DigiV02200F"
    Public Const PG_FormID_2300 As String = "DigiV02300F"
    Public Const PG_FormID_2400 As String = "DigiV02400F"
    Public Const PG_FormID_2500 As String = "DigiV02500F"

    ''' <summary>
    ''' Its value is the name of this class itself, distinct from the form IDs above because it
    ''' lacks the trailing "F".
    ''' </summary>
    Public Const PG_ClcID As String = "DigiV99999"
#End Region

#Region "カード・エラー"


    'カードが挿入されていない
    Public Const gcCardErr1000 As Long = 1000
    ''' <summary>
    ''' Card error codes come in pairs: a Long code constant and a String message constant with the
    ''' same number suffix. The code is declared Long while the DTSA functions return Integer, and
    ''' VB widens the Integer in a comparison, so equality checks between the two still work.
    ''' </summary>
    Public Const gcCardErrMsg1000 As String = "カードが挿入されていない"

    'カードが挿入されている（カード脱なし）
    Public Const gcCardErr1001 As Long = 1001
    Public Const gcCardErrMsg1001 As String = "カードが挿入されている（カード脱なし）"

    'カードが挿入されている（カード脱あり）
    Public Const gcCardErr1002 As Long = 1002
    Public Const gcCardErrMsg1002 As String = "カードが挿入されている（カード脱あり）"

    'カード種別が異なる
    Public Const gcCardErr2000 As Long = 2000
    Public Const gcCardErrMsg2000 As String = "カード種別が異なる"

    'カード未フォーマット
    Public Const gcCardErr2001 As Long = 2001
    Public Const gcCardErrMsg2001 As String = "カード未フォーマット"

    'カードリードライトテスト異常
    Public Const gcCardErr2002 As Long = 2002
    Public Const gcCardErrMsg2002 As String = "カードリードライトテスト異常"

    'データが記録されていない
    Public Const gcCardErr2020 As Long = 2020
    ''' <summary>
    ''' Codes 2020 and 2021 report opposite states of the same condition, whether data is recorded,
    ''' so callers can test either to branch.
    ''' </summary>
    Public Const gcCardErrMsg2020 As String = "データが記録されていない"

    'データが記録されている
    Public Const gcCardErr2021 As Long = 2021
    Public Const gcCardErrMsg2021 As String = "データが記録されている"

    'デジタコデータ異常
    Public Const gcCardErr2500 As Long = 2500
    Public Const gcCardErrMsg2500 As String = "デジタコデータ異常"

    'イベントデータ異常
    Public Const gcCardErr2501 As Long = 2501
    Public Const gcCardErrMsg2501 As String = "イベントデータ異常"

    'エンジン回転データ異常
    Public Const gcCardErr2502 As Long = 2502
    Public Const gcCardErrMsg2502 As String = "エンジン回転データ異常"

    '保存先パス名作成異常
    Public Const gcCardErr3000 As Long = 3000
    ''' <summary>
    ''' The 3000 series covers saving. Code 3000 is path creation, 3001 file creation, 3002 writing
    ''' and 3003 reading back a saved file.
    ''' </summary>
    Public Const gcCardErrMsg3000 As String = "保存先パス名作成異常"

    '保存データファイル作成異常
    Public Const gcCardErr3001 As Long = 3001
    Public Const gcCardErrMsg3001 As String = "保存データファイル作成異常"

    '保存データ書込み異常
    Public Const gcCardErr3002 As Long = 3002
    Public Const gcCardErrMsg3002 As String = "保存データ書込み異常"

    '保存データ読み込み異常
    Public Const gcCardErr3003 As Long = 3003
    Public Const gcCardErrMsg3003 As String = "保存データ読み込み異常"

    'データ伸張エラー
    Public Const gcCardErr3500 As Long = 3500
    ''' <summary>
    ''' The 3500 series concerns expansion. Code 3502, meaning expansion was not performed, is the
    ''' result to expect if expanded data is queried before DTSA_DataExpand.
    ''' </summary>
    Public Const gcCardErrMsg3500 As String = "データ伸張エラー"

    '伸張データなし
    Public Const gcCardErr3501 As Long = 3501
    Public Const gcCardErrMsg3501 As String = "伸張データなし"

    '伸張処理が行われていない
    Public Const gcCardErr3502 As Long = 3502
    Public Const gcCardErrMsg3502 As String = "伸張処理が行われていない"

    'オプションデータ（基本情報）なし
    Public Const gcCardErr3600 As Long = 3600
    ''' <summary>
    ''' Codes 3600 to 3607 each report one missing category of option data, numbered consecutively.
    ''' Code 3700 reports that option data was never read, and 3701 a requested position with no
    ''' data.
    ''' </summary>
    Public Const gcCardErrMsg3600 As String = "オプションデータ（基本情報）なし"

    'オプションデータ（日付別データ）なし
    Public Const gcCardErr3601 As Long = 3601
    Public Const gcCardErrMsg3601 As String = "オプションデータ（日付別データ）なし"

    'オプションデータ（作業内容）なし
    Public Const gcCardErr3602 As Long = 3602
    Public Const gcCardErrMsg3602 As String = "オプションデータ（作業内容）なし"

    'オプションデータ（ETC情報）なし
    Public Const gcCardErr3603 As Long = 3603
    Public Const gcCardErrMsg3603 As String = "オプションデータ（ETC情報）なし"

    'オプションデータ（給油料金）なし
    Public Const gcCardErr3604 As Long = 3604
    Public Const gcCardErrMsg3604 As String = "オプションデータ（給油料金）なし"

    'オプションデータ（その他料金）なし
    Public Const gcCardErr3605 As Long = 3605
    Public Const gcCardErrMsg3605 As String = "オプションデータ（その他料金）なし"

    'オプションデータ（違反情報）なし
    Public Const gcCardErr3606 As Long = 3606
    Public Const gcCardErrMsg3606 As String = "オプションデータ（違反情報）なし"

    'オプションデータ（停車時間）なし
    Public Const gcCardErr3607 As Long = 3607
    Public Const gcCardErrMsg3607 As String = "オプションデータ（停車時間）なし"

    'オプションデータが読み込まれていない
    Public Const gcCardErr3700 As Long = 3700
    Public Const gcCardErrMsg3700 As String = "オプションデータが読み込まれていない"

    'オプションデータの指定位置のデータは存在しない
    Public Const gcCardErr3701 As Long = 3701
    Public Const gcCardErrMsg3701 As String = "オプションデータの指定位置のデータは存在しない"

    '乗務員マスタファイル読み込み異常
    Public Const gcCardErr4000 As Long = 4000
    ''' <summary>
    ''' The 4000 series reports failures reading master files (crew, vehicle, toll gate), and 4100
    ''' covers the settings file.
    ''' </summary>
    Public Const gcCardErrMsg4000 As String = "乗務員マスタファイル読み込み異常"

    '車両マスタファイル読み込み異常
    Public Const gcCardErr4001 As Long = 4001
    Public Const gcCardErrMsg4001 As String = "車両マスタファイル読み込み異常"

    '料金所マスタファイル読み込み異常
    Public Const gcCardErr4002 As Long = 4002
    Public Const gcCardErrMsg4002 As String = "料金所マスタファイル読み込み異常"

    '設定ファイル読み込み異常
    Public Const gcCardErr4100 As Long = 4100
    Public Const gcCardErrMsg4100 As String = "設定ファイル読み込み異常"

    'パラメータエラー
    Public Const gcCardErr8000 As Long = 8000
    Public Const gcCardErrMsg8000 As String = "パラメータエラー"

    'リーダライタ未接続
    Public Const gcCardErr9000 As Long = 9000
    ''' <summary>
    ''' The 9000 series covers the environment: reader/writer connection, the reader/writer driver
    ''' DLL, initialisation of the user-software DLL, and memory allocation.
    ''' </summary>
    Public Const gcCardErrMsg9000 As String = "リーダライタ未接続"

    'リーダライタ複数接続
    Public Const gcCardErr9001 As Long = 9001
    Public Const gcCardErrMsg9001 As String = "リーダライタ複数接続"

    'リーダライタドライバ (UsbRw2.dll) 未インストール
    Public Const gcCardErr9010 As Long = 9010
    Public Const gcCardErrMsg9010 As String = "リーダライタドライバ (UsbRw2.dll) 未インストール"

    'DLL (DigiUserSoft.dll) 未初期化
    Public Const gcCardErr9020 As Long = 9020
    Public Const gcCardErrMsg9020 As String = "DLL (DigiUserSoft.dll) 未初期化"

    'メモリ獲得失敗
    Public Const gcCardErr9030 As Long = 9030
    Public Const gcCardErrMsg9030 As String = "メモリ獲得失敗"


#Region "リーダライタ・エラー"
    '   "[リーダライタエラーコード] 初期化処理が実行されていない"
    Public Const gcCardErr11000 As Long = 11000
    ''' <summary>
    ''' Reader/writer codes run consecutively from 11000 to 11022. Every message starts with the
    ''' same bracketed prefix, which lets a displayed message show that it came from the
    ''' reader/writer.
    ''' </summary>
    Public Const gcCardErrMsg11000 As String = "[リーダライタエラーコード] 初期化処理が実行されていない"

    '"[リーダライタエラーコード] パラメータエラー"
    Public Const gcCardErr11001 As Long = 11001
    Public Const gcCardErrMsg11001 As String = "[リーダライタエラーコード] パラメータエラー"

    '"[リーダライタエラーコード] 別アプリケーションが使用中"
    Public Const gcCardErr11002 As Long = 11002
    Public Const gcCardErrMsg11002 As String = "[リーダライタエラーコード] 別アプリケーションが使用中"

    '"[リーダライタエラーコード] 指定バイト数が異常"
    Public Const gcCardErr11003 As Long = 11003
    Public Const gcCardErrMsg11003 As String = "[リーダライタエラーコード] 指定バイト数が異常"

    '"[リーダライタエラーコード] リーダライタハードウェア or ファームウェアエラー"
    Public Const gcCardErr11004 As Long = 11004
    Public Const gcCardErrMsg11004 As String = "[リーダライタエラーコード] リーダライタハードウェア or ファームウェアエラー"

    '"[リーダライタエラーコード] 資源申請エラー"
    Public Const gcCardErr11005 As Long = 11005
    Public Const gcCardErrMsg11005 As String = "[リーダライタエラーコード] 資源申請エラー"

    '"[リーダライタエラーコード] ファームウェア書き込み異常"
    Public Const gcCardErr11006 As Long = 11006
    Public Const gcCardErrMsg11006 As String = "[リーダライタエラーコード] ファームウェア書き込み異常"

    '"[リーダライタエラーコード] カードが途中で抜かれた"
    Public Const gcCardErr11007 As Long = 11007
    ''' <summary>
    ''' Code 11007 reports that the card was pulled out during an operation, which is different from
    ''' 11010, where no card was inserted at all.
    ''' </summary>
    Public Const gcCardErrMsg11007 As String = "[リーダライタエラーコード] カードが途中で抜かれた"

    '"[リーダライタエラーコード] 指定のリーダライタが存在しない"
    Public Const gcCardErr11008 As Long = 11008
    Public Const gcCardErrMsg11008 As String = "[リーダライタエラーコード] 指定のリーダライタが存在しない"

    '"[リーダライタエラーコード] リーダライタがロックされていない"
    Public Const gcCardErr11009 As Long = 11009
    Public Const gcCardErrMsg11009 As String = "[リーダライタエラーコード] リーダライタがロックされていない"

    '"[リーダライタエラーコード] カードが挿入されていない"
    Public Const gcCardErr11010 As Long = 11010
    Public Const gcCardErrMsg11010 As String = "[リーダライタエラーコード] カードが挿入されていない"

    '"[リーダライタエラーコード] フラッシュカードではない"
    Public Const gcCardErr11011 As Long = 11011
    Public Const gcCardErrMsg11011 As String = "[リーダライタエラーコード] フラッシュカードではない"

    '"[リーダライタエラーコード] 指定ブロックが存在しない"
    Public Const gcCardErr11012 As Long = 11012
    Public Const gcCardErrMsg11012 As String = "[リーダライタエラーコード] 指定ブロックが存在しない"

    '"[リーダライタエラーコード] 音声データ書き込み異常"
    Public Const gcCardErr11013 As Long = 11013
    Public Const gcCardErrMsg11013 As String = "[リーダライタエラーコード] 音声データ書き込み異常"

    '"[リーダライタエラーコード] 再生キューに空きがない"
    Public Const gcCardErr11014 As Long = 11014
    Public Const gcCardErrMsg11014 As String = "[リーダライタエラーコード] 再生キューに空きがない"

    '"[リーダライタエラーコード] 指定アドレスエラー"
    Public Const gcCardErr11015 As Long = 11015
    Public Const gcCardErrMsg11015 As String = "[リーダライタエラーコード] 指定アドレスエラー"

    '"[リーダライタエラーコード] チェックサム異常"
    Public Const gcCardErr11016 As Long = 11016
    Public Const gcCardErrMsg11016 As String = "[リーダライタエラーコード] チェックサム異常"

    '"[リーダライタエラーコード] 「充電のみ」の設定"
    Public Const gcCardErr11017 As Long = 11017
    Public Const gcCardErrMsg11017 As String = "[リーダライタエラーコード] 「充電のみ」の設定"

    '"[リーダライタエラーコード] 同番号リーダライタが存在する"
    Public Const gcCardErr11018 As Long = 11018
    Public Const gcCardErrMsg11018 As String = "[リーダライタエラーコード] 同番号リーダライタが存在する"

    '"[リーダライタエラーコード] レスポンス電文フォーマットエラー"
    Public Const gcCardErr11019 As Long = 11019
    Public Const gcCardErrMsg11019 As String = "[リーダライタエラーコード] レスポンス電文フォーマットエラー"

    '"[リーダライタエラーコード] ファームウェアへのコマンド異常"
    Public Const gcCardErr11020 As Long = 11020
    Public Const gcCardErrMsg11020 As String = "[リーダライタエラーコード] ファームウェアへのコマンド異常"

    '"[リーダライタエラーコード] サポートしないカード"
    Public Const gcCardErr11021 As Long = 11021
    Public Const gcCardErrMsg11021 As String = "[リーダライタエラーコード] サポートしないカード"

    '"[リーダライタエラーコード] カード不良 (フラッシュメモリの最後のブロックが欠陥ブロックである場合と、欠陥ブロックの数が製造元の仕様の最大値を超えている場合。)"
    Public Const gcCardErr11022 As Long = 11022
    ''' <summary>
    ''' The longest message, including the defect condition in parentheses. Any fixed-width display
    ''' of these messages must allow for its length.
    ''' </summary>
    Public Const gcCardErrMsg11022 As String = "[リーダライタエラーコード] カード不良 (フラッシュメモリの最後のブロックが欠陥ブロックである場合と、欠陥ブロックの数が製造元の仕様の最大値を超えている場合。)"

#End Region

    'リーダライタが返却するカード関連のエラー
    Public Const gcCardErr20000 As Long = 20000
    ''' <summary>
    ''' A single catch-all code for card-related errors that the reader/writer returns, separate
    ''' from the enumerated 11000 series.
    ''' </summary>
    Public Const gcCardErrMsg20000 As String = "リーダライタが返却するカード関連のエラー"


#End Region


#Region "  警告音の音の高さ(Hz)  "


    '警告音１の上限周波数(Hz)
    Public Const gckBuzzerHzLow_Min As Integer = 1900 'デフォルト 2300
    ''' <summary>
    ''' Each of the three warning tones has Min, Mid and Max frequencies, and the trailing comments
    ''' show the default equals Mid. The ranges are not disjoint: tone 1 runs 1900 to 2600 Hz and
    ''' tone 2 runs 2500 to 3200 Hz, so 2550 Hz passes a range check for both, while tones 2 and 3
    ''' leave a gap from 3201 to 3299 Hz.
    ''' </summary>
    Public Const gckBuzzerHzLow_Mid As Integer = 2300 'デフォルト 2300
    Public Const gckBuzzerHzLow_Max As Integer = 2600 'デフォルト 2300

    '警告音２の上限周波数(Hz)
    Public Const gckBuzzerHzMid_Min As Integer = 2500 'デフォルト 2900
    Public Const gckBuzzerHzMid_Mid As Integer = 2900 'デフォルト 2900
    Public Const gckBuzzerHzMid_Max As Integer = 3200 'デフォルト 2900

    '警告音３の上限周波数(Hz)
    Public Const gckBuzzerHzHigh_Min As Integer = 3300 'デフォルト 3700
    Public Const gckBuzzerHzHigh_Mid As Integer = 3700 'デフォルト 3700
    Public Const gckBuzzerHzHigh_Max As Integer = 4000 'デフォルト 3700



#End Region

#Region "トリアスデイリー"

    '------------------------------------------------------
    '　AP日報
    '------------------------------------------------------
    Public Const gcTriasDaily As Integer = 100
    ''' <summary>
    ''' Distinct integer codes used alongside gcTriasDaily. Callers compare against these constants,
    ''' so the literal values must not be reused.
    ''' </summary>
    Public Const gcTriasCarChange As Integer = 201
    Public Const gcTriasCrewChange As Integer = 202
    Public Const gcTriasStartEnd As Integer = 300

#End Region

#Region "ERROR NUMBER"

    '------------------------------------------------------
    '　エラーコード
    '------------------------------------------------------
    Public Const gcOkNo As Integer = 0
    ''' <summary>
    ''' Zero signals success and the negative values signal errors, so a caller can test `result
    ''' &lt; gcOkNo` to catch any of the four failures.
    ''' </summary>
    Public Const gcErrNo1 As Integer = -1
    Public Const gcErrNo2 As Integer = -2
    Public Const gcErrNo3 As Integer = -3
    Public Const gcErrNo4 As Integer = -4

    ''' <summary>
    ''' Each gcErrCodeN string is N formatted to five digits with leading zeros. For example, N = 23
    ''' gives "00023". The series runs from 1 to 39 with no gaps.
    ''' </summary>
    Public Const gcErrCode1 As String = "00001"
    Public Const gcErrCode2 As String = "00002"
    Public Const gcErrCode3 As String = "00003"
    Public Const gcErrCode4 As String = "00004"
    Public Const gcErrCode5 As String = "00005"
    Public Const gcErrCode6 As String = "00006"
    Public Const gcErrCode7 As String = "00007"
    Public Const gcErrCode8 As String = "00008"
    Public Const gcErrCode9 As String = "00009"
    Public Const gcErrCode10 As String = "00010"

    Public Const gcErrCode11 As String = "00011"
    Public Const gcErrCode12 As String = "00012"
    Public Const gcErrCode13 As String = "00013"
    Public Const gcErrCode14 As String = "00014"
    Public Const gcErrCode15 As String = "00015"
    Public Const gcErrCode16 As String = "00016"
    Public Const gcErrCode17 As String = "00017"
    Public Const gcErrCode18 As String = "00018"
    Public Const gcErrCode19 As String = "00019"
    Public Const gcErrCode20 As String = "00020"

    Public Const gcErrCode21 As String = "00021"
    Public Const gcErrCode22 As String = "00022"
    Public Const gcErrCode23 As String = "00023"
    Public Const gcErrCode24 As String = "00024"
    Public Const gcErrCode25 As String = "00025"
    Public Const gcErrCode26 As String = "00026"
    Public Const gcErrCode27 As String = "00027"
    Public Const gcErrCode28 As String = "00028"
    Public Const gcErrCode29 As String = "00029"
    Public Const gcErrCode30 As String = "00030"

    Public Const gcErrCode31 As String = "00031"
    Public Const gcErrCode32 As String = "00032"
    Public Const gcErrCode33 As String = "00033"
    Public Const gcErrCode34 As String = "00034"
    Public Const gcErrCode35 As String = "00035"
    Public Const gcErrCode36 As String = "00036"
    Public Const gcErrCode37 As String = "00037"
    Public Const gcErrCode38 As String = "00038"
    Public Const gcErrCode39 As String = "00039"

#End Region

#Region "メッセージ"

    '【メッセージボタン】 
    Public Const gcMsgBtn1 As Integer = 1           'OK
    ''' <summary>
    ''' The button-set values are 1, 2, 6 and 7, not 1 to 4. gcMsgBtn3 equals 6, so callers must use
    ''' the constant names rather than the digit in the name.
    ''' </summary>
    Public Const gcMsgBtn2 As Integer = 2           'OK / キャンセル (キャンセルボタンを選択状態として表示)
    Public Const gcMsgBtn3 As Integer = 6           '終了 / 中止 / 無視
    Public Const gcMsgBtn4 As Integer = 7           'はい(Y) / いいえ(N) / キャンセル

#End Region

#Region "管理情報用"
    '// 汎用設定用宣言
    ' 構造体名 
    ''' <summary>共通設定情報</summary>
    ''' <remarks>
    ''' <para>作成情報：H18/08/12</para>
    ''' <para>  　更新：　　　　/　　　　</para>
    ''' </remarks>
    Public grGeneral As StcGeneral                                  ' 共通設定情報  ver3.0a

    ' 構造体名 
    ''' <summary>レジストリ経路情報</summary>
    ''' <remarks>
    ''' <para>作成情報：H18/08/12</para>
    ''' <para>  　更新：　　　　/　　　　</para>
    ''' </remarks>
    Public grPathName As StcPathName                                ' レジストリ経路     ver3.0a

    ' 構造体名 
    ''' <summary>ファイル名管理情報</summary>
    ''' <remarks>
    ''' <para>作成情報：H18/08/12</para>
    ''' <para>  　更新：　　　　/　　　　</para>
    ''' </remarks>
    Public grFileName As StcFileName                                ' ファイル名管理     ver3.0a

    ' 構造体名 
    ''' <summary>実行モード情報</summary>
    ''' <remarks>
    ''' <para>作成情報：H18/08/12</para>
    ''' <para>  　更新：　　　　/　　　　</para>
    ''' </remarks>
    Public grSetting As StcSetting                                  ' 実行モード         ver3.0a

#End Region

#Region "汎用設定ファイル名"
    ''' <summary>
    ''' Unlike the constants above it, this is a mutable field with no initialiser, so it is Nothing
    ''' until a caller sets the INI file name.
    ''' </summary>
    Public gcIniName As String      'ファイル名
#End Region

#Region "グローバル変数定義"
#End Region


#Region "時間・年月日変数"
    ''' <summary>印字日時１用格納変数（隔測式タコグラフ記録表）</summary>
    Public dtPrintTarget1_yyyymmdd As DateTime
    ''' <summary>印字日時４用の格納変数（隔測式タコグラフ記録表）</summary>
    Public dtPrintTarget4_yyyymmdd As DateTime
    ''' <summary>g測定距離（隔測式タコグラフ記録表）</summary>
    Public intYkyoriStart As Integer
    ''' <summary>印字日時用格納変数（時間外労働データ記録表）</summary>
    Public dtPrintTime As DateTime
#End Region

    ''' <summary>
    ''' Holds general maximum-speed settings in the strGeneralMaxSpeed structure, shared by the code
    ''' that loads it and the code that reads it.
    ''' </summary>
    Public GeneralMaxSpeed As strGeneralMaxSpeed
    ''' <summary>
    ''' The printer font names are filled at run time, one string per font category in the
    ''' PrinterFont section.
    ''' </summary>
    Public PrinterFontStrintWide As String                                      ' プリンター関連
    Public PrinterFontStrintNarrow As String
    Public PrinterFontNumeric As String
    Public PrinterFontDate As String
    Public PrinterFontDateTime As String
    ''' <summary>
    ''' Receiving buffer for DTSA_GetMaxSpeed. It reflects only the search range of the last
    ''' successful call.
    ''' </summary>
    Public tbMaxSpeed As EXPANDDATA_MAXSPEED
    ''' <summary>
    ''' This field and tbExpandEnd hold two separate expanded-data records of the same type, so a
    ''' start and an end record can be kept at once without one overwriting the other.
    ''' </summary>
    Public tbExpandStart As EXPDATREAD_TBL
    Public tbExpandEnd As EXPDATREAD_TBL
    ''' <summary>
    ''' Receives the run time from DTSA_GetRunTime through its ByRef Integer parameter.
    ''' </summary>
    Public plRunTime As Integer
    ''' <summary>
    ''' DTSA_GetStopTime writes a single structure per call. Filling this array takes one call per
    ''' element, and the array must be sized beforehand because it starts as Nothing.
    ''' </summary>
    Public dtStopTimeList As EXPANDDATA_STOPTIME_TBL()
    ''' <summary>
    ''' File name list with no initialiser. It is Nothing until assigned, so callers must check for
    ''' that before using Length or a For Each loop.
    ''' </summary>
    Public dtsFileList As String()              ' データファイル一覧


#Region "ライブラリー関数の定義"

    ''' <summary>
    ''' Uses the ANSI entry point, with LPStr marshalling converting each .NET string to a
    ''' single-byte string. When the key is absent or not numeric, the Win32 function returns
    ''' nDefault, so the default must be a value the caller can tell apart from a real setting.
    ''' </summary>
    Public Declare Function GetPrivateProfileInt Lib "Kernel32" _
                                                Alias "GetPrivateProfileIntA" _
                                                (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, _
                                                 ByVal nDefault As Int32, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' ANSI string lookup. The caller must create the StringBuilder with a capacity of at least
    ''' nSize, because the native function writes up to nSize characters into it. The return value
    ''' is the number of characters copied, not counting the terminator, and a value too long for
    ''' the buffer is silently truncated.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "Kernel32" _
                                                Alias "GetPrivateProfileStringA" _
                                                (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpDefault As String, _
                                                 ByVal lpReturnedString As System.Text.StringBuilder, _
                                                 ByVal nSize As Int32, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Returns nonzero on success. In the Win32 API, a Nothing key name removes the whole section
    ''' and a Nothing value removes the key, so callers must not pass Nothing by accident.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "Kernel32" _
                                                Alias "WritePrivateProfileStringA" _
                                                (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpString As String, _
                                                 <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Int32
#End Region


#Region "DLL関数の定義"
#Region "初期化・終了関数"
    '   初期化関数
    '   引数	：	[  in] hWnd			               : ウィンドへの識別子
    '	　          [ out] plRWNumber	              : 管理番号を取得
    '	　          [  in] pszIniFile                : INIファイルパス
    '   戻り値	：	Int							   : エラーコード
    Public Declare Function DTSA_Open Lib "C1DigiUserSoftDll.dll" (ByVal hWnd As Integer, _
                                                                   ByRef plRWNumber As Integer, _
                                                                   ByVal pszIniFile As String, _
                                                                   <MarshalAs(UnmanagedType.LPStr)> Optional ByVal pszDllLogFile As String = "DigiUserSoft") As Integer

    '   クローズ関数
    '   引数	：	[  in] hWnd			               : ウィンドへの識別子
    '   戻り値	：	Int							   : エラーコード
    Public Declare Function DTSA_Close Lib "C1DigiUserSoftDll.dll" (ByVal hWnd As Integer) As Integer
#End Region


#Region "デジタコデータ読み込みドライバーインタフェース定義"
    '   初期化関数
    '	デジタコデータ読込の前に呼出します
    '	全ての遮蔽ファイル・デバイス情報をクローズします
    '   引数	：	[  in] iRWNumber                 : リーダライタ番号
    '				[  in] iSlot                     : スロット番号 1:1名乗り 2,3,4:複数名乗り
    '				[  in] iDriverCode               : ドライバーコード(0:運転者1,1:運転者2,2:運転者3)        ver3.0a
    '				[  in] i24HDataRec               : 24時間データ記録(1:有り 0:無し)     ver3.0b
    '				[  in] iForceInit                : レジストリ強制初期化(0：無効、1：有効)   ver3.5
    '	戻り値	：	Int								 : エラーコード
    Public Declare Function DTSA_CardInit Lib "C1DigiUserSoftDLL.dll" (ByVal iRWNumber As Integer, ByVal iSlot As Integer, ByVal iDriverCode As Integer, ByVal i24HDataRec As Integer, ByVal iForceInit As Integer) As Integer

    '   データ読込関数
    '	デジタコデータの読込し,デジタコ用データファイルへ書込みます
    '	同時に中間ファイルも作成します
    '	pszDataPathには、値が設定されています。
    '	例）\\Cdialy\データ\2007\04\01234.001\01234.001
    '	（末尾のファイル名はデータの枝番号に応じて変わります。010、011、012　等）

    '   引数	：	[  in] iRWNumber               : リーダライタ番号
    '	　	    [  in] iSlot                   : スロット番号 
    '	　	    [out] plSaveFileNum            : データファイル番号 (0fffffe以上1fffffdまで) ver3.5
    '	　	    [out] pszDataPath              : デジタコ用データファイルパス名
    '   戻り値	：	Integer	                   ：エラーコード
    Public Declare Function DTSA_CardRead Lib "C1DigiUserSoftDll.dll" (ByVal lRWNumber As Integer, ByVal lSlot As Integer, ByRef plSaveFileNum As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As System.Text.StringBuilder) As Integer

    '   データ読込関数(by File)   ver3.0b
    '	デジタコデータファイルよりデータを読込し,デジタコ用データファイルへ書込みます
    '	同時に中間ファイルも作成します

    '   引数	：	[  in] pszReadDataPath         : 読込むデジタコ用データファイルパス名
    '	　	    [ out] plSaveFileNum           : データファイル番号
    '	　	    [ out] pszDataPath             : 出力するデジタコ用データファイルパス名
    '   戻り値	：	Integer						   ：エラーコード
    Public Declare Function DTSA_DataRead Lib "C1DigiUserSoftDll.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal pszReadDataPath As System.Text.StringBuilder, ByRef plSaveFileNum As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As System.Text.StringBuilder) As Integer

    '   データパス名取得関数   ver3.0b
    '	保存したデジタコデータのパス名を取得でします
    '	DTSA_CardReadを別途で呼び出して置くことが必要

    '   引数	：	[  in] lNum                            ： データファイル番号
    '	　		    [ out] pszDataPath                     ： デジタコ用データファイルパス名
    '   戻り値	：	Integer							       ： エラーコード
    Public Declare Function DTSA_GetCardReadSaveFilePath Lib "C1DigiUserSoftDll.dll" (ByVal lNum As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As System.Text.StringBuilder) As Integer


#End Region


#Region "デジタコデータ伸張ドライバーインタフェース定義"
    '   データ伸張関数
    '	デジタコデータ伸張を行います
    '	DTSA_DataRead関数を事前に呼出しておくことが必要です

    '   引数	：	[  in] pszDataPath                     ： デジタコ用データファイルパス名
    '	　		    [out] stspExpandDataInfo               ： 伸張データ情報
    '   戻り値	：	Integer                                ： エラーコード
    Public Declare Function DTSA_DataExpand Lib "C1DigiUserSoftDll.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As String, ByRef grEXPANDDATA_RANGETIME_TBL As EXPANDDATA_RANGETIME_TBL) As Integer


#End Region

#Region "伸張データ取り出しドライバーインターフェース定義"


    ''' <summary>
    ''' Copies one expanded-data record into the ByRef structure selected by the two Integer
    ''' arguments. The structure is marshalled by reference, so EXPDATREAD_TBL's field layout must
    ''' match the native definition exactly, or the fields will read shifted values.
    ''' </summary>
    Public Declare Function DTSA_ExpandDataRead Lib "C1DigiUserSoftDll.dll" _
                            (ByVal lSerNum As Integer, _
                             ByVal lScope As Integer, _
                             ByRef pstExpandDataRrad As EXPDATREAD_TBL) As Integer

    '   伸張データ情報取得関数        ４０Ｈドラ仕様追加
    '	DTSA_DataExpand関数にて作成された伸張データの情報を取得する関数です
    '	取得される情報は、走行、休息、時間外、総合時間となります
    '   引数	：	[ out] stspExpandDataInfo               : 取出し伸張データ情報格納先へのポインタ

    '   戻り値	：	Integer                                ： エラーコード

    Public Declare Function DTSA_GetExpandDataInfo Lib "C1DigiUserSoftDll.dll" (ByRef pstExpandDataInfo_Time As EXPDATAINFO_TIME_TBL, ByRef pstExpandDataInfo_Name As EXPDATAINFO_NAME_TBL, ByRef pstExpandDataInfo_Run As EXPDATAINFO_RUN_TBL) As Integer


#End Region

#Region "データ展開イベント情報取得インターフェース定義"
    '   開始イベント情報取出し関数
    '	Dataframe.datの中に記録されている開始イベント情報を取り出します
    '   デジタコデータファイルの読込完了時に実行します（事前にDTSA_DataRead関数を使用して下さい。）．

    '   引数	：	[  in] pszDataPath                       ： 更新先データメインフォルダー(D:\DigitachoData\Facility---\01234.005)
    '	　		    [ out] pstEvent_Start                     : 仮報時刻情報格納先へのポインタ
    '   戻り値	：	Int							 : エラーコード
    Public Declare Function DTSA_GetEvent_Start Lib "C1DigiUserSoftDll.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As String, ByRef pstEvent_Start As EVENT_START_TBL) As Integer
    '   終了イベント情報取出し関数
    '	Dataframe.datの中に記録されている終了イベント情報を取り出します
    '   デジタコデータファイルの読込完了時に実行します（事前にDTSA_DataRead関数を使用して下さい。）

    '   引数	：	[  in] pszDataPath                   ： 更新先データメインフォルダー(D:\DigitachoData\Facility---\01234.005)
    '	　		    [ out] pstEvent_End                   : 仮報時刻情報格納先へのポインタ
    '   戻り値	：	Int							 : エラーコード
    Public Declare Function DTSA_GetEvent_End Lib "C1DigiUserSoftDll.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As String, ByRef pstEvent_End As EVENT_END_TBL) As Integer


#End Region

#Region "オプションデータドライバーインターフェース定義"


    '   備忘録データ読み込み処理関数(by File)
    '	備忘録データを読込、共有メモリへ展開します
    '   前もって、DTSA_Open関数を実行しておく必要があります

    '   引数	：	[  in] pszDataPath               　　: デジタコ用データパス名
    '   戻り値	：	Integer                          　 : エラーコード
    Public Declare Function DTSA_OptionDataRead Lib "C1DigiUserSoftDll.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As String) As Integer

    '   備忘録データ作成関数(by File)
    '	メモリにされている備忘録データをファイルに書込み
    '   デジタコデータのフォルダーに保存します
    '   前もって、DTSA_Open関数を実行しておくことが必要となります

    '   引数	：	[  in] pszDataPath                    : デジタコ用データパス名
    '   戻り値	：	Integer                   　　　     : エラーコード
    Public Declare Function DTSA_OptionDataWrite Lib "C1DigiUserSoftDll.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal pszDataPath As String) As Integer

#Region "基本情報取得関数"

    '   基本情報取得関数
    '	メモリに保存されている基本情報データを各パラメータへ返します
    '   
    '   引数	：	[ out] pstOptData_BasicInfo                 : オプションデータ基本情報構造体へのポインタ
    '   戻り値	：	Integer                                     : エラーコード
    Public Declare Function DTSA_GetOpt_BasicInfo Lib "C1DigiUserSoftDll.dll" (ByRef pstOptData_BasicInfo As OPTDATA_BASICINFO_TBL) As Integer

    '   基本情報設定関数
    '	基本情報構造体の内容をオプションデータへ
    '   書き込みます
    '   
    '   引数	：	[  in] pstOptData_BasicInfo                 ： 基本情報構造体へのポインタ        
    '   戻り値	：	Integer    　　                             ：エラーコード
    Public Declare Function DTSA_SetOpt_BasicInfo Lib "C1DigiUserSoftDll.dll" (ByRef pstOptData_BasicInfo As OPTDATA_BASICINFO_TBL) As Integer

#End Region


#End Region

#Region "環境変数ドライバーインターフェース定義    "

    '   速度・エンジン回転分布データ取得
    '   引数	：	[  in] lEngNum              　　 : エンジン回転数
    '	　		    [ Out] lSpdEngDist              : 速度・エンジン回転分布データ
    '   戻り値	：	Integer                          : エラーコード

#End Region

#Region "トレース版定義"
    ''' <summary>
    ''' The array is passed ByVal with the Out attribute, which marshals it as a pointer to its
    ''' elements and copies native writes back into the same array. The caller must allocate it
    ''' large enough before the call, because the native side cannot resize it.
    ''' </summary>
    Public Declare Function DTSA_GetSpdEngDistData Lib "C1DigiUserSoftDll.dll" (ByVal lEngNum As Integer, <Out()> ByVal lSpdEngDist As Integer()) As Integer
#End Region

#Region "解析ドライバ定義"
    ''' <summary>
    ''' Searches the range from lSearchStart to lSearchEnd and writes the result into a
    ''' maximum-speed structure, normally the tbMaxSpeed field.
    ''' </summary>
    Public Declare Function DTSA_GetMaxSpeed Lib "C1DigiUserSoftDll.dll" (ByVal lSearchStart As Integer, ByVal lSearchEnd As Integer, ByRef pstMaxSpeed As EXPANDDATA_MAXSPEED) As Integer
    ''' <summary>
    ''' Uses the same start/end search range as DTSA_GetMaxSpeed and returns run time through
    ''' plRunTime rather than the return value. The return value is the error code.
    ''' </summary>
    Public Declare Function DTSA_GetRunTime Lib "C1DigiUserSoftDll.dll" (ByVal lSearchStart As Integer, ByVal lSearchEnd As Integer, ByRef plRunTime As Integer) As Integer
    ''' <summary>
    ''' Takes two start positions and a time selector, and fills one EXPANDDATA_STOPTIME_TBL per
    ''' call. To collect several results, the caller passes successive elements of dtStopTimeList.
    ''' </summary>
    Public Declare Function DTSA_GetStopTime Lib "C1DigiUserSoftDll.dll" (ByVal lSearchStart As Integer, ByVal lSearchStart05sec As Integer, ByVal lTimeSelect As Integer, ByRef pstStopTime As EXPANDDATA_STOPTIME_TBL) As Integer 'ver3.5
#End Region

#Region "ユーティリティードライバーインターフェース定義"

    '   伸張データシリアル番号取得関数        　5分ごとのステータスフラグを追加

    '   引数	：	[ out] pdwSerial　                ： 伸張データシリアル番号へのポインタ
    '   戻り値	：	Integer　　                      ： エラーコード
    Public Declare Function DTSA_GetExpandDataSerial Lib "C1DigiUserSoftDll.dll" (ByRef pdwSerial As UInteger) As Integer

#End Region
#End Region

End Class
