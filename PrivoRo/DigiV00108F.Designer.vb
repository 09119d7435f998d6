<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00108F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitle_List As System.Windows.Forms.Label
    Friend WithEvents lstData As System.Windows.Forms.ListBox
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle_List = New System.Windows.Forms.Label
        Me.lstData = New System.Windows.Forms.ListBox
        Me.cmdShow = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblTitle_List
        '
        Me.lblTitle_List.AutoSize = True
        Me.lblTitle_List.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle_List.Name = "lblTitle_List"
        Me.lblTitle_List.Text = "取り込んだデータ"
        '
        'lstData
        '
        Me.lstData.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.lstData.Location = New System.Drawing.Point(12, 30)
        Me.lstData.Name = "lstData"
        Me.lstData.Size = New System.Drawing.Size(560, 244)
        Me.lstData.TabIndex = 0
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(340, 286)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(112, 40)
        Me.cmdShow.TabIndex = 1
        Me.cmdShow.Text = "表示(&V)"
        '
        'cmdEnd
        '
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Location = New System.Drawing.Point(460, 286)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(112, 40)
        Me.cmdEnd.TabIndex = 2
        Me.cmdEnd.Text = "終了(&E)"
        '
        'DigiV00108F
        '
        Me.AcceptButton = Me.cmdShow
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(584, 338)
        Me.Controls.Add(Me.lblTitle_List)
        Me.Controls.Add(Me.lstData)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.cmdEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00108F"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "取込データ一覧"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
