<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAlert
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
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.txtAlert = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudRemain = New System.Windows.Forms.NumericUpDown
        Me.Prefix = New System.Windows.Forms.TextBox
        Me.Postfix = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.chkAlermSound = New System.Windows.Forms.CheckBox
        Me.lblAlermSound = New System.Windows.Forms.Label
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.TestNow = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudRemain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(156, 135)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "キャンセル"
        '
        'txtAlert
        '
        Me.txtAlert.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAlert.Location = New System.Drawing.Point(14, 52)
        Me.txtAlert.Multiline = True
        Me.txtAlert.Name = "txtAlert"
        Me.txtAlert.Size = New System.Drawing.Size(284, 21)
        Me.txtAlert.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(76, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "分で"
        '
        'nudRemain
        '
        Me.nudRemain.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.nudRemain.Location = New System.Drawing.Point(14, 27)
        Me.nudRemain.Name = "nudRemain"
        Me.nudRemain.Size = New System.Drawing.Size(56, 19)
        Me.nudRemain.TabIndex = 2
        Me.nudRemain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRemain.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Prefix
        '
        Me.Prefix.Location = New System.Drawing.Point(14, 2)
        Me.Prefix.Name = "Prefix"
        Me.Prefix.ReadOnly = True
        Me.Prefix.Size = New System.Drawing.Size(100, 19)
        Me.Prefix.TabIndex = 1
        Me.Prefix.Text = "あと"
        '
        'Postfix
        '
        Me.Postfix.Location = New System.Drawing.Point(14, 79)
        Me.Postfix.Name = "Postfix"
        Me.Postfix.ReadOnly = True
        Me.Postfix.Size = New System.Drawing.Size(100, 19)
        Me.Postfix.TabIndex = 4
        Me.Postfix.Text = "ですよ。"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'chkAlermSound
        '
        Me.chkAlermSound.AllowDrop = True
        Me.chkAlermSound.AutoSize = True
        Me.chkAlermSound.Location = New System.Drawing.Point(14, 104)
        Me.chkAlermSound.Name = "chkAlermSound"
        Me.chkAlermSound.Size = New System.Drawing.Size(85, 16)
        Me.chkAlermSound.TabIndex = 5
        Me.chkAlermSound.Text = "音で知らせる"
        Me.chkAlermSound.UseVisualStyleBackColor = True
        '
        'lblAlermSound
        '
        Me.lblAlermSound.AutoSize = True
        Me.lblAlermSound.Location = New System.Drawing.Point(14, 124)
        Me.lblAlermSound.Name = "lblAlermSound"
        Me.lblAlermSound.Size = New System.Drawing.Size(79, 12)
        Me.lblAlermSound.TabIndex = 10
        Me.lblAlermSound.Text = "サウンドフルパス"
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Location = New System.Drawing.Point(105, 104)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(19, 21)
        Me.btnSelectFile.TabIndex = 11
        Me.btnSelectFile.Text = "..."
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'TestNow
        '
        Me.TestNow.AutoSize = True
        Me.TestNow.Location = New System.Drawing.Point(13, 131)
        Me.TestNow.Name = "TestNow"
        Me.TestNow.Size = New System.Drawing.Size(67, 22)
        Me.TestNow.TabIndex = 17
        Me.TestNow.Text = "ためす"
        Me.TestNow.UseVisualStyleBackColor = True
        '
        'dlgAlert
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(314, 173)
        Me.Controls.Add(Me.TestNow)
        Me.Controls.Add(Me.btnSelectFile)
        Me.Controls.Add(Me.lblAlermSound)
        Me.Controls.Add(Me.chkAlermSound)
        Me.Controls.Add(Me.Postfix)
        Me.Controls.Add(Me.Prefix)
        Me.Controls.Add(Me.txtAlert)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudRemain)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAlert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "たちまちアラーム設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nudRemain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtAlert As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudRemain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Prefix As System.Windows.Forms.TextBox
    Friend WithEvents Postfix As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkAlermSound As System.Windows.Forms.CheckBox
    Friend WithEvents lblAlermSound As System.Windows.Forms.Label
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents TestNow As System.Windows.Forms.Button

End Class
