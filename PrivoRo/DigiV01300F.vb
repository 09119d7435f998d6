''' <summary>
''' Shows a card initialization screen where the user picks a crew member and writes that crew
''' member onto an IC card through the user library call DigiV99999.DTSA_CardInit. On load, the form
''' mutes its controls and fills the crew combo box when crew data exists. The init and forced-init
''' buttons share one click handler. It confirms with the user, gathers the crew code, the 24-hour
''' flag and the force flag, and shows a busy label around the blocking library call. It then turns
''' the return code into a success or error message. The forced-init button is visible and enabled
''' only while Shift is held, and this is checked again on each activation.
''' </summary>
Public Class DigiV01300F

    '********************************************************************************
    '機能説明
    'プログラム名称  ：  カード初期化ウィンドウ
    'ソース名称      ：  DigiV01300F.FRM
    'プログラム説明  ：  カード初期化ウィンドウの処理を行う。
    '********************************************************************************

    ''カード状態を表す定数(外字ID)
    Const OK As Long = &H0&       '正常終了
    Const NOCARD As Long = &H3E8& '1000  ICカードタイムアウトエラー
    Const SAMECARD = &H3E9&       '1001 同一カードの抜き挿しなし
    Const OTHERCARD = &H3EA&      '1002 異なるカードが既に挿入されている。
    Const CARDOUT = &H3EB&        '1003 カード抜き取りエラー
    Const DIFFCARD = &H7D0&       '2000 カード種類不一致
    Const DATAEXIST = &H7E5&      '2021 該当データが存在しない
    Const INIREADERR = &H1004&    '4100　ＩＮＩファイル読み込みエラー
    Const PRMERR = &H1F40&        '8000  パラメータエラー
    Const NORW = &H2328&          '9000 ＲＷが見つからないエラー
    Const NOUSBRW2 = &H2332&      '9010 USBリーダライタ（タイプ２）エラー
    Const NOINIT = &H233C&        '9020 未初期化エラー
    Const MEMGETERR = &H2346&     '9030 メモリ確保エラー


    Private Sub DigiV01300F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Const ThisMethodName As String = "DigiV01300F.DigiV01300F_Load"

        '***********************************************
        ' 画面初期設定
        '***********************************************
        'コントロールの使用禁止時の背景色設定をＧＲＡＹにするサブルーチン
        'ファンクションから抜けてくる場合、その都度さらう
        Dim pErrMSg As String = ""        'エラーメッセージ格納領域


        Try
            ' Muting runs first, so the combo box filled below keeps the muted-control appearance
            ' set here.
            CLS99999.FncFormCtlMuteSet(Me, pErrMSg)

            'DBに乗務員の情報が存在する場合、使用可能なコンボーを作成して
            '使用可能とする
            If CLS99999.gdtCrew.Count > 0 Then
                '引数で渡されたコンボボックスに、各ユーザー情報を設定する。
                CLS99999.FncCboSet(cmbCrew, "CrewMasterFile", True, pErrMSg)
                '先頭の乗務員を選択する
                cmbCrew.SelectedIndex = 0
            End If
            Exit Sub

        Catch exErr As Exception                                                    '例外設定
            '--------------
            ' RebootFlag
            '--------------
            CLS99999.FncRebootErrMsg(ThisMethodName, Err.Description, "")           'エラーメッセージ(致命的エラー)

        End Try
    End Sub

    Private Sub cmdInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdInit.Click, cmdForceInit.Click
        Const ThisMethodName As String = "DigiV01300F.cmdInit_Click"

        '**********************************************
        ' カードを初期化、乗務員にセット
        '**********************************************
        Dim iRet As Integer                     'カード処理戻り値

        Dim intFunctionCode As Integer = 1
        Dim inthandle As Integer
        Dim CrewCode As Integer                 '乗務員コード
        Dim pErrMSg As String = ""              'エラーメッセージ格納領域

        Dim w_h24 As Integer
        Dim intForce As Integer

        '高速ＵＳＢ用


        Dim strMsg() As String


        Try

            '確認メッセージの取得
            CLS99999.SubOtherMuteSet(Me.Name, 1, 1, strMsg, pErrMSg)
            ' The first element of the message array fetched for this form is used as the
            ' confirmation prompt, and Cancel aborts before the card is touched.
            If MsgBox(strMsg(0), MsgBoxStyle.OkCancel, CLS99999.gcMsgtitle) = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ''ユーザライブラリに渡す値を用意する
            inthandle = CInt(Me.Handle)

            CrewCode = CInt(cmbCrew.SelectedValue)

            If chk24h.Checked = True Then
                w_h24 = 1
            Else
                w_h24 = 0
            End If

            ' Both buttons route here, so the sender decides the force flag: 1 only for
            ' cmdForceInit.
            If sender.Equals(cmdForceInit) Then
                intForce = 1
            Else
                intForce = 0
            End If

            'アクセス中ラベル表示
            Me.lblCardInitDialog.Visible = True
            ' The repaint is forced so the busy label appears before the blocking library call
            ' starts.
            Me.Refresh()

            ''ユーザライブラリを呼び出す
            iRet = DigiV99999.DTSA_CardInit(intFunctionCode, 1, CrewCode, w_h24, intForce)
            'アクセス中ラベル消去
            Me.lblCardInitDialog.Visible = False
            Me.Refresh()

            ''戻り値をパラメータにセット
            Select Case iRet

                ' A card that was not reinserted (SAMECARD) or a different card already inserted
                ' (OTHERCARD) is treated as a success, just like OK, and shows message 13000.
                Case OK, SAMECARD, OTHERCARD
                    'カード正常挿入
                    CLS99999.FncReadErrMsg("13000", pErrMSg)                                'エラーメッセージ(成功)

                    Exit Sub

                ' Each known failure code is handed to FncDLLErr, which displays the message for
                ' that code.
                Case NOCARD, CARDOUT, DIFFCARD, DATAEXIST, INIREADERR, PRMERR, NORW, NOUSBRW2, NOINIT, MEMGETERR
                    CLS99999.FncDLLErr(iRet)                            'エラーメッセージ（失敗）
                    Exit Sub


                Case Else
                    ' Unlisted codes of 11000 or higher are also treated as library errors. Any
                    ' other code, for example 500, falls back to the not-initialized message keyed
                    ' by CStr(NOINIT), which is "9020".
                    If iRet >= 11000 Then               'ユーザーライブラリエラー
                        CLS99999.FncDLLErr(iRet)            'エラーメッセージ（失敗）
                        Exit Sub
                    Else
                        CLS99999.FncReadErrMsg(CStr(NOINIT), pErrMSg)
                    End If

            End Select

        Catch exErr As Exception

            ' The label is hidden here as well, so a failure after the call started does not leave
            ' it showing.
            CLS99999.FncRebootErrMsg(ThisMethodName, Err.Description, "")               'エラーメッセージ(致命的エラー)
            'アクセス中ラベル消去
            Me.lblCardInitDialog.Visible = False
            Me.Refresh()

        End Try
    End Sub

    Private Sub ShiftKey_Down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Holding Shift reveals the forced-init button, and releasing it hides the button again in
        ' ShiftKey_Up.
        If e.KeyCode = Keys.ShiftKey Then
            Me.cmdForceInit.Enabled = True
            Me.cmdForceInit.Visible = True
        End If
    End Sub
    Private Sub ShiftKey_Up(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            Me.cmdForceInit.Enabled = False
            Me.cmdForceInit.Visible = False
        End If
    End Sub

    '起動画面からの初期キー対応
    Private Sub DigiV01300F_OnFOcus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' KeyDown does not fire for a Shift key that was already held when the form gained focus,
        ' so the live keyboard state is read on activation instead.
        If My.Computer.Keyboard.ShiftKeyDown() Then
            Me.cmdForceInit.Enabled = True
            Me.cmdForceInit.Visible = True
        Else
            Me.cmdForceInit.Enabled = False
            Me.cmdForceInit.Visible = False
        End If
    End Sub

End Class
