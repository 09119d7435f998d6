Partial Class DigiV00200F
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00200F))
        Me.TimSize = New System.Windows.Forms.Timer(Me.components)
        Me.CmbCrew_Degi = New System.Windows.Forms.ComboBox
        Me.TxtArea1_Degi = New System.Windows.Forms.TextBox
        Me.LblTitle_Belong_Degi = New System.Windows.Forms.Label
        Me.LblTitle_CarNo_Degi = New System.Windows.Forms.Label
        Me.LblTitle_MaxSpeedInfo_Degi = New System.Windows.Forms.Label
        Me.LblTitle_DistanceInfo_Degi = New System.Windows.Forms.Label
        Me.LblBelong_Degi = New System.Windows.Forms.Label
        Me.LblTitle_Crew_Degi = New System.Windows.Forms.Label
        Me.LblMaxSpeedInfo_Degi = New System.Windows.Forms.Label
        Me.LblTitle_RecStart_Degi = New System.Windows.Forms.Label
        Me.LblTitle_RecEnd_Degi = New System.Windows.Forms.Label
        Me.LblRecStart_Degi = New System.Windows.Forms.Label
        Me.LblRecEnd_Degi = New System.Windows.Forms.Label
        Me.LblDistanceInfo_Degi = New System.Windows.Forms.Label
        Me.LblTitle_Assistant_Degi = New System.Windows.Forms.Label
        Me.LblCarNo_Degi = New System.Windows.Forms.Label
        Me.LblRecTime_Degi = New System.Windows.Forms.Label
        Me.LblTitle_RecTime_Degi = New System.Windows.Forms.Label
        Me.LblDriveTimeInfo_Degi = New System.Windows.Forms.Label
        Me.VSDraw = New AxVSDraw8Lib.AxVSDraw
        Me.LblTitle_DriveTimeInfo_Degi = New System.Windows.Forms.Label
        Me.LblLongDrive_Degi = New System.Windows.Forms.Label
        Me.LblTitle_LongDrive_Degi = New System.Windows.Forms.Label
        Me.LblTitle_DriveArea_Degi = New System.Windows.Forms.Label
        Me.TxtArea2_Degi = New System.Windows.Forms.TextBox
        Me.TxtArea3_Degi = New System.Windows.Forms.TextBox
        Me.TxtArea4_Degi = New System.Windows.Forms.TextBox
        Me.TxtArea5_Degi = New System.Windows.Forms.TextBox
        Me.TxtArea6_Degi = New System.Windows.Forms.TextBox
        Me.GrpDriveInfo_Degi = New System.Windows.Forms.GroupBox
        Me.TxtArea7_Degi = New System.Windows.Forms.TextBox
        Me.TxtArea8_Degi = New System.Windows.Forms.TextBox
        Me.CmbAssistant_Degi = New System.Windows.Forms.ComboBox
        Me.lblGuideTimeMax = New System.Windows.Forms.Label
        Me.lblGuideDistMax = New System.Windows.Forms.Label
        Me.lblGuideEngineMax = New System.Windows.Forms.Label
        Me.lblGuideSpeedMax = New System.Windows.Forms.Label
        Me.lblGuideTimeMin = New System.Windows.Forms.Label
        Me.lblGuideDistMin = New System.Windows.Forms.Label
        Me.CmdPrint_Degi = New System.Windows.Forms.Button
        Me.CmdRun_Degi = New System.Windows.Forms.Button
        Me.lblGuideEngineMin = New System.Windows.Forms.Label
        Me.CmdExit_Degi = New System.Windows.Forms.Button
        Me.grpGuideLine = New System.Windows.Forms.GroupBox
        Me.HsbGuideLine = New System.Windows.Forms.HScrollBar
        Me.lblGuideSpeedMin = New System.Windows.Forms.Label
        Me.lblGuide1 = New System.Windows.Forms.Label
        Me.lblGuide4 = New System.Windows.Forms.Label
        Me.lblGuide2 = New System.Windows.Forms.Label
        Me.lblGuide3 = New System.Windows.Forms.Label
        Me.lblGuideEngine = New System.Windows.Forms.Label
        Me.lblGuideDist = New System.Windows.Forms.Label
        Me.lblGuideTime = New System.Windows.Forms.Label
        Me.lblGuideSpeed = New System.Windows.Forms.Label
        Me.GrpHyouji_Degi = New System.Windows.Forms.GroupBox
        Me.CmbDateSelect_Degi = New System.Windows.Forms.ComboBox
        Me.LblTitle_DateSelect_Degi = New System.Windows.Forms.Label
        Me.LblTitle_TimeSelect_Degi = New System.Windows.Forms.Label
        Me.ChkTimeSelect1_Degi = New System.Windows.Forms.CheckBox
        Me.ChkTimeSelect2_Degi = New System.Windows.Forms.CheckBox
        Me.ChkTimeSelect3_Degi = New System.Windows.Forms.CheckBox
        Me.LblMsgP_Deji = New System.Windows.Forms.Label
        Me.HsbGurafu = New System.Windows.Forms.HScrollBar
        Me.PnlMsgP_Deji = New System.Windows.Forms.Panel
        CType(Me.VSDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDriveInfo_Degi.SuspendLayout()
        Me.grpGuideLine.SuspendLayout()
        Me.GrpHyouji_Degi.SuspendLayout()
        Me.PnlMsgP_Deji.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimSize
        '
        Me.TimSize.Enabled = True
        Me.TimSize.Interval = 1000
        '
        'CmbCrew_Degi
        '
        Me.CmbCrew_Degi.BackColor = System.Drawing.Color.White
        Me.CmbCrew_Degi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCrew_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbCrew_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CmbCrew_Degi.IntegralHeight = False
        Me.CmbCrew_Degi.Location = New System.Drawing.Point(152, 24)
        Me.CmbCrew_Degi.MaxDropDownItems = 4
        Me.CmbCrew_Degi.Name = "CmbCrew_Degi"
        Me.CmbCrew_Degi.Size = New System.Drawing.Size(203, 24)
        Me.CmbCrew_Degi.TabIndex = 20
        '
        'TxtArea1_Degi
        '
        Me.TxtArea1_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea1_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea1_Degi.Location = New System.Drawing.Point(152, 288)
        Me.TxtArea1_Degi.MaxLength = 20
        Me.TxtArea1_Degi.Name = "TxtArea1_Degi"
        Me.TxtArea1_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea1_Degi.TabIndex = 40
        Me.TxtArea1_Degi.Text = "川崎市幸区"
        '
        'LblTitle_Belong_Degi
        '
        Me.LblTitle_Belong_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Belong_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Belong_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_Belong_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Belong_Degi.Location = New System.Drawing.Point(8, 48)
        Me.LblTitle_Belong_Degi.Name = "LblTitle_Belong_Degi"
        Me.LblTitle_Belong_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Belong_Degi.TabIndex = 1
        Me.LblTitle_Belong_Degi.Text = "所属"
        Me.LblTitle_Belong_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_CarNo_Degi
        '
        Me.LblTitle_CarNo_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_CarNo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_CarNo_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_CarNo_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_CarNo_Degi.Location = New System.Drawing.Point(8, 96)
        Me.LblTitle_CarNo_Degi.Name = "LblTitle_CarNo_Degi"
        Me.LblTitle_CarNo_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_CarNo_Degi.TabIndex = 1
        Me.LblTitle_CarNo_Degi.Text = "車両名"
        Me.LblTitle_CarNo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_MaxSpeedInfo_Degi
        '
        Me.LblTitle_MaxSpeedInfo_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_MaxSpeedInfo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_MaxSpeedInfo_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_MaxSpeedInfo_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_MaxSpeedInfo_Degi.Location = New System.Drawing.Point(8, 240)
        Me.LblTitle_MaxSpeedInfo_Degi.Name = "LblTitle_MaxSpeedInfo_Degi"
        Me.LblTitle_MaxSpeedInfo_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_MaxSpeedInfo_Degi.TabIndex = 1
        Me.LblTitle_MaxSpeedInfo_Degi.Text = "最高速度"
        Me.LblTitle_MaxSpeedInfo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_DistanceInfo_Degi
        '
        Me.LblTitle_DistanceInfo_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_DistanceInfo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_DistanceInfo_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_DistanceInfo_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_DistanceInfo_Degi.Location = New System.Drawing.Point(8, 192)
        Me.LblTitle_DistanceInfo_Degi.Name = "LblTitle_DistanceInfo_Degi"
        Me.LblTitle_DistanceInfo_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_DistanceInfo_Degi.TabIndex = 1
        Me.LblTitle_DistanceInfo_Degi.Text = "運行距離"
        Me.LblTitle_DistanceInfo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblBelong_Degi
        '
        Me.LblBelong_Degi.AutoEllipsis = True
        Me.LblBelong_Degi.BackColor = System.Drawing.Color.White
        Me.LblBelong_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBelong_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblBelong_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblBelong_Degi.Location = New System.Drawing.Point(152, 48)
        Me.LblBelong_Degi.Name = "LblBelong_Degi"
        Me.LblBelong_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblBelong_Degi.TabIndex = 2
        Me.LblBelong_Degi.Text = " 本社"
        Me.LblBelong_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_Crew_Degi
        '
        Me.LblTitle_Crew_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Crew_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Crew_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_Crew_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Crew_Degi.Location = New System.Drawing.Point(8, 24)
        Me.LblTitle_Crew_Degi.Name = "LblTitle_Crew_Degi"
        Me.LblTitle_Crew_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Crew_Degi.TabIndex = 1
        Me.LblTitle_Crew_Degi.Text = "運転者名"
        Me.LblTitle_Crew_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMaxSpeedInfo_Degi
        '
        Me.LblMaxSpeedInfo_Degi.BackColor = System.Drawing.Color.White
        Me.LblMaxSpeedInfo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMaxSpeedInfo_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMaxSpeedInfo_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMaxSpeedInfo_Degi.Location = New System.Drawing.Point(152, 240)
        Me.LblMaxSpeedInfo_Degi.Name = "LblMaxSpeedInfo_Degi"
        Me.LblMaxSpeedInfo_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblMaxSpeedInfo_Degi.TabIndex = 2
        Me.LblMaxSpeedInfo_Degi.Text = " 68km/h"
        Me.LblMaxSpeedInfo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_RecStart_Degi
        '
        Me.LblTitle_RecStart_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_RecStart_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_RecStart_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_RecStart_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_RecStart_Degi.Location = New System.Drawing.Point(8, 120)
        Me.LblTitle_RecStart_Degi.Name = "LblTitle_RecStart_Degi"
        Me.LblTitle_RecStart_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_RecStart_Degi.TabIndex = 1
        Me.LblTitle_RecStart_Degi.Text = "記録開始"
        Me.LblTitle_RecStart_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_RecEnd_Degi
        '
        Me.LblTitle_RecEnd_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_RecEnd_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_RecEnd_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_RecEnd_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_RecEnd_Degi.Location = New System.Drawing.Point(8, 144)
        Me.LblTitle_RecEnd_Degi.Name = "LblTitle_RecEnd_Degi"
        Me.LblTitle_RecEnd_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_RecEnd_Degi.TabIndex = 1
        Me.LblTitle_RecEnd_Degi.Text = "記録終了"
        Me.LblTitle_RecEnd_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRecStart_Degi
        '
        Me.LblRecStart_Degi.AutoEllipsis = True
        Me.LblRecStart_Degi.BackColor = System.Drawing.Color.White
        Me.LblRecStart_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblRecStart_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblRecStart_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblRecStart_Degi.Location = New System.Drawing.Point(152, 120)
        Me.LblRecStart_Degi.Name = "LblRecStart_Degi"
        Me.LblRecStart_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblRecStart_Degi.TabIndex = 2
        Me.LblRecStart_Degi.Text = " 2005/11/20 06:25"
        Me.LblRecStart_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRecEnd_Degi
        '
        Me.LblRecEnd_Degi.AutoEllipsis = True
        Me.LblRecEnd_Degi.BackColor = System.Drawing.Color.White
        Me.LblRecEnd_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblRecEnd_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblRecEnd_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblRecEnd_Degi.Location = New System.Drawing.Point(152, 144)
        Me.LblRecEnd_Degi.Name = "LblRecEnd_Degi"
        Me.LblRecEnd_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblRecEnd_Degi.TabIndex = 2
        Me.LblRecEnd_Degi.Text = " 2005/11/20 16:48"
        Me.LblRecEnd_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDistanceInfo_Degi
        '
        Me.LblDistanceInfo_Degi.AutoEllipsis = True
        Me.LblDistanceInfo_Degi.BackColor = System.Drawing.Color.White
        Me.LblDistanceInfo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDistanceInfo_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblDistanceInfo_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDistanceInfo_Degi.Location = New System.Drawing.Point(152, 192)
        Me.LblDistanceInfo_Degi.Name = "LblDistanceInfo_Degi"
        Me.LblDistanceInfo_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblDistanceInfo_Degi.TabIndex = 2
        Me.LblDistanceInfo_Degi.Text = " 768km"
        Me.LblDistanceInfo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_Assistant_Degi
        '
        Me.LblTitle_Assistant_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Assistant_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Assistant_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_Assistant_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Assistant_Degi.Location = New System.Drawing.Point(8, 72)
        Me.LblTitle_Assistant_Degi.Name = "LblTitle_Assistant_Degi"
        Me.LblTitle_Assistant_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Assistant_Degi.TabIndex = 1
        Me.LblTitle_Assistant_Degi.Text = "同乗者名"
        Me.LblTitle_Assistant_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCarNo_Degi
        '
        Me.LblCarNo_Degi.AutoEllipsis = True
        Me.LblCarNo_Degi.BackColor = System.Drawing.Color.White
        Me.LblCarNo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblCarNo_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCarNo_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCarNo_Degi.Location = New System.Drawing.Point(152, 96)
        Me.LblCarNo_Degi.Name = "LblCarNo_Degi"
        Me.LblCarNo_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblCarNo_Degi.TabIndex = 2
        Me.LblCarNo_Degi.Text = " トラン号"
        Me.LblCarNo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRecTime_Degi
        '
        Me.LblRecTime_Degi.AutoEllipsis = True
        Me.LblRecTime_Degi.BackColor = System.Drawing.Color.White
        Me.LblRecTime_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblRecTime_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblRecTime_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblRecTime_Degi.Location = New System.Drawing.Point(152, 168)
        Me.LblRecTime_Degi.Name = "LblRecTime_Degi"
        Me.LblRecTime_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblRecTime_Degi.TabIndex = 2
        Me.LblRecTime_Degi.Text = " 9:37"
        Me.LblRecTime_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_RecTime_Degi
        '
        Me.LblTitle_RecTime_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_RecTime_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_RecTime_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_RecTime_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_RecTime_Degi.Location = New System.Drawing.Point(8, 168)
        Me.LblTitle_RecTime_Degi.Name = "LblTitle_RecTime_Degi"
        Me.LblTitle_RecTime_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_RecTime_Degi.TabIndex = 1
        Me.LblTitle_RecTime_Degi.Text = "記録時間"
        Me.LblTitle_RecTime_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDriveTimeInfo_Degi
        '
        Me.LblDriveTimeInfo_Degi.AutoEllipsis = True
        Me.LblDriveTimeInfo_Degi.BackColor = System.Drawing.Color.White
        Me.LblDriveTimeInfo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDriveTimeInfo_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblDriveTimeInfo_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblDriveTimeInfo_Degi.Location = New System.Drawing.Point(152, 216)
        Me.LblDriveTimeInfo_Degi.Name = "LblDriveTimeInfo_Degi"
        Me.LblDriveTimeInfo_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblDriveTimeInfo_Degi.TabIndex = 2
        Me.LblDriveTimeInfo_Degi.Text = " 9:37"
        Me.LblDriveTimeInfo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VSDraw
        '
        Me.VSDraw.Location = New System.Drawing.Point(389, 12)
        Me.VSDraw.Name = "VSDraw"
        Me.VSDraw.OcxState = CType(resources.GetObject("VSDraw.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VSDraw.Size = New System.Drawing.Size(594, 504)
        Me.VSDraw.TabIndex = 219
        Me.VSDraw.TabStop = False
        '
        'LblTitle_DriveTimeInfo_Degi
        '
        Me.LblTitle_DriveTimeInfo_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_DriveTimeInfo_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_DriveTimeInfo_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_DriveTimeInfo_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_DriveTimeInfo_Degi.Location = New System.Drawing.Point(8, 216)
        Me.LblTitle_DriveTimeInfo_Degi.Name = "LblTitle_DriveTimeInfo_Degi"
        Me.LblTitle_DriveTimeInfo_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_DriveTimeInfo_Degi.TabIndex = 1
        Me.LblTitle_DriveTimeInfo_Degi.Text = "走行時間"
        Me.LblTitle_DriveTimeInfo_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLongDrive_Degi
        '
        Me.LblLongDrive_Degi.AutoEllipsis = True
        Me.LblLongDrive_Degi.BackColor = System.Drawing.Color.White
        Me.LblLongDrive_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLongDrive_Degi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLongDrive_Degi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLongDrive_Degi.Location = New System.Drawing.Point(152, 264)
        Me.LblLongDrive_Degi.Name = "LblLongDrive_Degi"
        Me.LblLongDrive_Degi.Size = New System.Drawing.Size(202, 24)
        Me.LblLongDrive_Degi.TabIndex = 2
        Me.LblLongDrive_Degi.Text = " 9:37"
        Me.LblLongDrive_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_LongDrive_Degi
        '
        Me.LblTitle_LongDrive_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_LongDrive_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_LongDrive_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_LongDrive_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_LongDrive_Degi.Location = New System.Drawing.Point(8, 264)
        Me.LblTitle_LongDrive_Degi.Name = "LblTitle_LongDrive_Degi"
        Me.LblTitle_LongDrive_Degi.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_LongDrive_Degi.TabIndex = 1
        Me.LblTitle_LongDrive_Degi.Text = "最大連続走行時間"
        Me.LblTitle_LongDrive_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_DriveArea_Degi
        '
        Me.LblTitle_DriveArea_Degi.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_DriveArea_Degi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_DriveArea_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_DriveArea_Degi.ForeColor = System.Drawing.Color.White
        Me.LblTitle_DriveArea_Degi.Location = New System.Drawing.Point(8, 288)
        Me.LblTitle_DriveArea_Degi.Name = "LblTitle_DriveArea_Degi"
        Me.LblTitle_DriveArea_Degi.Size = New System.Drawing.Size(144, 192)
        Me.LblTitle_DriveArea_Degi.TabIndex = 1
        Me.LblTitle_DriveArea_Degi.Text = "運行区域"
        Me.LblTitle_DriveArea_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArea2_Degi
        '
        Me.TxtArea2_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea2_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea2_Degi.Location = New System.Drawing.Point(152, 312)
        Me.TxtArea2_Degi.MaxLength = 20
        Me.TxtArea2_Degi.Name = "TxtArea2_Degi"
        Me.TxtArea2_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea2_Degi.TabIndex = 50
        Me.TxtArea2_Degi.Text = "川崎市中原区"
        '
        'TxtArea3_Degi
        '
        Me.TxtArea3_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea3_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea3_Degi.Location = New System.Drawing.Point(152, 336)
        Me.TxtArea3_Degi.MaxLength = 20
        Me.TxtArea3_Degi.Name = "TxtArea3_Degi"
        Me.TxtArea3_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea3_Degi.TabIndex = 60
        Me.TxtArea3_Degi.Text = "川崎市川崎区"
        '
        'TxtArea4_Degi
        '
        Me.TxtArea4_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea4_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea4_Degi.Location = New System.Drawing.Point(152, 360)
        Me.TxtArea4_Degi.MaxLength = 20
        Me.TxtArea4_Degi.Name = "TxtArea4_Degi"
        Me.TxtArea4_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea4_Degi.TabIndex = 70
        Me.TxtArea4_Degi.Text = "川崎市都筑区"
        '
        'TxtArea5_Degi
        '
        Me.TxtArea5_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea5_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea5_Degi.Location = New System.Drawing.Point(152, 384)
        Me.TxtArea5_Degi.MaxLength = 20
        Me.TxtArea5_Degi.Name = "TxtArea5_Degi"
        Me.TxtArea5_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea5_Degi.TabIndex = GintStartX
        Me.TxtArea5_Degi.Text = "川崎市港北区"
        '
        'TxtArea6_Degi
        '
        Me.TxtArea6_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea6_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea6_Degi.Location = New System.Drawing.Point(152, 408)
        Me.TxtArea6_Degi.MaxLength = 20
        Me.TxtArea6_Degi.Name = "TxtArea6_Degi"
        Me.TxtArea6_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea6_Degi.TabIndex = 90
        '
        'GrpDriveInfo_Degi
        '
        Me.GrpDriveInfo_Degi.Controls.Add(Me.CmbCrew_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea1_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_Belong_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_CarNo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_MaxSpeedInfo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_DistanceInfo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblBelong_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_Crew_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblMaxSpeedInfo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_RecStart_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_RecEnd_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblRecStart_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblRecEnd_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblDistanceInfo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_Assistant_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblCarNo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblRecTime_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_RecTime_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_DriveTimeInfo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblDriveTimeInfo_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblLongDrive_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_LongDrive_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.LblTitle_DriveArea_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea2_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea3_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea4_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea5_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea6_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea7_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.TxtArea8_Degi)
        Me.GrpDriveInfo_Degi.Controls.Add(Me.CmbAssistant_Degi)
        Me.GrpDriveInfo_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpDriveInfo_Degi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpDriveInfo_Degi.Location = New System.Drawing.Point(23, 12)
        Me.GrpDriveInfo_Degi.Name = "GrpDriveInfo_Degi"
        Me.GrpDriveInfo_Degi.Size = New System.Drawing.Size(360, 522)
        Me.GrpDriveInfo_Degi.TabIndex = 213
        Me.GrpDriveInfo_Degi.TabStop = False
        Me.GrpDriveInfo_Degi.Text = "運行情報"
        '
        'TxtArea7_Degi
        '
        Me.TxtArea7_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea7_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea7_Degi.Location = New System.Drawing.Point(152, 432)
        Me.TxtArea7_Degi.MaxLength = 20
        Me.TxtArea7_Degi.Name = "TxtArea7_Degi"
        Me.TxtArea7_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea7_Degi.TabIndex = 100
        '
        'TxtArea8_Degi
        '
        Me.TxtArea8_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtArea8_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtArea8_Degi.Location = New System.Drawing.Point(152, 456)
        Me.TxtArea8_Degi.MaxLength = 20
        Me.TxtArea8_Degi.Name = "TxtArea8_Degi"
        Me.TxtArea8_Degi.Size = New System.Drawing.Size(202, 23)
        Me.TxtArea8_Degi.TabIndex = 110
        '
        'CmbAssistant_Degi
        '
        Me.CmbAssistant_Degi.DropDownHeight = 66
        Me.CmbAssistant_Degi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAssistant_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbAssistant_Degi.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CmbAssistant_Degi.IntegralHeight = False
        Me.CmbAssistant_Degi.Location = New System.Drawing.Point(152, 72)
        Me.CmbAssistant_Degi.MaxDropDownItems = 4
        Me.CmbAssistant_Degi.Name = "CmbAssistant_Degi"
        Me.CmbAssistant_Degi.Size = New System.Drawing.Size(202, 24)
        Me.CmbAssistant_Degi.TabIndex = 30
        '
        'lblGuideTimeMax
        '
        Me.lblGuideTimeMax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideTimeMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideTimeMax.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGuideTimeMax.Location = New System.Drawing.Point(194, 19)
        Me.lblGuideTimeMax.Name = "lblGuideTimeMax"
        Me.lblGuideTimeMax.Size = New System.Drawing.Size(109, 24)
        Me.lblGuideTimeMax.TabIndex = 4
        Me.lblGuideTimeMax.Text = "12:59:59"
        Me.lblGuideTimeMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuideDistMax
        '
        Me.lblGuideDistMax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideDistMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideDistMax.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGuideDistMax.Location = New System.Drawing.Point(194, 43)
        Me.lblGuideDistMax.Name = "lblGuideDistMax"
        Me.lblGuideDistMax.Size = New System.Drawing.Size(109, 24)
        Me.lblGuideDistMax.TabIndex = 4
        Me.lblGuideDistMax.Text = "5000000.00km"
        Me.lblGuideDistMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuideEngineMax
        '
        Me.lblGuideEngineMax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideEngineMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideEngineMax.Location = New System.Drawing.Point(511, 43)
        Me.lblGuideEngineMax.Name = "lblGuideEngineMax"
        Me.lblGuideEngineMax.Size = New System.Drawing.Size(77, 24)
        Me.lblGuideEngineMax.TabIndex = 4
        Me.lblGuideEngineMax.Text = "4000rpm"
        Me.lblGuideEngineMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuideSpeedMax
        '
        Me.lblGuideSpeedMax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideSpeedMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideSpeedMax.Location = New System.Drawing.Point(508, 19)
        Me.lblGuideSpeedMax.Name = "lblGuideSpeedMax"
        Me.lblGuideSpeedMax.Size = New System.Drawing.Size(GintStartX, 24)
        Me.lblGuideSpeedMax.TabIndex = 4
        Me.lblGuideSpeedMax.Text = "100.0km/h"
        Me.lblGuideSpeedMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuideTimeMin
        '
        Me.lblGuideTimeMin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideTimeMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideTimeMin.Location = New System.Drawing.Point(50, 19)
        Me.lblGuideTimeMin.Name = "lblGuideTimeMin"
        Me.lblGuideTimeMin.Size = New System.Drawing.Size(106, 24)
        Me.lblGuideTimeMin.TabIndex = 4
        Me.lblGuideTimeMin.Text = "12:59:59"
        Me.lblGuideTimeMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuideDistMin
        '
        Me.lblGuideDistMin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideDistMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideDistMin.Location = New System.Drawing.Point(47, 43)
        Me.lblGuideDistMin.Name = "lblGuideDistMin"
        Me.lblGuideDistMin.Size = New System.Drawing.Size(109, 24)
        Me.lblGuideDistMin.TabIndex = 4
        Me.lblGuideDistMin.Text = "5000000.00km"
        Me.lblGuideDistMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdPrint_Degi
        '
        Me.CmdPrint_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdPrint_Degi.Image = CType(resources.GetObject("CmdPrint_Degi.Image"), System.Drawing.Image)
        Me.CmdPrint_Degi.Location = New System.Drawing.Point(740, 623)
        Me.CmdPrint_Degi.Name = "CmdPrint_Degi"
        Me.CmdPrint_Degi.Size = New System.Drawing.Size(112, GintStartX)
        Me.CmdPrint_Degi.TabIndex = 217
        Me.CmdPrint_Degi.Text = "印刷(&P)"
        Me.CmdPrint_Degi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdRun_Degi
        '
        Me.CmdRun_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdRun_Degi.Image = CType(resources.GetObject("CmdRun_Degi.Image"), System.Drawing.Image)
        Me.CmdRun_Degi.Location = New System.Drawing.Point(605, 623)
        Me.CmdRun_Degi.Name = "CmdRun_Degi"
        Me.CmdRun_Degi.Size = New System.Drawing.Size(112, GintStartX)
        Me.CmdRun_Degi.TabIndex = 216
        Me.CmdRun_Degi.Text = "保存(&S)"
        Me.CmdRun_Degi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblGuideEngineMin
        '
        Me.lblGuideEngineMin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideEngineMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideEngineMin.Location = New System.Drawing.Point(397, 43)
        Me.lblGuideEngineMin.Name = "lblGuideEngineMin"
        Me.lblGuideEngineMin.Size = New System.Drawing.Size(82, 24)
        Me.lblGuideEngineMin.TabIndex = 4
        Me.lblGuideEngineMin.Text = "4000rpm"
        Me.lblGuideEngineMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdExit_Degi
        '
        Me.CmdExit_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdExit_Degi.Image = CType(resources.GetObject("CmdExit_Degi.Image"), System.Drawing.Image)
        Me.CmdExit_Degi.Location = New System.Drawing.Point(871, 623)
        Me.CmdExit_Degi.Name = "CmdExit_Degi"
        Me.CmdExit_Degi.Size = New System.Drawing.Size(112, GintStartX)
        Me.CmdExit_Degi.TabIndex = 218
        Me.CmdExit_Degi.Text = "戻る(&E)"
        Me.CmdExit_Degi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'grpGuideLine
        '
        Me.grpGuideLine.Controls.Add(Me.lblGuideTimeMax)
        Me.grpGuideLine.Controls.Add(Me.HsbGuideLine)
        Me.grpGuideLine.Controls.Add(Me.lblGuideDistMax)
        Me.grpGuideLine.Controls.Add(Me.lblGuideEngineMax)
        Me.grpGuideLine.Controls.Add(Me.lblGuideSpeedMax)
        Me.grpGuideLine.Controls.Add(Me.lblGuideTimeMin)
        Me.grpGuideLine.Controls.Add(Me.lblGuideDistMin)
        Me.grpGuideLine.Controls.Add(Me.lblGuideEngineMin)
        Me.grpGuideLine.Controls.Add(Me.lblGuideSpeedMin)
        Me.grpGuideLine.Controls.Add(Me.lblGuide1)
        Me.grpGuideLine.Controls.Add(Me.lblGuide4)
        Me.grpGuideLine.Controls.Add(Me.lblGuide2)
        Me.grpGuideLine.Controls.Add(Me.lblGuide3)
        Me.grpGuideLine.Controls.Add(Me.lblGuideEngine)
        Me.grpGuideLine.Controls.Add(Me.lblGuideDist)
        Me.grpGuideLine.Controls.Add(Me.lblGuideTime)
        Me.grpGuideLine.Controls.Add(Me.lblGuideSpeed)
        Me.grpGuideLine.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpGuideLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpGuideLine.Location = New System.Drawing.Point(389, 540)
        Me.grpGuideLine.Name = "grpGuideLine"
        Me.grpGuideLine.Size = New System.Drawing.Size(594, 77)
        Me.grpGuideLine.TabIndex = 214
        Me.grpGuideLine.TabStop = False
        Me.grpGuideLine.Text = "ガイドライン位置"
        '
        'HsbGuideLine
        '
        Me.HsbGuideLine.LargeChange = 1
        Me.HsbGuideLine.Location = New System.Drawing.Point(562, 0)
        Me.HsbGuideLine.Maximum = 479
        Me.HsbGuideLine.Name = "HsbGuideLine"
        Me.HsbGuideLine.Size = New System.Drawing.Size(32, 19)
        Me.HsbGuideLine.TabIndex = 213
        '
        'lblGuideSpeedMin
        '
        Me.lblGuideSpeedMin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideSpeedMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideSpeedMin.Location = New System.Drawing.Point(394, 19)
        Me.lblGuideSpeedMin.Name = "lblGuideSpeedMin"
        Me.lblGuideSpeedMin.Size = New System.Drawing.Size(85, 24)
        Me.lblGuideSpeedMin.TabIndex = 4
        Me.lblGuideSpeedMin.Text = "100.0km/h"
        Me.lblGuideSpeedMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuide1
        '
        Me.lblGuide1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuide1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuide1.Location = New System.Drawing.Point(157, 19)
        Me.lblGuide1.Name = "lblGuide1"
        Me.lblGuide1.Size = New System.Drawing.Size(31, 24)
        Me.lblGuide1.TabIndex = 4
        Me.lblGuide1.Text = "～"
        Me.lblGuide1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGuide4
        '
        Me.lblGuide4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuide4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuide4.Location = New System.Drawing.Point(485, 43)
        Me.lblGuide4.Name = "lblGuide4"
        Me.lblGuide4.Size = New System.Drawing.Size(31, 24)
        Me.lblGuide4.TabIndex = 4
        Me.lblGuide4.Text = "～"
        Me.lblGuide4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuide2
        '
        Me.lblGuide2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuide2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuide2.Location = New System.Drawing.Point(157, 43)
        Me.lblGuide2.Name = "lblGuide2"
        Me.lblGuide2.Size = New System.Drawing.Size(31, 24)
        Me.lblGuide2.TabIndex = 4
        Me.lblGuide2.Text = "～"
        Me.lblGuide2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGuide3
        '
        Me.lblGuide3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuide3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuide3.Location = New System.Drawing.Point(485, 19)
        Me.lblGuide3.Name = "lblGuide3"
        Me.lblGuide3.Size = New System.Drawing.Size(31, 24)
        Me.lblGuide3.TabIndex = 4
        Me.lblGuide3.Text = "～"
        Me.lblGuide3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuideEngine
        '
        Me.lblGuideEngine.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideEngine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideEngine.Location = New System.Drawing.Point(290, 43)
        Me.lblGuideEngine.Name = "lblGuideEngine"
        Me.lblGuideEngine.Size = New System.Drawing.Size(105, 24)
        Me.lblGuideEngine.TabIndex = 4
        Me.lblGuideEngine.Text = "エンジン回転："
        Me.lblGuideEngine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuideDist
        '
        Me.lblGuideDist.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideDist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideDist.Location = New System.Drawing.Point(6, 43)
        Me.lblGuideDist.Name = "lblGuideDist"
        Me.lblGuideDist.Size = New System.Drawing.Size(46, 24)
        Me.lblGuideDist.TabIndex = 4
        Me.lblGuideDist.Text = "距離："
        Me.lblGuideDist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuideTime
        '
        Me.lblGuideTime.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideTime.Location = New System.Drawing.Point(3, 19)
        Me.lblGuideTime.Name = "lblGuideTime"
        Me.lblGuideTime.Size = New System.Drawing.Size(49, 24)
        Me.lblGuideTime.TabIndex = 4
        Me.lblGuideTime.Text = "時刻："
        Me.lblGuideTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGuideSpeed
        '
        Me.lblGuideSpeed.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuideSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuideSpeed.Location = New System.Drawing.Point(289, 19)
        Me.lblGuideSpeed.Name = "lblGuideSpeed"
        Me.lblGuideSpeed.Size = New System.Drawing.Size(105, 24)
        Me.lblGuideSpeed.TabIndex = 4
        Me.lblGuideSpeed.Text = "速度："
        Me.lblGuideSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrpHyouji_Degi
        '
        Me.GrpHyouji_Degi.Controls.Add(Me.CmbDateSelect_Degi)
        Me.GrpHyouji_Degi.Controls.Add(Me.LblTitle_DateSelect_Degi)
        Me.GrpHyouji_Degi.Controls.Add(Me.LblTitle_TimeSelect_Degi)
        Me.GrpHyouji_Degi.Controls.Add(Me.ChkTimeSelect1_Degi)
        Me.GrpHyouji_Degi.Controls.Add(Me.ChkTimeSelect2_Degi)
        Me.GrpHyouji_Degi.Controls.Add(Me.ChkTimeSelect3_Degi)
        Me.GrpHyouji_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpHyouji_Degi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpHyouji_Degi.Location = New System.Drawing.Point(23, 540)
        Me.GrpHyouji_Degi.Name = "GrpHyouji_Degi"
        Me.GrpHyouji_Degi.Size = New System.Drawing.Size(360, 163)
        Me.GrpHyouji_Degi.TabIndex = 215
        Me.GrpHyouji_Degi.TabStop = False
        Me.GrpHyouji_Degi.Text = "表示切替"
        '
        'CmbDateSelect_Degi
        '
        Me.CmbDateSelect_Degi.DropDownHeight = 66
        Me.CmbDateSelect_Degi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDateSelect_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbDateSelect_Degi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbDateSelect_Degi.IntegralHeight = False
        Me.CmbDateSelect_Degi.ItemHeight = 15
        Me.CmbDateSelect_Degi.Location = New System.Drawing.Point(120, 32)
        Me.CmbDateSelect_Degi.MaxDropDownItems = 4
        Me.CmbDateSelect_Degi.Name = "CmbDateSelect_Degi"
        Me.CmbDateSelect_Degi.Size = New System.Drawing.Size(176, 23)
        Me.CmbDateSelect_Degi.TabIndex = 130
        '
        'LblTitle_DateSelect_Degi
        '
        Me.LblTitle_DateSelect_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_DateSelect_Degi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTitle_DateSelect_Degi.Location = New System.Drawing.Point(8, 32)
        Me.LblTitle_DateSelect_Degi.Name = "LblTitle_DateSelect_Degi"
        Me.LblTitle_DateSelect_Degi.Size = New System.Drawing.Size(112, 24)
        Me.LblTitle_DateSelect_Degi.TabIndex = 3
        Me.LblTitle_DateSelect_Degi.Text = "表示日付選択："
        Me.LblTitle_DateSelect_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTitle_TimeSelect_Degi
        '
        Me.LblTitle_TimeSelect_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_TimeSelect_Degi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTitle_TimeSelect_Degi.Location = New System.Drawing.Point(8, 58)
        Me.LblTitle_TimeSelect_Degi.Name = "LblTitle_TimeSelect_Degi"
        Me.LblTitle_TimeSelect_Degi.Size = New System.Drawing.Size(112, 24)
        Me.LblTitle_TimeSelect_Degi.TabIndex = 3
        Me.LblTitle_TimeSelect_Degi.Text = "表示切り替え："
        Me.LblTitle_TimeSelect_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkTimeSelect1_Degi
        '
        Me.ChkTimeSelect1_Degi.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkTimeSelect1_Degi.Checked = True
        Me.ChkTimeSelect1_Degi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTimeSelect1_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkTimeSelect1_Degi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkTimeSelect1_Degi.Location = New System.Drawing.Point(66, 85)
        Me.ChkTimeSelect1_Degi.Name = "ChkTimeSelect1_Degi"
        Me.ChkTimeSelect1_Degi.Size = New System.Drawing.Size(96, 24)
        Me.ChkTimeSelect1_Degi.TabIndex = 140
        Me.ChkTimeSelect1_Degi.Text = "24時間表示"
        Me.ChkTimeSelect1_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkTimeSelect2_Degi
        '
        Me.ChkTimeSelect2_Degi.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkTimeSelect2_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkTimeSelect2_Degi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkTimeSelect2_Degi.Location = New System.Drawing.Point(162, 85)
        Me.ChkTimeSelect2_Degi.Name = "ChkTimeSelect2_Degi"
        Me.ChkTimeSelect2_Degi.Size = New System.Drawing.Size(96, 24)
        Me.ChkTimeSelect2_Degi.TabIndex = 150
        Me.ChkTimeSelect2_Degi.Text = "8時間表示"
        Me.ChkTimeSelect2_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkTimeSelect3_Degi
        '
        Me.ChkTimeSelect3_Degi.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkTimeSelect3_Degi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkTimeSelect3_Degi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChkTimeSelect3_Degi.Location = New System.Drawing.Point(258, 85)
        Me.ChkTimeSelect3_Degi.Name = "ChkTimeSelect3_Degi"
        Me.ChkTimeSelect3_Degi.Size = New System.Drawing.Size(96, 24)
        Me.ChkTimeSelect3_Degi.TabIndex = 160
        Me.ChkTimeSelect3_Degi.Text = "4分間表示"
        Me.ChkTimeSelect3_Degi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMsgP_Deji
        '
        Me.LblMsgP_Deji.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblMsgP_Deji.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMsgP_Deji.ForeColor = System.Drawing.Color.Red
        Me.LblMsgP_Deji.Location = New System.Drawing.Point(22, 40)
        Me.LblMsgP_Deji.Name = "LblMsgP_Deji"
        Me.LblMsgP_Deji.Size = New System.Drawing.Size(452, GintStartX)
        Me.LblMsgP_Deji.TabIndex = 212
        Me.LblMsgP_Deji.Text = "印刷中です。暫くお待ち下さい。"
        Me.LblMsgP_Deji.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HsbGurafu
        '
        Me.HsbGurafu.LargeChange = 1
        Me.HsbGurafu.Location = New System.Drawing.Point(389, 516)
        Me.HsbGurafu.Maximum = 24
        Me.HsbGurafu.Name = "HsbGurafu"
        Me.HsbGurafu.Size = New System.Drawing.Size(594, 19)
        Me.HsbGurafu.TabIndex = 220
        '
        'PnlMsgP_Deji
        '
        Me.PnlMsgP_Deji.Controls.Add(Me.LblMsgP_Deji)
        Me.PnlMsgP_Deji.Location = New System.Drawing.Point(260, 277)
        Me.PnlMsgP_Deji.Name = "PnlMsgP_Deji"
        Me.PnlMsgP_Deji.Size = New System.Drawing.Size(499, 161)
        Me.PnlMsgP_Deji.TabIndex = 834
        Me.PnlMsgP_Deji.Visible = False
        '
        'DigiV00200F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.PnlMsgP_Deji)
        Me.Controls.Add(Me.HsbGurafu)
        Me.Controls.Add(Me.VSDraw)
        Me.Controls.Add(Me.GrpDriveInfo_Degi)
        Me.Controls.Add(Me.CmdPrint_Degi)
        Me.Controls.Add(Me.CmdRun_Degi)
        Me.Controls.Add(Me.CmdExit_Degi)
        Me.Controls.Add(Me.grpGuideLine)
        Me.Controls.Add(Me.GrpHyouji_Degi)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00200F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "運転日報 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.VSDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDriveInfo_Degi.ResumeLayout(False)
        Me.GrpDriveInfo_Degi.PerformLayout()
        Me.grpGuideLine.ResumeLayout(False)
        Me.GrpHyouji_Degi.ResumeLayout(False)
        Me.PnlMsgP_Deji.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
