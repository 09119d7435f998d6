<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV01810F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFee As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtBuckUp As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle_Date As System.Windows.Forms.Label
    Friend WithEvents grpSaveDate As System.Windows.Forms.GroupBox
    Friend WithEvents grpBuckUp As System.Windows.Forms.GroupBox
    Friend WithEvents lblTitle_BuckUp As System.Windows.Forms.Label
    Friend WithEvents cmdBuckUp As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV01810F))
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblTitle_Date = New System.Windows.Forms.Label
        Me.cmbFee = New System.Windows.Forms.NumericUpDown
        Me.txtBuckUp = New System.Windows.Forms.TextBox
        Me.grpSaveDate = New System.Windows.Forms.GroupBox
        Me.grpBuckUp = New System.Windows.Forms.GroupBox
        Me.chkDateFolder = New System.Windows.Forms.CheckBox
        Me.lblTitle_BuckUp = New System.Windows.Forms.Label
        Me.cmdBuckUp = New System.Windows.Forms.Button
        Me.cmdRef = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.cmdDataRead = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSaveDate.SuspendLayout()
        Me.grpBuckUp.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdEnd
        '
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Image = CType(resources.GetObject("cmdEnd.Image"), System.Drawing.Image)
        Me.cmdEnd.Location = New System.Drawing.Point(470, 233)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.cmdEnd.TabIndex = 55
        Me.cmdEnd.Text = "戻る(&E)"
        Me.cmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(88, 64)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(112, 24)
        Me.cmdSave.TabIndex = 50
        Me.cmdSave.Text = "決定(&D)"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 100)
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'lblTitle_Date
        '
        Me.lblTitle_Date.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitle_Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle_Date.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle_Date.ForeColor = System.Drawing.Color.White
        Me.lblTitle_Date.Location = New System.Drawing.Point(8, 32)
        Me.lblTitle_Date.Name = "lblTitle_Date"
        Me.lblTitle_Date.Size = New System.Drawing.Size(120, 26)
        Me.lblTitle_Date.TabIndex = 25
        Me.lblTitle_Date.Text = "保存日数"
        Me.lblTitle_Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFee
        '
        Me.cmbFee.Location = New System.Drawing.Point(128, 32)
        Me.cmbFee.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.cmbFee.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.cmbFee.Name = "cmbFee"
        Me.cmbFee.Size = New System.Drawing.Size(72, 26)
        Me.cmbFee.TabIndex = 56
        Me.cmbFee.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'txtBuckUp
        '
        Me.txtBuckUp.Location = New System.Drawing.Point(128, 32)
        Me.txtBuckUp.Name = "txtBuckUp"
        Me.txtBuckUp.Size = New System.Drawing.Size(312, 26)
        Me.txtBuckUp.TabIndex = 58
        '
        'grpSaveDate
        '
        Me.grpSaveDate.Controls.Add(Me.lblTitle_Date)
        Me.grpSaveDate.Controls.Add(Me.cmbFee)
        Me.grpSaveDate.Controls.Add(Me.cmdSave)
        Me.grpSaveDate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpSaveDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpSaveDate.Location = New System.Drawing.Point(8, 214)
        Me.grpSaveDate.Name = "grpSaveDate"
        Me.grpSaveDate.Size = New System.Drawing.Size(214, 99)
        Me.grpSaveDate.TabIndex = 59
        Me.grpSaveDate.TabStop = False
        Me.grpSaveDate.Text = "運行データ保存日数"
        '
        'grpBuckUp
        '
        Me.grpBuckUp.Controls.Add(Me.chkDateFolder)
        Me.grpBuckUp.Controls.Add(Me.txtBuckUp)
        Me.grpBuckUp.Controls.Add(Me.lblTitle_BuckUp)
        Me.grpBuckUp.Controls.Add(Me.cmdBuckUp)
        Me.grpBuckUp.Controls.Add(Me.cmdRef)
        Me.grpBuckUp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpBuckUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpBuckUp.Location = New System.Drawing.Point(8, 112)
        Me.grpBuckUp.Name = "grpBuckUp"
        Me.grpBuckUp.Size = New System.Drawing.Size(574, 96)
        Me.grpBuckUp.TabIndex = 59
        Me.grpBuckUp.TabStop = False
        Me.grpBuckUp.Text = "データバックアップ"
        '
        'chkDateFolder
        '
        Me.chkDateFolder.AutoSize = True
        Me.chkDateFolder.Checked = True
        Me.chkDateFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDateFolder.Location = New System.Drawing.Point(73, 65)
        Me.chkDateFolder.Name = "chkDateFolder"
        Me.chkDateFolder.Size = New System.Drawing.Size(179, 23)
        Me.chkDateFolder.TabIndex = 59
        Me.chkDateFolder.Text = "日付フォルダ作成"
        Me.chkDateFolder.UseVisualStyleBackColor = True
        '
        'lblTitle_BuckUp
        '
        Me.lblTitle_BuckUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitle_BuckUp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle_BuckUp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle_BuckUp.ForeColor = System.Drawing.Color.White
        Me.lblTitle_BuckUp.Location = New System.Drawing.Point(8, 32)
        Me.lblTitle_BuckUp.Name = "lblTitle_BuckUp"
        Me.lblTitle_BuckUp.Size = New System.Drawing.Size(120, 26)
        Me.lblTitle_BuckUp.TabIndex = 25
        Me.lblTitle_BuckUp.Text = "バックアップ先"
        Me.lblTitle_BuckUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdBuckUp
        '
        Me.cmdBuckUp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdBuckUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuckUp.Location = New System.Drawing.Point(456, 64)
        Me.cmdBuckUp.Name = "cmdBuckUp"
        Me.cmdBuckUp.Size = New System.Drawing.Size(112, 24)
        Me.cmdBuckUp.TabIndex = 50
        Me.cmdBuckUp.Text = "実行"
        '
        'cmdRef
        '
        Me.cmdRef.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRef.Location = New System.Drawing.Point(456, 32)
        Me.cmdRef.Name = "cmdRef"
        Me.cmdRef.Size = New System.Drawing.Size(112, 24)
        Me.cmdRef.TabIndex = 50
        Me.cmdRef.Text = "参照"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "バックアップ先を選択して下さい。"
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'cmdDataRead
        '
        Me.cmdDataRead.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDataRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDataRead.Image = CType(resources.GetObject("cmdDataRead.Image"), System.Drawing.Image)
        Me.cmdDataRead.Location = New System.Drawing.Point(336, 233)
        Me.cmdDataRead.Name = "cmdDataRead"
        Me.cmdDataRead.Size = New System.Drawing.Size(112, 80)
        Me.cmdDataRead.TabIndex = 50
        Me.cmdDataRead.Text = "データ取込"
        Me.cmdDataRead.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'DigiV01810F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(594, 325)
        Me.Controls.Add(Me.cmdDataRead)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.grpBuckUp)
        Me.Controls.Add(Me.grpSaveDate)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV01810F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ管理 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSaveDate.ResumeLayout(False)
        Me.grpBuckUp.ResumeLayout(False)
        Me.grpBuckUp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDataRead As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdRef As System.Windows.Forms.Button
    Friend WithEvents chkDateFolder As System.Windows.Forms.CheckBox
End Class
