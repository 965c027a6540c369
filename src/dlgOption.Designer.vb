<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOption
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnRegist = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.LockNow = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.LockMinutes = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LockPeriod = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.BackEnable = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.WhenTimeOut = New System.Windows.Forms.ComboBox
        Me.Postfix = New System.Windows.Forms.TextBox
        Me.Prefix = New System.Windows.Forms.TextBox
        Me.LockMsg = New System.Windows.Forms.TextBox
        Me.LockRemain = New System.Windows.Forms.NumericUpDown
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.lblAlermSound = New System.Windows.Forms.Label
        Me.chkAlermSound = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.LockMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.LockPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.LockRemain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.48276!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.51724!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnRegist, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 356)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(285, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnRegist
        '
        Me.btnRegist.Location = New System.Drawing.Point(3, 3)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(67, 21)
        Me.btnRegist.TabIndex = 19
        Me.btnRegist.Text = "ユーザ登録"
        Me.btnRegist.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(214, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(64, 21)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(140, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(64, 21)
        Me.OK_Button.TabIndex = 11
        Me.OK_Button.Text = "OK"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(75, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "分で"
        '
        'LockNow
        '
        Me.LockNow.AutoSize = True
        Me.LockNow.Location = New System.Drawing.Point(13, 131)
        Me.LockNow.Name = "LockNow"
        Me.LockNow.Size = New System.Drawing.Size(67, 22)
        Me.LockNow.TabIndex = 5
        Me.LockNow.Text = "いますぐ"
        Me.LockNow.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(233, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 21)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "詳細設定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(86, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "分間、表示する。"
        '
        'LockMinutes
        '
        Me.LockMinutes.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.LockMinutes.Location = New System.Drawing.Point(27, 46)
        Me.LockMinutes.Name = "LockMinutes"
        Me.LockMinutes.Size = New System.Drawing.Size(56, 19)
        Me.LockMinutes.TabIndex = 8
        Me.LockMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LockMinutes.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LockPeriod)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BackEnable)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.LockMinutes)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 174)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 101)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "休憩お知らせ画面"
        '
        'LockPeriod
        '
        Me.LockPeriod.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.LockPeriod.Location = New System.Drawing.Point(27, 18)
        Me.LockPeriod.Name = "LockPeriod"
        Me.LockPeriod.Size = New System.Drawing.Size(56, 19)
        Me.LockPeriod.TabIndex = 7
        Me.LockPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LockPeriod.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(86, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 12)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "分経過で"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 12)
        Me.Label4.TabIndex = 17
        '
        'BackEnable
        '
        Me.BackEnable.AutoSize = True
        Me.BackEnable.Location = New System.Drawing.Point(27, 71)
        Me.BackEnable.Name = "BackEnable"
        Me.BackEnable.Size = New System.Drawing.Size(132, 16)
        Me.BackEnable.TabIndex = 9
        Me.BackEnable.Text = "[ もどる ] を有効にする"
        Me.BackEnable.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WhenTimeOut)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 281)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 62)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "休憩おしらせ画面が終わるとき"
        '
        'WhenTimeOut
        '
        Me.WhenTimeOut.FormattingEnabled = True
        Me.WhenTimeOut.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.WhenTimeOut.Items.AddRange(New Object() {"なにもしない", "もどる", "ロック", "ログオフ", "シャットダウン", "再起動"})
        Me.WhenTimeOut.Location = New System.Drawing.Point(18, 27)
        Me.WhenTimeOut.Name = "WhenTimeOut"
        Me.WhenTimeOut.Size = New System.Drawing.Size(252, 20)
        Me.WhenTimeOut.TabIndex = 10
        '
        'Postfix
        '
        Me.Postfix.Location = New System.Drawing.Point(13, 82)
        Me.Postfix.Name = "Postfix"
        Me.Postfix.ReadOnly = True
        Me.Postfix.Size = New System.Drawing.Size(100, 19)
        Me.Postfix.TabIndex = 4
        Me.Postfix.Text = "ですよ。"
        '
        'Prefix
        '
        Me.Prefix.Location = New System.Drawing.Point(13, 5)
        Me.Prefix.Name = "Prefix"
        Me.Prefix.ReadOnly = True
        Me.Prefix.Size = New System.Drawing.Size(100, 19)
        Me.Prefix.TabIndex = 1
        Me.Prefix.Text = "あと"
        '
        'LockMsg
        '
        Me.LockMsg.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.LockMsg.Location = New System.Drawing.Point(13, 55)
        Me.LockMsg.Multiline = True
        Me.LockMsg.Name = "LockMsg"
        Me.LockMsg.Size = New System.Drawing.Size(284, 21)
        Me.LockMsg.TabIndex = 3
        '
        'LockRemain
        '
        Me.LockRemain.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.LockRemain.Location = New System.Drawing.Point(13, 30)
        Me.LockRemain.Name = "LockRemain"
        Me.LockRemain.Size = New System.Drawing.Size(56, 19)
        Me.LockRemain.TabIndex = 2
        Me.LockRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LockRemain.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Location = New System.Drawing.Point(104, 107)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(19, 21)
        Me.btnSelectFile.TabIndex = 21
        Me.btnSelectFile.Text = "..."
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'lblAlermSound
        '
        Me.lblAlermSound.AutoSize = True
        Me.lblAlermSound.Location = New System.Drawing.Point(99, 131)
        Me.lblAlermSound.Name = "lblAlermSound"
        Me.lblAlermSound.Size = New System.Drawing.Size(79, 12)
        Me.lblAlermSound.TabIndex = 20
        Me.lblAlermSound.Text = "サウンドフルパス"
        '
        'chkAlermSound
        '
        Me.chkAlermSound.AllowDrop = True
        Me.chkAlermSound.AutoSize = True
        Me.chkAlermSound.Location = New System.Drawing.Point(13, 107)
        Me.chkAlermSound.Name = "chkAlermSound"
        Me.chkAlermSound.Size = New System.Drawing.Size(85, 16)
        Me.chkAlermSound.TabIndex = 19
        Me.chkAlermSound.Text = "音で知らせる"
        Me.chkAlermSound.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'dlgOption
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(314, 395)
        Me.Controls.Add(Me.btnSelectFile)
        Me.Controls.Add(Me.lblAlermSound)
        Me.Controls.Add(Me.chkAlermSound)
        Me.Controls.Add(Me.Postfix)
        Me.Controls.Add(Me.Prefix)
        Me.Controls.Add(Me.LockMsg)
        Me.Controls.Add(Me.LockRemain)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LockNow)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "きゅうけい設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.LockMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.LockPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.LockRemain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LockNow As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LockMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BackEnable As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents WhenTimeOut As System.Windows.Forms.ComboBox
    Friend WithEvents LockPeriod As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Postfix As System.Windows.Forms.TextBox
    Friend WithEvents Prefix As System.Windows.Forms.TextBox
    Friend WithEvents LockMsg As System.Windows.Forms.TextBox
    Friend WithEvents LockRemain As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents lblAlermSound As System.Windows.Forms.Label
    Friend WithEvents chkAlermSound As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
