' Loads a recording's expanded data, shows its basic details, graph and stop times, tracks unsaved
' edits, and saves, prints or closes through the form's event handlers. On load, range times from
' the shared CLS99999 state feed DigiV99999 calls that fill the time, run and stop-time tables.
' SubDigitakoInput then fills the controls from gdtBasic(0). Any edit to the crew, assistant or
' area fields enables CmdRun_Degi, and that enabled state is what closing and printing test to
' decide whether to offer saving through FncDejiChk and SubDegiUp. Scrollbars, time options, the
' mouse wheel and graph clicks all redraw through SubDegiGrafuShow or SubSelectGraph.
Partial Public Class DigiV00200F
	Inherits System.Windows.Forms.Form

	'===============================================================================
	'宣言
	'===============================================================================

	'定数

	'ローカル変数

	'---------------------------------------------------------------------------
	'   機能:画面終了処理
	'---------------------------------------------------------------------------
	Private Sub DigiV00200F_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

		' The prompt appears only while CmdRun_Degi is enabled, meaning an edit has happened since
		' the last display; otherwise the form closes with no question.
		Dim intRET As Integer
		Dim strMsgCode As String = ""

		'終了処理 
		intRET = 0

		Try

			If CmdRun_Degi.Enabled Then
				intRET = CLS99999.FncReadErrMsg("00001", strMsgCode)
				' FncReadErrMsg returns a MsgBoxResult here. No closes without saving, Cancel
				' keeps the form open, and Yes saves before closing; edits the check refuses keep it
				' open too.
				Select Case intRET
					Case MsgBoxResult.No
						Exit Sub
					Case MsgBoxResult.Cancel
						e.Cancel = True
						Exit Sub
					Case MsgBoxResult.Yes
						'何もしない
					Case Else
						' Any other answer leaves e.Cancel unset, so the form closes without
						' saving, as with No.
						Exit Sub
				End Select

				'デジ日報データのカナを修正した時　DBの値を更新する
				If FncDejiChk() = False Then e.Cancel = True : Exit Sub
				SubDegiUp()

			End If

		Catch excdone As System.Exception
			' An exception is reported but e.Cancel is left as it was, so unless Cancel was
			' already set the close goes ahead.
			Call CLS99999.FncRebootErrMsg("DigiV00200F.DigiV00200F_FormClosing", Err.Description)
		End Try
	End Sub
	'---------------------------------------------------------------------------
	'   機能:画面読込処理
	'---------------------------------------------------------------------------
	Private Sub DigiV00200F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Shared CLS99999 tables are filled before anything is displayed, because SubDigitakoInput
		' reads grEXPDATAINFO_TIME_TBL for the drive and longest-drive times.
		Dim Index As Integer
		Dim strMsgCode As String = ""

		Dim intStartTime1 As Integer
		Dim intStartTime2 As Integer
		Dim intRET As Integer

		Call CLS99999.FncFormCtlMuteSet(Me, strMsgCode)

		'フォント変更
		GrpDriveInfo_Degi.Font = New System.Drawing.Font(GrpDriveInfo_Degi.Font.Name, GrpDriveInfo_Degi.Font.Size, FontStyle.Bold)
		' Each title font is rebuilt with the same name and size but a bold style.
		GrpHyouji_Degi.Font = New System.Drawing.Font(GrpHyouji_Degi.Font.Name, GrpHyouji_Degi.Font.Size, FontStyle.Bold)
		LblTitle_DateSelect_Degi.Font = New System.Drawing.Font(LblTitle_DateSelect_Degi.Font.Name, LblTitle_DateSelect_Degi.Font.Size, FontStyle.Bold)
		LblTitle_TimeSelect_Degi.Font = New System.Drawing.Font(LblTitle_TimeSelect_Degi.Font.Name, LblTitle_TimeSelect_Degi.Font.Size, FontStyle.Bold)
		ChkTimeSelect1_Degi.Font = New System.Drawing.Font(ChkTimeSelect1_Degi.Font.Name, ChkTimeSelect1_Degi.Font.Size, FontStyle.Bold)
		grpGuideLine.Font = New System.Drawing.Font(grpGuideLine.Font.Name, grpGuideLine.Font.Size, FontStyle.Bold)
		LblTitle_Crew_Degi.Font = New System.Drawing.Font(LblTitle_Crew_Degi.Font.Name, LblTitle_Crew_Degi.Font.Size, FontStyle.Bold)
		LblTitle_Belong_Degi.Font = New System.Drawing.Font(LblTitle_Belong_Degi.Font.Name, LblTitle_Belong_Degi.Font.Size, FontStyle.Bold)
		LblTitle_Assistant_Degi.Font = New System.Drawing.Font(LblTitle_Assistant_Degi.Font.Name, LblTitle_Assistant_Degi.Font.Size, FontStyle.Bold)
		LblTitle_CarNo_Degi.Font = New System.Drawing.Font(LblTitle_CarNo_Degi.Font.Name, LblTitle_CarNo_Degi.Font.Size, FontStyle.Bold)
		LblTitle_RecStart_Degi.Font = New System.Drawing.Font(LblTitle_RecStart_Degi.Font.Name, LblTitle_RecStart_Degi.Font.Size, FontStyle.Bold)
		LblTitle_RecEnd_Degi.Font = New System.Drawing.Font(LblTitle_RecEnd_Degi.Font.Name, LblTitle_RecEnd_Degi.Font.Size, FontStyle.Bold)
		LblTitle_RecTime_Degi.Font = New System.Drawing.Font(LblTitle_RecTime_Degi.Font.Name, LblTitle_RecTime_Degi.Font.Size, FontStyle.Bold)
		LblTitle_DistanceInfo_Degi.Font = New System.Drawing.Font(LblTitle_DistanceInfo_Degi.Font.Name, LblTitle_DistanceInfo_Degi.Font.Size, FontStyle.Bold)
		LblTitle_DriveTimeInfo_Degi.Font = New System.Drawing.Font(LblTitle_DriveTimeInfo_Degi.Font.Name, LblTitle_DriveTimeInfo_Degi.Font.Size, FontStyle.Bold)
		LblTitle_MaxSpeedInfo_Degi.Font = New System.Drawing.Font(LblTitle_MaxSpeedInfo_Degi.Font.Name, LblTitle_MaxSpeedInfo_Degi.Font.Size, FontStyle.Bold)
		LblTitle_LongDrive_Degi.Font = New System.Drawing.Font(LblTitle_LongDrive_Degi.Font.Name, LblTitle_LongDrive_Degi.Font.Size, FontStyle.Bold)
		LblTitle_DriveArea_Degi.Font = New System.Drawing.Font(LblTitle_DriveArea_Degi.Font.Name, LblTitle_DriveArea_Degi.Font.Size, FontStyle.Bold)

		'ダイヤグラムの時、文字色変更
		Dim w_Fellow() As String = Nothing
		Call CLS99999.SubOtherMuteSet(Me.Name, 2, 3, w_Fellow, strMsgCode)

		'20110201 デジ日報＆乗継データ取得処理の移動
		'乗継データの取得
		'------->
		CLS99999.grEXPANDDATA_RANGETIME_TBL.lStart = CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime
		' Both half-second parts are zeroed, so expansion runs in whole seconds from recording
		' start to recording end.
		CLS99999.grEXPANDDATA_RANGETIME_TBL.lStart_05sec = 0
		CLS99999.grEXPANDDATA_RANGETIME_TBL.lEnd = CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndTime
		CLS99999.grEXPANDDATA_RANGETIME_TBL.lEnd_05sec = 0
		intRET = DigiV99999.DTSA_DataExpand(CLS99999.grSEARCH_FILE(0).strFilePath, _
			CLS99999.grEXPANDDATA_RANGETIME_TBL)
		' A nonzero code is reported through FncDLLErr but loading continues, and the next call
		' overwrites intRET.
		If Not intRET = 0 Then Call CLS99999.FncDLLErr(intRET)
		'走行類データの取得
		intRET = DigiV99999.DTSA_GetExpandDataInfo(CLS99999.grEXPDATAINFO_TIME_TBL, CLS99999.grEXPDATAINFO_NAME_TBL, CLS99999.grEXPDATAINFO_RUN_TBL)
		' If this call fails, intRET stays nonzero and the stop-time loop below never runs,
		' leaving dtStopTimeList as it was.
		If Not intRET = 0 Then Call CLS99999.FncDLLErr(intRET)

		'乗客停車時間データの取得
		intStartTime1 = CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime
		intStartTime2 = 0
		Index = 0
		' Each pass grows dtStopTimeList by one and asks for the next stop, starting where the
		' previous one ended (its lEndTime and lEndTime05sec). The loop stops at the first nonzero
		' return, and that last call still writes into the slot it was given, so the list holds
		' one more entry than there were successful calls.
		Do While intRET = 0
			ReDim Preserve CLS99999.dtStopTimeList(Index)
			intRET = DigiV99999.DTSA_GetStopTime(intStartTime1, intStartTime2, 0, CLS99999.dtStopTimeList(Index))
			intStartTime1 = CLS99999.dtStopTimeList(Index).lEndTime
			intStartTime2 = CLS99999.dtStopTimeList(Index).lEndTime05sec
			Index = Index + 1
		Loop
		' Code 10 marks the normal end of the sequence, so only other nonzero codes are reported.
		If Not (intRET = 0 Or intRET = 10) Then
			'取得時間に乗客停車時間データは無い「１０」
			Call CLS99999.FncDLLErr(intRET)
		End If
		'<-------

		'表示
		Call SubDigitakoInput()
		' Setting the guide line position raises ValueChanged, which draws the graph for the first
		' time via SubDegiGrafuShow.
		HsbGuideLine.Value = 240
		HsbGurafu.Visible = False
	End Sub
	'===============================================================================
	'処理
	'===============================================================================
	'---------------------------------------------------------------------------
	'   機能:印刷処理
	'---------------------------------------------------------------------------
	Private Sub SubPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdPrint_Degi.Click

		' Unsaved edits are settled first. Then a one-element key for the displayed record is
		' built, DigiV00206D confirms, and fncStartNippo runs with a span chosen by gIntGraphFlg.
		Dim intRET As Integer
		Dim strMsgCode As String = ""
		Dim intNippoCntRET As Integer = 0

		Dim w_stcDIYAKey(0) As DigiV99999.StcNippo

		Try
			'表示中の日報データをデータ化する「最終更新日時入力は現在時刻」
			If CmdRun_Degi.Enabled = True Then

				intRET = CLS99999.FncReadErrMsg("00001", strMsgCode)
				' Yes saves if the check passes, and otherwise leaves without printing, with
				' CmdRun_Degi still enabled. No reloads the display from the loaded data,
				' discarding edits. Any result other than Cancel then goes on to printing.
				Select Case intRET
					Case MsgBoxResult.Cancel
						Exit Sub
					Case MsgBoxResult.Yes
						If FncDejiChk() = False Then Exit Sub
						SubDegiUp()
					Case MsgBoxResult.No
						SubDigitakoInput()
				End Select

				' The button is disabled after Yes or No so that a later close does not prompt
				' again for the same edits.
				CmdRun_Degi.Enabled = False
			End If

			'印刷データをセットする
			With w_stcDIYAKey(0)
				.StrDriverCD = CLS99999.gStrJyomuinCd
				.StrCarCD = CLS99999.gStrSyaryoCd
				.DatTimeS = CLS99999.gdtKaisiYMD
				' Start and end both take gdtKaisiYMD, so the key names a single start date for
				' the driver, car and branch number.
				.DatTimeE = CLS99999.gdtKaisiYMD
				.StrEdaNo = CLS99999.gStrEdaNo
			End With

			Me.Cursor = Cursors.WaitCursor
			'印刷処理開始
			Erase gstcNippoKey
			' gstcNippoKey is shared with the print dialog and fncStartNippo, so it must be set
			' before DigiV00206D is shown.
			gstcNippoKey = w_stcDIYAKey
			Using obj As New DigiV00206D
				obj.Instance(Me)
				obj.ShowDialog()

				' On Cancel the wait cursor is cleared here, because the reset at the end of the
				' method is skipped.
				If obj.DialogResult = DialogResult.Cancel Then
					Me.Cursor = System.Windows.Forms.Cursors.Default
					Exit Sub
				End If
			End Using

			Me.Cursor = Cursors.WaitCursor
			LblMsgP_Deji.Visible = True
			LblMsgP_Deji.Refresh()
			Me.Refresh()

			' A flag outside 0 to 2 matches no case, so nothing is printed and intNippoCntRET
			' stays 0.
			Select Case gIntGraphFlg

				'時間
				Case 0 '1日
					intNippoCntRET = CLS99999.fncStartNippo(gstcNippoKey, True, 3, 24)

				'２時間
				Case 1
					intNippoCntRET = CLS99999.fncStartNippo(gstcNippoKey, True, 3, 8)

				'４分
				Case 2
					' 4 / 60 is floating-point division, passing about 0.0667 rather than 0.
					intNippoCntRET = CLS99999.fncStartNippo(gstcNippoKey, True, 3, 4 / 60)

			End Select

			Me.Cursor = System.Windows.Forms.Cursors.Default
			LblMsgP_Deji.Visible = False
			Me.Refresh()

		Catch excdone As System.Exception
			' Cursor and message label are restored before the report so the form is not left
			' looking busy.
			Me.Cursor = System.Windows.Forms.Cursors.Default
			LblMsgP_Deji.Visible = False
			Me.Refresh()
			Call CLS99999.FncRebootErrMsg("DigiV00200F.CmdPrint_An_Click", Err.Description)
		End Try
	End Sub
	'------------------
	'   終了ボタン
	'------------------
	Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit_Degi.Click
		Try
			' Close raises FormClosing, which handles the unsaved-edit prompt.
			Me.Close()

		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.CmdExit_Click", Err.Description)
		End Try
	End Sub
	'------------------
	'   実行ボタン
	'------------------
	Private Sub CmdRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdRun_Degi.Click
		Try

			'デジ日報データのカナを修正した時　DBの値を更新する
			If FncDejiChk() = False Then Exit Sub
			' Runs only when the area check passes; a failing check has already shown its message
			' and focused the bad box.
			SubDegiUp()

		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.CmdRun_Click", Err.Description)
		End Try
	End Sub
	'--------------------------------------------
	'   機能：画面表示に表示
	'--------------------------------------------
	Private Sub SubDigitakoInput()
		' Every detail field is cleared and the time option reset to the first. The fields are
		' refilled from gdtBasic(0) only when at least one row exists; with no rows they stay
		' blank.
		Dim w_dblTime As Double
		Dim w_strkido As String = ""
		Dim w_wRecStart As Date
		Dim w_wRecEnd As Date

		' These assignments raise TextChanged, which enables CmdRun_Degi through
		' SubMeisai_Degi_Changed; the reset at the end is what keeps a fresh display from counting
		' as an edit.
		CmbCrew_Degi.Text = ""
		LblBelong_Degi.Text = ""
		CmbAssistant_Degi.Text = ""
		LblCarNo_Degi.Text = ""
		LblRecStart_Degi.Text = ""
		LblRecEnd_Degi.Text = ""
		LblRecTime_Degi.Text = ""
		LblDistanceInfo_Degi.Text = ""
		LblDriveTimeInfo_Degi.Text = ""
		LblMaxSpeedInfo_Degi.Text = ""
		LblLongDrive_Degi.Text = ""
		TxtArea1_Degi.Text = ""
		TxtArea2_Degi.Text = ""
		TxtArea3_Degi.Text = ""
		TxtArea4_Degi.Text = ""
		TxtArea5_Degi.Text = ""
		TxtArea6_Degi.Text = ""
		TxtArea7_Degi.Text = ""
		TxtArea8_Degi.Text = ""
		ChkTimeSelect1_Degi.Checked = True
		ChkTimeSelect2_Degi.Checked = False
		ChkTimeSelect3_Degi.Checked = False

		If CLS99999.gdtBasic.Count > 0 Then
			Call FncJyominCboSet(CmbCrew_Degi, CInt(CLS99999.gdtBasic(0).DriverCode.ToString), CLS99999.gdtBasic(0).DriverName.ToString(), True)
			CmbCrew_Degi.Text = CLS99999.gdtBasic(0).DriverName.ToString()
			LblBelong_Degi.Text = CLS99999.gdtBasic(0).Syozoku.ToString()
			Call FncJyominCboSet(CmbAssistant_Degi, CInt(CLS99999.gdtBasic(0).FellowCode.ToString), CLS99999.gdtBasic(0).FellowName.ToString(), False)
			CmbAssistant_Degi.Text = CLS99999.gdtBasic(0).FellowName.ToString()

			LblCarNo_Degi.Text = CLS99999.gdtBasic(0).CarName.ToString()
			LblRecStart_Degi.Text = Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd HH:mm:ss")
			LblRecEnd_Degi.Text = Format(CLS99999.gdtBasic(0).RecEnd, "yyyy/MM/dd HH:mm:ss")
			' Formatting and parsing back drops anything finer than a second, so DateDiff counts
			' whole seconds: 08:00:00 to 17:30:15 gives 34215.
			w_wRecStart = CDate(Format(CLS99999.gdtBasic(0).RecStart, "yyyy/MM/dd HH:mm:ss"))
			w_wRecEnd = CDate(Format(CLS99999.gdtBasic(0).RecEnd, "yyyy/MM/dd HH:mm:ss"))
			w_dblTime = DateDiff(DateInterval.Second, w_wRecStart, w_wRecEnd)
			LblRecTime_Degi.Text = CLS99999.FncChangeTime(w_dblTime, 6)
			Dim w_Fellow() As String = Nothing
			Call CLS99999.SubOtherMuteSet(Me.Name, 1, 7, w_Fellow, w_strkido)
			' Distance is shown only when SubOtherMuteSet returned an array, with that array's
			' second element appended after the converted distance.
			If w_Fellow IsNot Nothing Then
				LblDistanceInfo_Degi.Text = FncDistanceChange(CLS99999.gdtBasic(0).RecEndDistance - CLS99999.gdtBasic(0).RecStartDistance, False) & w_Fellow(1)
			End If
			' Backslash is integer division, so an odd lRunTime loses its remainder: 7201 gives
			' 3600.
			w_dblTime = (CLS99999.grEXPDATAINFO_TIME_TBL.lRunTime \ 2)
			LblDriveTimeInfo_Degi.Text = CLS99999.FncChangeTime(w_dblTime, 6)
			LblMaxSpeedInfo_Degi.Text = CLS99999.gdtBasic(0).GeneralMaxSpeed.ToString()
			w_dblTime = CLS99999.grEXPDATAINFO_TIME_TBL.lMaxRunTime
			LblLongDrive_Degi.Text = CLS99999.FncChangeTime(w_dblTime, 6)
			TxtArea1_Degi.Text = CLS99999.gdtBasic(0).Area1.ToString()
			TxtArea2_Degi.Text = CLS99999.gdtBasic(0).Area2.ToString()
			TxtArea3_Degi.Text = CLS99999.gdtBasic(0).Area3.ToString()
			TxtArea4_Degi.Text = CLS99999.gdtBasic(0).Area4.ToString()
			TxtArea5_Degi.Text = CLS99999.gdtBasic(0).Area5.ToString()
			TxtArea6_Degi.Text = CLS99999.gdtBasic(0).Area6.ToString()
			TxtArea7_Degi.Text = CLS99999.gdtBasic(0).Area7.ToString()
			TxtArea8_Degi.Text = CLS99999.gdtBasic(0).Area8.ToString()
			Call SubSelectDataDisplay(w_wRecStart, w_wRecEnd)
		End If
		' This must stay after every field assignment, since those assignments have just enabled
		' the button.
		CmdRun_Degi.Enabled = False

	End Sub

	''' <summary>
	''' Both scrollbars share this handler, and both pass HsbGurafu.Value, so moving either one
	''' redraws at the current HsbGurafu position.
	''' </summary>
	Private Sub HsbGurafu_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HsbGuideLine.ValueChanged, HsbGurafu.ValueChanged
		'デジグラフ画面表示処理
		Call SubDegiGrafuShow(HsbGurafu.Value)
	End Sub
	'--------------------------------------------------
	'   機能：表示の時間ラジオボタンのイベント
	'   引数：sender　：このイベントを発生させたオブジェクトへの参照
	'         e　　　：イベントに関連する情報
	'--------------------------------------------------
	Private Sub SubTimeSelect_Degi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTimeSelect1_Degi.Click, ChkTimeSelect2_Degi.Click, ChkTimeSelect3_Degi.Click
		Try
			' The clicked option's control name tells SubSelectGraph which span was chosen; Name
			' is resolved at run time because sender is typed Object.
			SubSelectGraph(sender.Name.ToString)
		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.SubTimeSelect_Degi_Click", Err.Description)
		End Try
	End Sub

	Private Sub SubTxtArea_Degi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			' SelectAll is also resolved at run time, so sender must be a control that has it,
			' such as a TextBox.
			sender.SelectAll()
		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.SubTxtArea_Degi_TextChanged", Err.Description)
		End Try
	End Sub

	Private Sub SubMeisai_Degi_Changed(sender As Object, e As EventArgs) Handles CmbCrew_Degi.TextChanged, CmbCrew_Degi.SelectedIndexChanged, TxtArea1_Degi.TextChanged, TxtArea2_Degi.TextChanged, TxtArea3_Degi.TextChanged, TxtArea4_Degi.TextChanged, TxtArea5_Degi.TextChanged, TxtArea6_Degi.TextChanged, TxtArea7_Degi.TextChanged, TxtArea8_Degi.TextChanged, CmbAssistant_Degi.TextChanged, CmbAssistant_Degi.SelectedIndexChanged
		Try

			' This button serves as the form's edit flag: once enabled it stays so until
			' SubDigitakoInput or the print path disables it.
			If CmdRun_Degi.Enabled = False Then
				CmdRun_Degi.Enabled = True
			End If

		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.SubMeisai_Degi_Changed", Err.Description)
		End Try
	End Sub
	'--------------------------------------------------
	'   機能：コンボボックスの表示項目を切り替える
	'   引数：なし
	'--------------------------------------------------
	Private Sub CmbDateSelect_Degi_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDateSelect_Degi.SelectedIndexChanged

		Try
			' A new date choice redraws the graph at the current HsbGurafu position.
			Call SubDegiGrafuShow(HsbGurafu.Value)

		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.CmbDateSelect_Degi_SelectedIndexChanged", Err.Description)
		End Try

	End Sub

	'---------------------------------------------------------------------------
	'   機能:デジ日報画面の内容をチェックする
	'---------------------------------------------------------------------------
	Private Function FncDegiChk() As Boolean

		' The eight area boxes are checked in order, and True is returned only if all pass.
		' Checking stops at the first failure after its message is shown and that box focused; an
		' exception also leaves the result False.
		Dim intRcnt As Integer
		Dim intCnt As Integer
		Dim strMsgCode As String
		Dim w_strErrorText As String = ""
		Dim strErrText As String

		intCnt = 0
		strErrText = ""
		strMsgCode = ""

		Try
			'初期処理
			FncDegiChk = False
			intRcnt = 1

			'エリア	英数字20桁以内 
			Do While intRcnt <= 8
				Select Case intRcnt
					Case 1
						w_strErrorText = TxtArea1_Degi.Text.Trim.ToString()
					Case 2
						w_strErrorText = TxtArea2_Degi.Text.Trim.ToString()
					Case 3
						w_strErrorText = TxtArea3_Degi.Text.Trim.ToString()
					Case 4
						w_strErrorText = TxtArea4_Degi.Text.Trim.ToString()
					Case 5
						w_strErrorText = TxtArea5_Degi.Text.Trim.ToString()
					Case 6
						w_strErrorText = TxtArea6_Degi.Text.Trim.ToString()
					Case 7
						w_strErrorText = TxtArea7_Degi.Text.Trim.ToString()
					Case 8
						w_strErrorText = TxtArea8_Degi.Text.Trim.ToString()
				End Select
				'未入力を許可する
				intCnt = CLS99999.FncTextChk(w_strErrorText, True, 20, 0, strErrText)
				' On success the trimmed text is written back, which itself raises TextChanged and
				' keeps CmdRun_Degi enabled.
				If intCnt = 0 Then
					Select Case intRcnt
						Case 1
							TxtArea1_Degi.Text = w_strErrorText.ToString()
						Case 2
							TxtArea2_Degi.Text = w_strErrorText.ToString()
						Case 3
							TxtArea3_Degi.Text = w_strErrorText.ToString()
						Case 4
							TxtArea4_Degi.Text = w_strErrorText.ToString()
						Case 5
							TxtArea5_Degi.Text = w_strErrorText.ToString()
						Case 6
							TxtArea6_Degi.Text = w_strErrorText.ToString()
						Case 7
							TxtArea7_Degi.Text = w_strErrorText.ToString()
						Case 8
							TxtArea8_Degi.Text = w_strErrorText.ToString()
					End Select
				Else
					' Each failure code from -1 to -4 selects its own message code for
					' FncReadErrMsg.
					If intCnt = -1 Then
						strMsgCode = "00009"
					ElseIf intCnt = -2 Then
						strMsgCode = "00012"
					ElseIf intCnt = -3 Then
						strMsgCode = "00004"
					ElseIf intCnt = -4 Then
						strMsgCode = "00019"
					End If
					Call CLS99999.FncReadErrMsg(strMsgCode, strErrText)
					Select Case intRcnt
						Case 1
							TxtArea1_Degi.Focus()
						Case 2
							TxtArea2_Degi.Focus()
						Case 3
							TxtArea3_Degi.Focus()
						Case 4
							TxtArea4_Degi.Focus()
						Case 5
							TxtArea5_Degi.Focus()
						Case 6
							TxtArea6_Degi.Focus()
						Case 7
							TxtArea7_Degi.Focus()
						Case 8
							TxtArea8_Degi.Focus()
					End Select
					' Only the first failing box is reported, so later boxes are not trimmed on
					' that pass.
					Exit Function 'エラーがあれば終了する
				End If
				intRcnt = intRcnt + 1
			Loop
			FncDegiChk = True

		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.FncDegiChk", Err.Description)
		End Try

	End Function

	'------------------
	'   マウスホイールで表示時間を切り替える
	'------------------
	Private Sub DigiV00200F_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel

		' w_str stays empty if no option was checked, and SubSelectGraph then receives an empty
		' name.
		Dim w_str As String = ""

		Try
			' Wheel down steps one option toward the third, and wheel up one toward the first; at
			' either end nothing changes and no redraw happens.
			If e.Delta < 0 Then
				'上から下
				If ChkTimeSelect3_Degi.Checked = True Then
					Exit Sub
				End If
				' Option 2 is tested before option 1 so one notch moves a single step; testing 1
				' first would check 2 and then move it on to 3 in the same event.
				If ChkTimeSelect2_Degi.Checked = True Then
					ChkTimeSelect2_Degi.Checked = False
					ChkTimeSelect3_Degi.Checked = True
					w_str = ChkTimeSelect3_Degi.Name.ToString()
				End If
				If ChkTimeSelect1_Degi.Checked = True Then
					ChkTimeSelect1_Degi.Checked = False
					ChkTimeSelect2_Degi.Checked = True
					w_str = ChkTimeSelect2_Degi.Name.ToString()
				End If
			Else
				'下から上
				If ChkTimeSelect1_Degi.Checked = True Then
					Exit Sub
				End If
				If ChkTimeSelect2_Degi.Checked = True Then
					ChkTimeSelect2_Degi.Checked = False
					ChkTimeSelect1_Degi.Checked = True
					w_str = ChkTimeSelect1_Degi.Name.ToString()
				End If
				' Here too 2 is tested before 3, so option 3 moves only to 2.
				If ChkTimeSelect3_Degi.Checked = True Then
					ChkTimeSelect3_Degi.Checked = False
					ChkTimeSelect2_Degi.Checked = True
					w_str = ChkTimeSelect2_Degi.Name.ToString()
				End If
			End If
			SubSelectGraph(w_str)

		Catch excdone As System.Exception
			Call CLS99999.FncRebootErrMsg("DigiV00200F.TabPage_Degi_MouseWheel", Err.Description)
		End Try
	End Sub
	'---------------------------------------------------------------------------
	'   機能:グラフクリック時のガイドライン移動
	'---------------------------------------------------------------------------
	Private Sub VSDraw_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles VSDraw.ClickEvent
		'カーソルがグラフ内（X軸上）にある場合、ガイドラインのカーソルをカーソル位置に移す

		If GCursorX >= GintStartX And GCursorX < 560 Then
			' Only an X from GintStartX up to 559 moves the line. The scrollbar takes the offset:
			' GintStartX 40 and cursor 100 give 60.
			GPositionX = GCursorX
			HsbGuideLine.Value = GPositionX - GintStartX
			' The explicit redraw covers a click at the current position, where assigning the same
			' Value raises no ValueChanged.
			Call SubDegiGrafuShow(HsbGurafu.Value)
		End If

	End Sub
	'---------------------------------------------------------------------------
	'   機能:グラフ上のマウス座標取得
	'---------------------------------------------------------------------------
	Private Sub VSDraw_MouseMoveEvent(ByVal sender As Object, ByVal e As AxVSDraw8Lib._IVSDrawEvents_MouseMoveEvent) Handles VSDraw.MouseMoveEvent
		'VS8Drawの座標を取得する
		GCursorX = CInt(e.x)
	End Sub


End Class
