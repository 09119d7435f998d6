Option Strict Off
Option Explicit On

''' <summary>
''' 起動処理: 設定ファイルとマスターを読み込み、デジタコライブラリを開いて最初の画面を表示する
''' </summary>
Module SubMain

    ''' <summary>
    ''' Created at the start of Main; its ini path is set before the settings and master reads.
    ''' </summary>
    Public CLS99999 As DigiV99999

    Public Sub Main(ByVal strCmdLine() As String)
        Dim strErrMsg As String = ""
        Dim intRWNumber As Integer = 0
        Dim intRet As Integer

        CLS99999 = New DigiV99999
        CLS99999.gcIniName = Environment.ExpandEnvironmentVariables("%ALLUSERSPROFILE%") & "\Application Data\DigiUserSoftData\C1DigiUserSoft.ini"

        ' A failed read ends startup before the library is opened, so no close is needed.
        If CLS99999.FncIniRead(strErrMsg) = False Then Exit Sub
        If CLS99999.FncMasterRead(strErrMsg) = False Then Exit Sub

        ' Any nonzero result goes to FncDLLErr and startup stops.
        intRet = DigiV99999.DTSA_Open(0, intRWNumber, CLS99999.gcIniName)
        If intRet <> 0 Then
            CLS99999.FncDLLErr(intRet)
            Exit Sub
        End If

        Application.EnableVisualStyles()
        ' 画面はダイアログ: 戻る(CancelButton)で閉じる
        If strCmdLine.Length > 0 AndAlso strCmdLine(0) = DigiV99999.PG_FormID_1300 Then
            Call New DigiV01300F().ShowDialog()
        Else
            Call New DigiV01810F().ShowDialog()
        End If

        DigiV99999.DTSA_Close(0)
    End Sub

End Module
