<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetDateTime
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetDateTime))
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkMakeDateTime = New System.Windows.Forms.CheckBox()
        Me.chkEditDateTime = New System.Windows.Forms.CheckBox()
        Me.chkAccessDateTime = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了QToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.処理SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.実行EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.目次CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.cmdActive = New System.Windows.Forms.Button()
        Me.cmdPassive = New System.Windows.Forms.Button()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.cmdDay = New System.Windows.Forms.Button()
        Me.cmdHour = New System.Windows.Forms.Button()
        Me.cmdMinute = New System.Windows.Forms.Button()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.DriveListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.DirListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTime
        '
        Me.txtTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTime.Location = New System.Drawing.Point(431, 474)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(41, 21)
        Me.txtTime.TabIndex = 9
        Me.txtTime.Text = "00:00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(245, 478)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "指定日時"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(245, 455)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "更新対象"
        '
        'chkMakeDateTime
        '
        Me.chkMakeDateTime.AutoSize = True
        Me.chkMakeDateTime.Checked = True
        Me.chkMakeDateTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMakeDateTime.Location = New System.Drawing.Point(308, 454)
        Me.chkMakeDateTime.Name = "chkMakeDateTime"
        Me.chkMakeDateTime.Size = New System.Drawing.Size(72, 16)
        Me.chkMakeDateTime.TabIndex = 5
        Me.chkMakeDateTime.Text = "作成日時"
        Me.chkMakeDateTime.UseVisualStyleBackColor = True
        '
        'chkEditDateTime
        '
        Me.chkEditDateTime.AutoSize = True
        Me.chkEditDateTime.Checked = True
        Me.chkEditDateTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEditDateTime.Location = New System.Drawing.Point(386, 454)
        Me.chkEditDateTime.Name = "chkEditDateTime"
        Me.chkEditDateTime.Size = New System.Drawing.Size(72, 16)
        Me.chkEditDateTime.TabIndex = 6
        Me.chkEditDateTime.Text = "更新日時"
        Me.chkEditDateTime.UseVisualStyleBackColor = True
        '
        'chkAccessDateTime
        '
        Me.chkAccessDateTime.AutoSize = True
        Me.chkAccessDateTime.Checked = True
        Me.chkAccessDateTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAccessDateTime.Location = New System.Drawing.Point(464, 454)
        Me.chkAccessDateTime.Name = "chkAccessDateTime"
        Me.chkAccessDateTime.Size = New System.Drawing.Size(84, 16)
        Me.chkAccessDateTime.TabIndex = 7
        Me.chkAccessDateTime.Text = "アクセス日時"
        Me.chkAccessDateTime.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.処理SToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(823, 26)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了QToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '終了QToolStripMenuItem
        '
        Me.終了QToolStripMenuItem.Name = "終了QToolStripMenuItem"
        Me.終了QToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.終了QToolStripMenuItem.Text = "終了(&Q)"
        '
        '処理SToolStripMenuItem
        '
        Me.処理SToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.実行EToolStripMenuItem})
        Me.処理SToolStripMenuItem.Name = "処理SToolStripMenuItem"
        Me.処理SToolStripMenuItem.Size = New System.Drawing.Size(62, 22)
        Me.処理SToolStripMenuItem.Text = "処理(&S)"
        '
        '実行EToolStripMenuItem
        '
        Me.実行EToolStripMenuItem.Name = "実行EToolStripMenuItem"
        Me.実行EToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.実行EToolStripMenuItem.Text = "実行(&E)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.目次CToolStripMenuItem, Me.ToolStripMenuItem2, Me.バージョン情報AToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '目次CToolStripMenuItem
        '
        Me.目次CToolStripMenuItem.Name = "目次CToolStripMenuItem"
        Me.目次CToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.目次CToolStripMenuItem.Text = "目次(&C)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(175, 6)
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(245, 39)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(565, 409)
        Me.CheckedListBox1.TabIndex = 2
        '
        'cmdActive
        '
        Me.cmdActive.Location = New System.Drawing.Point(686, 452)
        Me.cmdActive.Name = "cmdActive"
        Me.cmdActive.Size = New System.Drawing.Size(59, 23)
        Me.cmdActive.TabIndex = 3
        Me.cmdActive.Text = "全選択"
        Me.cmdActive.UseVisualStyleBackColor = True
        '
        'cmdPassive
        '
        Me.cmdPassive.Location = New System.Drawing.Point(751, 452)
        Me.cmdPassive.Name = "cmdPassive"
        Me.cmdPassive.Size = New System.Drawing.Size(59, 23)
        Me.cmdPassive.TabIndex = 4
        Me.cmdPassive.Text = "全解除"
        Me.cmdPassive.UseVisualStyleBackColor = True
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Location = New System.Drawing.Point(586, 473)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(45, 23)
        Me.cmdSubmit.TabIndex = 13
        Me.cmdSubmit.Text = "実行"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'cmdDay
        '
        Me.cmdDay.Location = New System.Drawing.Point(478, 473)
        Me.cmdDay.Name = "cmdDay"
        Me.cmdDay.Size = New System.Drawing.Size(30, 23)
        Me.cmdDay.TabIndex = 10
        Me.cmdDay.Text = "日"
        Me.cmdDay.UseVisualStyleBackColor = True
        '
        'cmdHour
        '
        Me.cmdHour.Location = New System.Drawing.Point(514, 473)
        Me.cmdHour.Name = "cmdHour"
        Me.cmdHour.Size = New System.Drawing.Size(30, 23)
        Me.cmdHour.TabIndex = 11
        Me.cmdHour.Text = "時"
        Me.cmdHour.UseVisualStyleBackColor = True
        '
        'cmdMinute
        '
        Me.cmdMinute.Location = New System.Drawing.Point(550, 473)
        Me.cmdMinute.Name = "cmdMinute"
        Me.cmdMinute.Size = New System.Drawing.Size(30, 23)
        Me.cmdMinute.TabIndex = 12
        Me.cmdMinute.Text = "分"
        Me.cmdMinute.UseVisualStyleBackColor = True
        '
        'dtpDate
        '
        Me.dtpDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtpDate.Location = New System.Drawing.Point(308, 474)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(117, 20)
        Me.dtpDate.TabIndex = 8
        '
        'DriveListBox1
        '
        Me.DriveListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DriveListBox1.FormattingEnabled = True
        Me.DriveListBox1.Location = New System.Drawing.Point(12, 39)
        Me.DriveListBox1.Name = "DriveListBox1"
        Me.DriveListBox1.Size = New System.Drawing.Size(227, 21)
        Me.DriveListBox1.TabIndex = 0
        '
        'DirListBox1
        '
        Me.DirListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DirListBox1.FormattingEnabled = True
        Me.DirListBox1.IntegralHeight = False
        Me.DirListBox1.Location = New System.Drawing.Point(12, 65)
        Me.DirListBox1.Name = "DirListBox1"
        Me.DirListBox1.Size = New System.Drawing.Size(227, 429)
        Me.DirListBox1.TabIndex = 1
        '
        'frmSetDateTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(823, 506)
        Me.Controls.Add(Me.DirListBox1)
        Me.Controls.Add(Me.DriveListBox1)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.cmdMinute)
        Me.Controls.Add(Me.cmdHour)
        Me.Controls.Add(Me.cmdDay)
        Me.Controls.Add(Me.cmdSubmit)
        Me.Controls.Add(Me.cmdPassive)
        Me.Controls.Add(Me.cmdActive)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.chkEditDateTime)
        Me.Controls.Add(Me.chkMakeDateTime)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.chkAccessDateTime)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmSetDateTime"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkMakeDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkEditDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccessDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了QToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 処理SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 実行EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 目次CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdActive As System.Windows.Forms.Button
    Friend WithEvents cmdPassive As System.Windows.Forms.Button
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents cmdDay As System.Windows.Forms.Button
    Friend WithEvents cmdHour As System.Windows.Forms.Button
    Friend WithEvents cmdMinute As System.Windows.Forms.Button
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DriveListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents DirListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox

End Class
