<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IniSetting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IniSetting))
        Me.lblMessage1 = New System.Windows.Forms.Label
        Me.btnSetting = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grpDataFolder = New System.Windows.Forms.GroupBox
        Me.txtDataFolder = New System.Windows.Forms.TextBox
        Me.btnDataFolderRef = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.lblMessage2 = New System.Windows.Forms.Label
        Me.grpStamp = New System.Windows.Forms.GroupBox
        Me.txtRightStamp = New System.Windows.Forms.TextBox
        Me.txtLeftStamp = New System.Windows.Forms.TextBox
        Me.lblRightStamp = New System.Windows.Forms.Label
        Me.lblLeftStamp = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDataFolder.SuspendLayout()
        Me.grpStamp.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage1
        '
        Me.lblMessage1.AutoSize = True
        Me.lblMessage1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage1.Location = New System.Drawing.Point(12, 103)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(313, 16)
        Me.lblMessage1.TabIndex = 1
        Me.lblMessage1.Text = "設定完了後に「設定」ボタンをクリックして下さい。"
        '
        'btnSetting
        '
        Me.btnSetting.Location = New System.Drawing.Point(402, 241)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(80, 22)
        Me.btnSetting.TabIndex = 0
        Me.btnSetting.Text = "設定(&S)"
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 100)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'grpDataFolder
        '
        Me.grpDataFolder.Controls.Add(Me.txtDataFolder)
        Me.grpDataFolder.Controls.Add(Me.btnDataFolderRef)
        Me.grpDataFolder.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDataFolder.Location = New System.Drawing.Point(15, 144)
        Me.grpDataFolder.Name = "grpDataFolder"
        Me.grpDataFolder.Size = New System.Drawing.Size(467, 55)
        Me.grpDataFolder.TabIndex = 3
        Me.grpDataFolder.TabStop = False
        Me.grpDataFolder.Text = "データ保存先"
        '
        'txtDataFolder
        '
        Me.txtDataFolder.Location = New System.Drawing.Point(6, 22)
        Me.txtDataFolder.Name = "txtDataFolder"
        Me.txtDataFolder.Size = New System.Drawing.Size(369, 23)
        Me.txtDataFolder.TabIndex = 0
        '
        'btnDataFolderRef
        '
        Me.btnDataFolderRef.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDataFolderRef.Location = New System.Drawing.Point(381, 24)
        Me.btnDataFolderRef.Name = "btnDataFolderRef"
        Me.btnDataFolderRef.Size = New System.Drawing.Size(80, 22)
        Me.btnDataFolderRef.TabIndex = 1
        Me.btnDataFolderRef.Text = "参照..."
        Me.btnDataFolderRef.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnd.Location = New System.Drawing.Point(316, 241)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(80, 22)
        Me.btnEnd.TabIndex = 5
        Me.btnEnd.Text = "終了(&E)"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'lblMessage2
        '
        Me.lblMessage2.AutoSize = True
        Me.lblMessage2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage2.Location = New System.Drawing.Point(12, 125)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(394, 16)
        Me.lblMessage2.TabIndex = 2
        Me.lblMessage2.Text = "設定を変更しない場合には「終了」ボタンをクリックして下さい。"
        '
        'grpStamp
        '
        Me.grpStamp.Controls.Add(Me.txtRightStamp)
        Me.grpStamp.Controls.Add(Me.txtLeftStamp)
        Me.grpStamp.Controls.Add(Me.lblRightStamp)
        Me.grpStamp.Controls.Add(Me.lblLeftStamp)
        Me.grpStamp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpStamp.Location = New System.Drawing.Point(15, 208)
        Me.grpStamp.Name = "grpStamp"
        Me.grpStamp.Size = New System.Drawing.Size(295, 55)
        Me.grpStamp.TabIndex = 4
        Me.grpStamp.TabStop = False
        Me.grpStamp.Text = "印欄"
        '
        'txtRightStamp
        '
        Me.txtRightStamp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtRightStamp.Location = New System.Drawing.Point(199, 22)
        Me.txtRightStamp.MaxLength = 6
        Me.txtRightStamp.Name = "txtRightStamp"
        Me.txtRightStamp.Size = New System.Drawing.Size(90, 23)
        Me.txtRightStamp.TabIndex = 3
        '
        'txtLeftStamp
        '
        Me.txtLeftStamp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtLeftStamp.Location = New System.Drawing.Point(52, 22)
        Me.txtLeftStamp.MaxLength = 6
        Me.txtLeftStamp.Name = "txtLeftStamp"
        Me.txtLeftStamp.Size = New System.Drawing.Size(90, 23)
        Me.txtLeftStamp.TabIndex = 1
        '
        'lblRightStamp
        '
        Me.lblRightStamp.AutoSize = True
        Me.lblRightStamp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRightStamp.Location = New System.Drawing.Point(153, 25)
        Me.lblRightStamp.Name = "lblRightStamp"
        Me.lblRightStamp.Size = New System.Drawing.Size(40, 16)
        Me.lblRightStamp.TabIndex = 2
        Me.lblRightStamp.Text = "右側"
        '
        'lblLeftStamp
        '
        Me.lblLeftStamp.AutoSize = True
        Me.lblLeftStamp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLeftStamp.Location = New System.Drawing.Point(6, 25)
        Me.lblLeftStamp.Name = "lblLeftStamp"
        Me.lblLeftStamp.Size = New System.Drawing.Size(40, 16)
        Me.lblLeftStamp.TabIndex = 0
        Me.lblLeftStamp.Text = "左側"
        '
        'IniSetting
        '
        Me.AcceptButton = Me.btnSetting
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEnd
        Me.ClientSize = New System.Drawing.Size(494, 275)
        Me.Controls.Add(Me.grpStamp)
        Me.Controls.Add(Me.grpDataFolder)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.lblMessage1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IniSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C1DigiUserSoft"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDataFolder.ResumeLayout(False)
        Me.grpDataFolder.PerformLayout()
        Me.grpStamp.ResumeLayout(False)
        Me.grpStamp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage1 As System.Windows.Forms.Label
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpDataFolder As System.Windows.Forms.GroupBox
    Friend WithEvents txtDataFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnDataFolderRef As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents grpStamp As System.Windows.Forms.GroupBox
    Friend WithEvents txtLeftStamp As System.Windows.Forms.TextBox
    Friend WithEvents txtRightStamp As System.Windows.Forms.TextBox
    Friend WithEvents lblRightStamp As System.Windows.Forms.Label
    Friend WithEvents lblLeftStamp As System.Windows.Forms.Label

End Class
