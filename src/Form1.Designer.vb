<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.btnGetIP = New System.Windows.Forms.Button()
        Me.lblShow = New System.Windows.Forms.Label()
        Me.bwPing = New System.ComponentModel.BackgroundWorker()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lklHome = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'txtUrl
        '
        Me.txtUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUrl.BackColor = System.Drawing.Color.Black
        Me.txtUrl.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtUrl.ForeColor = System.Drawing.Color.White
        Me.txtUrl.Location = New System.Drawing.Point(12, 12)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(189, 26)
        Me.txtUrl.TabIndex = 0
        '
        'btnGetIP
        '
        Me.btnGetIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetIP.BackColor = System.Drawing.Color.Black
        Me.btnGetIP.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnGetIP.ForeColor = System.Drawing.Color.White
        Me.btnGetIP.Location = New System.Drawing.Point(207, 10)
        Me.btnGetIP.Name = "btnGetIP"
        Me.btnGetIP.Size = New System.Drawing.Size(75, 28)
        Me.btnGetIP.TabIndex = 1
        Me.btnGetIP.Text = "开始"
        Me.btnGetIP.UseVisualStyleBackColor = False
        '
        'lblShow
        '
        Me.lblShow.AutoSize = True
        Me.lblShow.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblShow.ForeColor = System.Drawing.Color.White
        Me.lblShow.Location = New System.Drawing.Point(12, 52)
        Me.lblShow.Name = "lblShow"
        Me.lblShow.Size = New System.Drawing.Size(0, 20)
        Me.lblShow.TabIndex = 2
        '
        'bwPing
        '
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.BackColor = System.Drawing.Color.Black
        Me.btnClear.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(288, 11)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 28)
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "清空"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'lklHome
        '
        Me.lklHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lklHome.AutoSize = True
        Me.lklHome.LinkColor = System.Drawing.Color.White
        Me.lklHome.Location = New System.Drawing.Point(277, 72)
        Me.lklHome.Name = "lklHome"
        Me.lklHome.Size = New System.Drawing.Size(95, 12)
        Me.lklHome.TabIndex = 4
        Me.lklHome.TabStop = True
        Me.lklHome.Text = "Made by quateDex"
        '
        'Form1
        '
        Me.AcceptButton = Me.btnGetIP
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(371, 84)
        Me.Controls.Add(Me.lklHome)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lblShow)
        Me.Controls.Add(Me.btnGetIP)
        Me.Controls.Add(Me.txtUrl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(377, 108)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visual Ping 1.1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents btnGetIP As System.Windows.Forms.Button
    Friend WithEvents lblShow As System.Windows.Forms.Label
    Friend WithEvents bwPing As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lklHome As System.Windows.Forms.LinkLabel

End Class
