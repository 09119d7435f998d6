Partial Class DigiV00200F
	Inherits System.Windows.Forms.Form

	'lblGuideTimeMax
	Friend WithEvents lblGuideTimeMax As System.Windows.Forms.Label
	'lblGuideDistMax
	Friend WithEvents lblGuideDistMax As System.Windows.Forms.Label
	'lblGuideEngineMax
	Friend WithEvents lblGuideEngineMax As System.Windows.Forms.Label
	'lblGuideSpeedMax
	Friend WithEvents lblGuideSpeedMax As System.Windows.Forms.Label
	'lblGuideTimeMin
	Friend WithEvents lblGuideTimeMin As System.Windows.Forms.Label
	'lblGuideDistMin
	Friend WithEvents lblGuideDistMin As System.Windows.Forms.Label
	'CmdPrint_Degi
	Friend WithEvents CmdPrint_Degi As System.Windows.Forms.Button
	'lblGuideEngineMin
	Friend WithEvents lblGuideEngineMin As System.Windows.Forms.Label
	'CmdExit_Degi
	Friend WithEvents CmdExit_Degi As System.Windows.Forms.Button
	Friend WithEvents grpGuideLine As System.Windows.Forms.GroupBox
	'HsbGuideLine
	Friend WithEvents HsbGuideLine As System.Windows.Forms.HScrollBar
	'lblGuideSpeedMin
	Friend WithEvents lblGuideSpeedMin As System.Windows.Forms.Label
	Friend WithEvents lblGuide1 As System.Windows.Forms.Label
	Friend WithEvents lblGuide4 As System.Windows.Forms.Label
	Friend WithEvents lblGuide2 As System.Windows.Forms.Label
	Friend WithEvents lblGuide3 As System.Windows.Forms.Label
	'lblGuideEngine
	Friend WithEvents lblGuideEngine As System.Windows.Forms.Label
	Friend WithEvents lblGuideDist As System.Windows.Forms.Label
	Friend WithEvents lblGuideTime As System.Windows.Forms.Label
	Friend WithEvents lblGuideSpeed As System.Windows.Forms.Label
	Friend WithEvents GrpHyouji_Degi As System.Windows.Forms.GroupBox
	'CmbDateSelect_Degi
	Friend WithEvents CmbDateSelect_Degi As System.Windows.Forms.ComboBox
	Friend WithEvents LblTitle_DateSelect_Degi As System.Windows.Forms.Label
	Friend WithEvents LblTitle_TimeSelect_Degi As System.Windows.Forms.Label
	Friend WithEvents ChkTimeSelect1_Degi As System.Windows.Forms.CheckBox
	Friend WithEvents ChkTimeSelect2_Degi As System.Windows.Forms.CheckBox
	Friend WithEvents ChkTimeSelect3_Degi As System.Windows.Forms.CheckBox
	Friend WithEvents LblMsgP_Deji As System.Windows.Forms.Label
	'HsbGurafu
	Friend WithEvents HsbGurafu As System.Windows.Forms.HScrollBar
	Friend WithEvents PnlMsgP_Deji As System.Windows.Forms.Panel
	'CmdRun_Degi
	Friend WithEvents CmdRun_Degi As System.Windows.Forms.Button
	'TimSize
	Friend WithEvents TimSize As System.Windows.Forms.Timer
End Class
