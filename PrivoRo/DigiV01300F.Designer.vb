<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV01300F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        FileClose(1)
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblExplanation As System.Windows.Forms.Label
    Friend WithEvents cmbCrew As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle_Crew As System.Windows.Forms.Label
    Friend WithEvents cmdInit As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdForceInit As System.Windows.Forms.Button
    Friend WithEvents lblCardInitDialog As System.Windows.Forms.Label
    Friend WithEvents chk24h As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV01300F))
        Me.PictureBox = New System.Windows.Forms.PictureBox
        Me.lblExplanation = New System.Windows.Forms.Label
        Me.cmbCrew = New System.Windows.Forms.ComboBox
        Me.lblTitle_Crew = New System.Windows.Forms.Label
        Me.cmdInit = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.chk24h = New System.Windows.Forms.CheckBox
        Me.cmdForceInit = New System.Windows.Forms.Button
        Me.lblCardInitDialog = New System.Windows.Forms.Label
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox
        '
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(-5, -2)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(500, 100)
        Me.PictureBox.TabIndex = 0
        Me.PictureBox.TabStop = False
        '
        'lblExplanation
        '
        Me.lblExplanation.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExplanation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblExplanation.Location = New System.Drawing.Point(8, 128)
        Me.lblExplanation.Name = "lblExplanation"
        Me.lblExplanation.Size = New System.Drawing.Size(373, 24)
        Me.lblExplanation.TabIndex = 2
        Me.lblExplanation.Text = "カードに設定する乗務員を選択して下さい。"
        '
        'cmbCrew
        '
        Me.cmbCrew.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCrew.Location = New System.Drawing.Point(168, 176)
        Me.cmbCrew.Name = "cmbCrew"
        Me.cmbCrew.Size = New System.Drawing.Size(304, 24)
        Me.cmbCrew.TabIndex = 4
        '
        'lblTitle_Crew
        '
        Me.lblTitle_Crew.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitle_Crew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle_Crew.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle_Crew.ForeColor = System.Drawing.Color.White
        Me.lblTitle_Crew.Location = New System.Drawing.Point(24, 176)
        Me.lblTitle_Crew.Name = "lblTitle_Crew"
        Me.lblTitle_Crew.Size = New System.Drawing.Size(144, 24)
        Me.lblTitle_Crew.TabIndex = 3
        Me.lblTitle_Crew.Text = "乗務員名(&D)"
        Me.lblTitle_Crew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdInit
        '
        Me.cmdInit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdInit.Image = CType(resources.GetObject("cmdInit.Image"), System.Drawing.Image)
        Me.cmdInit.Location = New System.Drawing.Point(224, 272)
        Me.cmdInit.Name = "cmdInit"
        Me.cmdInit.Size = New System.Drawing.Size(112, 80)
        Me.cmdInit.TabIndex = 0
        Me.cmdInit.Text = "初期化(&I)"
        Me.cmdInit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdEnd
        '
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Image = CType(resources.GetObject("cmdEnd.Image"), System.Drawing.Image)
        Me.cmdEnd.Location = New System.Drawing.Point(360, 272)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.cmdEnd.TabIndex = 1
        Me.cmdEnd.Text = "戻る(&E)"
        Me.cmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chk24h
        '
        Me.chk24h.Location = New System.Drawing.Point(64, 224)
        Me.chk24h.Name = "chk24h"
        Me.chk24h.Size = New System.Drawing.Size(360, 24)
        Me.chk24h.TabIndex = 5
        Me.chk24h.Text = "車載機内のバックアップデータを記録する。"
        '
        'cmdForceInit
        '
        Me.cmdForceInit.Enabled = False
        Me.cmdForceInit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdForceInit.Image = CType(resources.GetObject("cmdForceInit.Image"), System.Drawing.Image)
        Me.cmdForceInit.Location = New System.Drawing.Point(85, 272)
        Me.cmdForceInit.Name = "cmdForceInit"
        Me.cmdForceInit.Size = New System.Drawing.Size(112, 80)
        Me.cmdForceInit.TabIndex = 6
        Me.cmdForceInit.Text = "強制初期化"
        Me.cmdForceInit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdForceInit.Visible = False
        '
        'lblCardInitDialog
        '
        Me.lblCardInitDialog.BackColor = System.Drawing.Color.Red
        Me.lblCardInitDialog.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCardInitDialog.Location = New System.Drawing.Point(50, 150)
        Me.lblCardInitDialog.Name = "lblCardInitDialog"
        Me.lblCardInitDialog.Size = New System.Drawing.Size(400, 100)
        Me.lblCardInitDialog.TabIndex = 13
        Me.lblCardInitDialog.Text = "カードを初期化中です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "暫くお待ち下さい。"
        Me.lblCardInitDialog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCardInitDialog.Visible = False
        '
        'DigiV01300F
        '
        Me.AcceptButton = Me.cmdInit
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(494, 375)
        Me.Controls.Add(Me.lblCardInitDialog)
        Me.Controls.Add(Me.chk24h)
        Me.Controls.Add(Me.lblExplanation)
        Me.Controls.Add(Me.cmbCrew)
        Me.Controls.Add(Me.lblTitle_Crew)
        Me.Controls.Add(Me.cmdForceInit)
        Me.Controls.Add(Me.cmdInit)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.PictureBox)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV01300F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "カード初期化 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
