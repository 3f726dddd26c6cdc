<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cdd = New System.Windows.Forms.DataGridView
        Me.jct = New System.Windows.Forms.DataGridViewImageColumn
        Me.cdt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cdo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cdasin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sl = New System.Windows.Forms.DataGridViewLinkColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Open = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.siz = New System.Windows.Forms.ToolStripDropDownButton
        Me.t256 = New System.Windows.Forms.ToolStripMenuItem
        Me.t128 = New System.Windows.Forms.ToolStripMenuItem
        Me.t64 = New System.Windows.Forms.ToolStripMenuItem
        Me.t32 = New System.Windows.Forms.ToolStripMenuItem
        Me.t16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ntumb = New System.Windows.Forms.ToolStripMenuItem
        Me.nost = New System.Windows.Forms.ToolStripMenuItem
        Me.autocell = New System.Windows.Forms.ToolStripMenuItem
        Me.Reload = New System.Windows.Forms.ToolStripButton
        Me.op = New System.Windows.Forms.OpenFileDialog
        Me.pwtfd = New System.Windows.Forms.Label
        Me.pwt = New System.Windows.Forms.Panel
        Me.rp = New System.Windows.Forms.ProgressBar
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Label1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.LiList = New System.Windows.Forms.TextBox
        CType(Me.cdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.pwt.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cdd
        '
        Me.cdd.AllowUserToAddRows = False
        Me.cdd.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.cdd.ColumnHeadersHeight = 25
        Me.cdd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jct, Me.cdt, Me.cda, Me.cdo, Me.cdasin, Me.EAN, Me.sl})
        Me.cdd.Location = New System.Drawing.Point(0, 25)
        Me.cdd.Margin = New System.Windows.Forms.Padding(25, 0, 0, 25)
        Me.cdd.Name = "cdd"
        Me.cdd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.cdd.RowHeadersVisible = False
        Me.cdd.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.cdd.RowTemplate.Height = 128
        Me.cdd.RowTemplate.ReadOnly = True
        Me.cdd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cdd.Size = New System.Drawing.Size(745, 387)
        Me.cdd.TabIndex = 0
        '
        'jct
        '
        Me.jct.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.jct.HeaderText = ""
        Me.jct.Image = Global.CSVRead.My.Resources.Resources.cd
        Me.jct.MinimumWidth = 16
        Me.jct.Name = "jct"
        Me.jct.ReadOnly = True
        Me.jct.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.jct.Width = 16
        '
        'cdt
        '
        Me.cdt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cdt.DefaultCellStyle = DataGridViewCellStyle1
        Me.cdt.HeaderText = "タイトル"
        Me.cdt.MinimumWidth = 128
        Me.cdt.Name = "cdt"
        Me.cdt.ReadOnly = True
        Me.cdt.Width = 320
        '
        'cda
        '
        Me.cda.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cda.DefaultCellStyle = DataGridViewCellStyle3
        Me.cda.HeaderText = "アーティスト"
        Me.cda.Name = "cda"
        Me.cda.ReadOnly = True
        Me.cda.Width = 192
        '
        'cdo
        '
        Me.cdo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.cdo.DefaultCellStyle = DataGridViewCellStyle5
        Me.cdo.HeaderText = "発売日"
        Me.cdo.MinimumWidth = 8
        Me.cdo.Name = "cdo"
        Me.cdo.ReadOnly = True
        Me.cdo.Width = 90
        '
        'cdasin
        '
        Me.cdasin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(1)
        Me.cdasin.DefaultCellStyle = DataGridViewCellStyle6
        Me.cdasin.HeaderText = "ASIN"
        Me.cdasin.Name = "cdasin"
        Me.cdasin.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'EAN
        '
        Me.EAN.HeaderText = "EAN"
        Me.EAN.Name = "EAN"
        Me.EAN.ReadOnly = True
        '
        'sl
        '
        Me.sl.HeaderText = "楽曲リスト"
        Me.sl.Name = "sl"
        Me.sl.ReadOnly = True
        Me.sl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Open, Me.ToolStripSeparator1, Me.siz, Me.Reload})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(745, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Open
        '
        Me.Open.Image = Global.CSVRead.My.Resources.Resources.cd
        Me.Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(52, 22)
        Me.Open.Text = "開く"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'siz
        '
        Me.siz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.siz.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t256, Me.t128, Me.t64, Me.t32, Me.t16, Me.ToolStripSeparator2, Me.ntumb, Me.nost, Me.autocell})
        Me.siz.Image = Global.CSVRead.My.Resources.Resources.jct
        Me.siz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.siz.Name = "siz"
        Me.siz.Size = New System.Drawing.Size(81, 22)
        Me.siz.Text = "画像サイズ"
        Me.siz.ToolTipText = "読み込み後に設定を有効にするには再読込してください。"
        '
        't256
        '
        Me.t256.Name = "t256"
        Me.t256.Size = New System.Drawing.Size(340, 22)
        Me.t256.Text = "256 x 256 px"
        '
        't128
        '
        Me.t128.Checked = True
        Me.t128.CheckState = System.Windows.Forms.CheckState.Checked
        Me.t128.Name = "t128"
        Me.t128.ShowShortcutKeys = False
        Me.t128.Size = New System.Drawing.Size(340, 22)
        Me.t128.Text = "128 x 128 px"
        '
        't64
        '
        Me.t64.Name = "t64"
        Me.t64.Size = New System.Drawing.Size(340, 22)
        Me.t64.Text = "64 x 64 px"
        '
        't32
        '
        Me.t32.Name = "t32"
        Me.t32.Size = New System.Drawing.Size(340, 22)
        Me.t32.Text = "32 x 32 px"
        '
        't16
        '
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(340, 22)
        Me.t16.Text = "16 x 16 px"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(337, 6)
        '
        'ntumb
        '
        Me.ntumb.Name = "ntumb"
        Me.ntumb.Size = New System.Drawing.Size(340, 22)
        Me.ntumb.Text = "画像を表示しない"
        '
        'nost
        '
        Me.nost.Checked = True
        Me.nost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.nost.Name = "nost"
        Me.nost.Size = New System.Drawing.Size(340, 22)
        Me.nost.Text = "サムネイルサイズより小さい画像は拡大しない"
        '
        'autocell
        '
        Me.autocell.Checked = True
        Me.autocell.CheckState = System.Windows.Forms.CheckState.Checked
        Me.autocell.Name = "autocell"
        Me.autocell.Size = New System.Drawing.Size(340, 22)
        Me.autocell.Text = "ウィンドウ拡大時にセルサイズを画面に合わせる"
        '
        'Reload
        '
        Me.Reload.Enabled = False
        Me.Reload.Image = Global.CSVRead.My.Resources.Resources.reload
        Me.Reload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Reload.Name = "Reload"
        Me.Reload.Size = New System.Drawing.Size(64, 22)
        Me.Reload.Text = "再読込"
        '
        'op
        '
        Me.op.FileName = "取得CD情報.csv"
        Me.op.Filter = "AmazonCD検索システム出力CSV|*.csv"
        '
        'pwtfd
        '
        Me.pwtfd.BackColor = System.Drawing.SystemColors.Control
        Me.pwtfd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pwtfd.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pwtfd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pwtfd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.pwtfd.Location = New System.Drawing.Point(3, 3)
        Me.pwtfd.Name = "pwtfd"
        Me.pwtfd.Size = New System.Drawing.Size(393, 113)
        Me.pwtfd.TabIndex = 3
        Me.pwtfd.Text = "読込中……。"
        Me.pwtfd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pwt
        '
        Me.pwt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pwt.Controls.Add(Me.rp)
        Me.pwt.Controls.Add(Me.pwtfd)
        Me.pwt.Location = New System.Drawing.Point(160, 130)
        Me.pwt.Name = "pwt"
        Me.pwt.Padding = New System.Windows.Forms.Padding(3)
        Me.pwt.Size = New System.Drawing.Size(403, 123)
        Me.pwt.TabIndex = 5
        Me.pwt.Visible = False
        '
        'rp
        '
        Me.rp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rp.Location = New System.Drawing.Point(3, 93)
        Me.rp.Name = "rp"
        Me.rp.Size = New System.Drawing.Size(393, 23)
        Me.rp.Step = 1
        Me.rp.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.rp.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label1})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 409)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(745, 23)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label1
        '
        Me.Label1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Label1.Name = "Label1"
        Me.Label1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Label1.Size = New System.Drawing.Size(55, 18)
        Me.Label1.Text = "Ready..."
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = Global.CSVRead.My.Resources.Resources.cd
        Me.DataGridViewImageColumn1.MinimumWidth = 10
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'LiList
        '
        Me.LiList.Location = New System.Drawing.Point(231, 100)
        Me.LiList.MaxLength = 65536
        Me.LiList.Multiline = True
        Me.LiList.Name = "LiList"
        Me.LiList.Size = New System.Drawing.Size(100, 19)
        Me.LiList.TabIndex = 7
        Me.LiList.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 432)
        Me.Controls.Add(Me.LiList)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pwt)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cdd)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "AmazonCD検索システム－CSV読み込みソフト"
        CType(Me.cdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pwt.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cdd As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents op As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Open As System.Windows.Forms.ToolStripButton
    Friend WithEvents pwtfd As System.Windows.Forms.Label
    Friend WithEvents pwt As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rp As System.Windows.Forms.ProgressBar
    Friend WithEvents siz As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents t128 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t64 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t256 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Reload As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ntumb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents autocell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiList As System.Windows.Forms.TextBox
    Friend WithEvents jct As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cdt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cdo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cdasin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sl As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents nost As System.Windows.Forms.ToolStripMenuItem
End Class
