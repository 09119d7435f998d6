<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00106F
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

    Friend WithEvents TimSize As System.Windows.Forms.Timer
    Friend WithEvents ChtTen As C1.Win.C1Chart.C1Chart
    Friend WithEvents ChtEnjin As C1.Win.C1Chart.C1Chart
    Friend WithEvents ChtGiya As C1.Win.C1Chart.C1Chart
    Friend WithEvents ChtHyoka2 As C1.Win.C1Chart.C1Chart
    Friend WithEvents ChtSokudosa As C1.Win.C1Chart.C1Chart
    Friend WithEvents ChtSokudo As C1.Win.C1Chart.C1Chart
    Friend WithEvents ChtSE As C1.Win.C1Chart.C1Chart
    Friend WithEvents VSPrinter As AxVSPrinter8Lib.AxVSPrinter
    Friend WithEvents ChtHyoka1 As C1.Win.C1Chart.C1Chart
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00106F))
        Me.TimSize = New System.Windows.Forms.Timer(Me.components)
        Me.ChtTen = New C1.Win.C1Chart.C1Chart
        Me.ChtEnjin = New C1.Win.C1Chart.C1Chart
        Me.ChtGiya = New C1.Win.C1Chart.C1Chart
        Me.ChtHyoka2 = New C1.Win.C1Chart.C1Chart
        Me.ChtSokudosa = New C1.Win.C1Chart.C1Chart
        Me.ChtSokudo = New C1.Win.C1Chart.C1Chart
        Me.ChtSE = New C1.Win.C1Chart.C1Chart
        Me.ChtHyoka1 = New C1.Win.C1Chart.C1Chart
        Me.VSPrinter = New AxVSPrinter8Lib.AxVSPrinter
        CType(Me.ChtTen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtEnjin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtGiya, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtHyoka2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtSokudosa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtSokudo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtHyoka1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VSPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimSize
        '
        Me.TimSize.Enabled = True
        '
        'ChtTen
        '
        Me.ChtTen.BackColor = System.Drawing.Color.White
        Me.ChtTen.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!)
        Me.ChtTen.Location = New System.Drawing.Point(644, 367)
        Me.ChtTen.Name = "ChtTen"
        Me.ChtTen.PropBag = resources.GetString("ChtTen.PropBag")
        Me.ChtTen.Size = New System.Drawing.Size(331, 195)
        Me.ChtTen.TabIndex = 845
        Me.ChtTen.Visible = False
        '
        'ChtEnjin
        '
        Me.ChtEnjin.BackColor = System.Drawing.Color.White
        Me.ChtEnjin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.ChtEnjin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChtEnjin.Location = New System.Drawing.Point(298, 141)
        Me.ChtEnjin.Name = "ChtEnjin"
        Me.ChtEnjin.PropBag = resources.GetString("ChtEnjin.PropBag")
        Me.ChtEnjin.Size = New System.Drawing.Size(206, 191)
        Me.ChtEnjin.TabIndex = 842
        Me.ChtEnjin.TabStop = False
        '
        'ChtGiya
        '
        Me.ChtGiya.BackColor = System.Drawing.Color.White
        Me.ChtGiya.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.ChtGiya.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChtGiya.Location = New System.Drawing.Point(531, 141)
        Me.ChtGiya.Name = "ChtGiya"
        Me.ChtGiya.PropBag = resources.GetString("ChtGiya.PropBag")
        Me.ChtGiya.Size = New System.Drawing.Size(206, 191)
        Me.ChtGiya.TabIndex = 844
        Me.ChtGiya.TabStop = False
        '
        'ChtHyoka2
        '
        Me.ChtHyoka2.BackColor = System.Drawing.Color.White
        Me.ChtHyoka2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!)
        Me.ChtHyoka2.ForeColor = System.Drawing.Color.Black
        Me.ChtHyoka2.Location = New System.Drawing.Point(18, 141)
        Me.ChtHyoka2.Name = "ChtHyoka2"
        Me.ChtHyoka2.PropBag = resources.GetString("ChtHyoka2.PropBag")
        Me.ChtHyoka2.Size = New System.Drawing.Size(250, 357)
        Me.ChtHyoka2.TabIndex = 840
        Me.ChtHyoka2.TabStop = False
        '
        'ChtSokudosa
        '
        Me.ChtSokudosa.BackColor = System.Drawing.Color.White
        Me.ChtSokudosa.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.ChtSokudosa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChtSokudosa.Location = New System.Drawing.Point(510, 347)
        Me.ChtSokudosa.Name = "ChtSokudosa"
        Me.ChtSokudosa.PropBag = resources.GetString("ChtSokudosa.PropBag")
        Me.ChtSokudosa.Size = New System.Drawing.Size(206, 191)
        Me.ChtSokudosa.TabIndex = 843
        Me.ChtSokudosa.TabStop = False
        '
        'ChtSokudo
        '
        Me.ChtSokudo.BackColor = System.Drawing.Color.White
        Me.ChtSokudo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.ChtSokudo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChtSokudo.Location = New System.Drawing.Point(289, 338)
        Me.ChtSokudo.Name = "ChtSokudo"
        Me.ChtSokudo.PropBag = resources.GetString("ChtSokudo.PropBag")
        Me.ChtSokudo.Size = New System.Drawing.Size(206, 191)
        Me.ChtSokudo.TabIndex = 841
        Me.ChtSokudo.TabStop = False
        '
        'ChtSE
        '
        Me.ChtSE.BackColor = System.Drawing.Color.White
        Me.ChtSE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.ChtSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChtSE.Location = New System.Drawing.Point(760, 139)
        Me.ChtSE.Name = "ChtSE"
        Me.ChtSE.PropBag = resources.GetString("ChtSE.PropBag")
        Me.ChtSE.Size = New System.Drawing.Size(240, 193)
        Me.ChtSE.TabIndex = 847
        Me.ChtSE.TabStop = False
        '
        'ChtHyoka1
        '
        Me.ChtHyoka1.BackColor = System.Drawing.Color.White
        Me.ChtHyoka1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.75!)
        Me.ChtHyoka1.ForeColor = System.Drawing.Color.Black
        Me.ChtHyoka1.Location = New System.Drawing.Point(18, 513)
        Me.ChtHyoka1.Name = "ChtHyoka1"
        Me.ChtHyoka1.PropBag = resources.GetString("ChtHyoka1.PropBag")
        Me.ChtHyoka1.Size = New System.Drawing.Size(249, 104)
        Me.ChtHyoka1.TabIndex = 850
        '
        'VSPrinter
        '
        Me.VSPrinter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VSPrinter.Location = New System.Drawing.Point(0, 0)
        Me.VSPrinter.Name = "VSPrinter"
        Me.VSPrinter.OcxState = CType(resources.GetObject("VSPrinter.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VSPrinter.Size = New System.Drawing.Size(1018, 715)
        Me.VSPrinter.TabIndex = 848
        '
        'DigiV00106F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.VSPrinter)
        Me.Controls.Add(Me.ChtSE)
        Me.Controls.Add(Me.ChtTen)
        Me.Controls.Add(Me.ChtEnjin)
        Me.Controls.Add(Me.ChtGiya)
        Me.Controls.Add(Me.ChtHyoka2)
        Me.Controls.Add(Me.ChtSokudosa)
        Me.Controls.Add(Me.ChtSokudo)
        Me.Controls.Add(Me.ChtHyoka1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00106F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "運転日報 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.ChtTen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtEnjin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtGiya, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtHyoka2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtSokudosa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtSokudo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtHyoka1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VSPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
