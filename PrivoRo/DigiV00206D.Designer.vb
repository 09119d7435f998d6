<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00206D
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
        Me.TableLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Lbl_title = New System.Windows.Forms.Label()
        Me.Rad24H = New System.Windows.Forms.RadioButton()
        Me.Rad8H = New System.Windows.Forms.RadioButton()
        Me.Rad4M = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayout.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayout
        '
        Me.TableLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayout.ColumnCount = 2
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayout.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayout.Location = New System.Drawing.Point(136, 87)
        Me.TableLayout.Name = "TableLayout"
        Me.TableLayout.RowCount = 1
        Me.TableLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout.Size = New System.Drawing.Size(146, 27)
        Me.TableLayout.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Lbl_title
        '
        Me.Lbl_title.AutoSize = True
        Me.Lbl_title.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_title.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_title.Name = "Lbl_title"
        Me.Lbl_title.Size = New System.Drawing.Size(197, 16)
        Me.Lbl_title.TabIndex = 6
        Me.Lbl_title.Text = "印刷モードを選択して下さい。"
        '
        'Rad24H
        '
        Me.Rad24H.AutoSize = True
        Me.Rad24H.Checked = True
        Me.Rad24H.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rad24H.Location = New System.Drawing.Point(5, 7)
        Me.Rad24H.Name = "Rad24H"
        Me.Rad24H.Size = New System.Drawing.Size(74, 20)
        Me.Rad24H.TabIndex = 3
        Me.Rad24H.TabStop = True
        Me.Rad24H.Text = "24時間"
        Me.Rad24H.UseVisualStyleBackColor = True
        '
        'Rad8H
        '
        Me.Rad8H.AutoSize = True
        Me.Rad8H.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rad8H.Location = New System.Drawing.Point(5, 33)
        Me.Rad8H.Name = "Rad8H"
        Me.Rad8H.Size = New System.Drawing.Size(66, 20)
        Me.Rad8H.TabIndex = 4
        Me.Rad8H.Text = "8時間"
        Me.Rad8H.UseVisualStyleBackColor = True
        '
        'Rad4M
        '
        Me.Rad4M.AutoSize = True
        Me.Rad4M.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rad4M.Location = New System.Drawing.Point(5, 59)
        Me.Rad4M.Name = "Rad4M"
        Me.Rad4M.Size = New System.Drawing.Size(66, 20)
        Me.Rad4M.TabIndex = 5
        Me.Rad4M.Text = "4分間"
        Me.Rad4M.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Rad4M)
        Me.Panel1.Controls.Add(Me.Rad8H)
        Me.Panel1.Controls.Add(Me.Rad24H)
        Me.Panel1.Location = New System.Drawing.Point(10, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(113, 85)
        Me.Panel1.TabIndex = 2
        '
        'DigiV00206D
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(294, 125)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lbl_title)
        Me.Controls.Add(Me.TableLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00206D"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷モード選択"
        Me.TableLayout.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Lbl_title As System.Windows.Forms.Label
    Friend WithEvents Rad24H As System.Windows.Forms.RadioButton
    Friend WithEvents Rad8H As System.Windows.Forms.RadioButton
    Friend WithEvents Rad4M As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
