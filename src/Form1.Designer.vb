<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblAlert = New System.Windows.Forms.Label
        Me.btnLogoff = New System.Windows.Forms.Button
        Me.btnShutdown = New System.Windows.Forms.Button
        Me.btnLittleMore = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnLock = New System.Windows.Forms.Button
        Me.Zzz = New System.Windows.Forms.Button
        Me.btnSetAlerm = New System.Windows.Forms.Button
        Me.btnPlusMinus = New System.Windows.Forms.Button
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.btnReboot = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'lblAlert
        '
        Me.lblAlert.AutoSize = True
        Me.lblAlert.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblAlert.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAlert.Location = New System.Drawing.Point(232, 157)
        Me.lblAlert.Name = "lblAlert"
        Me.lblAlert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlert.Size = New System.Drawing.Size(110, 21)
        Me.lblAlert.TabIndex = 0
        Me.lblAlert.Text = "そういえば..."
        Me.lblAlert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLogoff
        '
        Me.btnLogoff.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLogoff.Location = New System.Drawing.Point(501, 333)
        Me.btnLogoff.Name = "btnLogoff"
        Me.btnLogoff.Size = New System.Drawing.Size(75, 23)
        Me.btnLogoff.TabIndex = 6
        Me.btnLogoff.Text = "ログオフ"
        Me.btnLogoff.UseVisualStyleBackColor = False
        '
        'btnShutdown
        '
        Me.btnShutdown.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnShutdown.Location = New System.Drawing.Point(420, 362)
        Me.btnShutdown.Name = "btnShutdown"
        Me.btnShutdown.Size = New System.Drawing.Size(75, 23)
        Me.btnShutdown.TabIndex = 7
        Me.btnShutdown.Text = "シャットダウン"
        Me.btnShutdown.UseVisualStyleBackColor = False
        '
        'btnLittleMore
        '
        Me.btnLittleMore.AutoSize = True
        Me.btnLittleMore.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLittleMore.Location = New System.Drawing.Point(317, 202)
        Me.btnLittleMore.Name = "btnLittleMore"
        Me.btnLittleMore.Size = New System.Drawing.Size(75, 23)
        Me.btnLittleMore.TabIndex = 4
        Me.btnLittleMore.Text = "もどる"
        Me.btnLittleMore.UseVisualStyleBackColor = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Timer2
        '
        '
        'btnLock
        '
        Me.btnLock.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLock.Location = New System.Drawing.Point(420, 333)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(75, 23)
        Me.btnLock.TabIndex = 5
        Me.btnLock.Text = "画面をロック"
        Me.btnLock.UseVisualStyleBackColor = False
        '
        'Zzz
        '
        Me.Zzz.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Zzz.BackgroundImage = My.Resources.Resources.zzz
        Me.Zzz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Zzz.Location = New System.Drawing.Point(420, 157)
        Me.Zzz.Name = "Zzz"
        Me.Zzz.Size = New System.Drawing.Size(24, 24)
        Me.Zzz.TabIndex = 3
        Me.Zzz.UseVisualStyleBackColor = False
        '
        'btnSetAlerm
        '
        Me.btnSetAlerm.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSetAlerm.BackgroundImage = My.Resources.Resources.alerm
        Me.btnSetAlerm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetAlerm.Location = New System.Drawing.Point(359, 157)
        Me.btnSetAlerm.Name = "btnSetAlerm"
        Me.btnSetAlerm.Size = New System.Drawing.Size(24, 24)
        Me.btnSetAlerm.TabIndex = 1
        Me.btnSetAlerm.UseVisualStyleBackColor = False
        '
        'btnPlusMinus
        '
        Me.btnPlusMinus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPlusMinus.BackgroundImage = My.Resources.Resources.PlusMinus
        Me.btnPlusMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlusMinus.Location = New System.Drawing.Point(389, 157)
        Me.btnPlusMinus.Name = "btnPlusMinus"
        Me.btnPlusMinus.Size = New System.Drawing.Size(24, 24)
        Me.btnPlusMinus.TabIndex = 2
        Me.btnPlusMinus.UseVisualStyleBackColor = False
        '
        'Timer3
        '
        '
        'btnReboot
        '
        Me.btnReboot.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReboot.Location = New System.Drawing.Point(501, 362)
        Me.btnReboot.Name = "btnReboot"
        Me.btnReboot.Size = New System.Drawing.Size(75, 23)
        Me.btnReboot.TabIndex = 8
        Me.btnReboot.Text = "再起動"
        Me.btnReboot.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.ClientSize = New System.Drawing.Size(634, 451)
        Me.Controls.Add(Me.btnReboot)
        Me.Controls.Add(Me.Zzz)
        Me.Controls.Add(Me.btnSetAlerm)
        Me.Controls.Add(Me.btnLock)
        Me.Controls.Add(Me.btnPlusMinus)
        Me.Controls.Add(Me.btnLittleMore)
        Me.Controls.Add(Me.btnShutdown)
        Me.Controls.Add(Me.btnLogoff)
        Me.Controls.Add(Me.lblAlert)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "そろキュー"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblAlert As System.Windows.Forms.Label
    Friend WithEvents btnLogoff As System.Windows.Forms.Button
    Friend WithEvents btnShutdown As System.Windows.Forms.Button
    Friend WithEvents btnLittleMore As System.Windows.Forms.Button
    Friend WithEvents btnPlusMinus As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents btnLock As System.Windows.Forms.Button
    Friend WithEvents btnSetAlerm As System.Windows.Forms.Button
    Friend WithEvents Zzz As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents btnReboot As System.Windows.Forms.Button

End Class
