<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgToDoDetail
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtToDo = New System.Windows.Forms.TextBox()
        Me.txtRun = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnOpenRun = New System.Windows.Forms.Button()
        Me.btnSelectFile = New System.Windows.Forms.Button()
        Me.chkAlermSound = New System.Windows.Forms.CheckBox()
        Me.lblAlermSound = New System.Windows.Forms.Label()
        Me.TestNow = New System.Windows.Forms.Button()
        Me.lblIndex = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(238, 87)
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
        'txtToDo
        '
        Me.txtToDo.Location = New System.Drawing.Point(16, 5)
        Me.txtToDo.Name = "txtToDo"
        Me.txtToDo.Size = New System.Drawing.Size(362, 19)
        Me.txtToDo.TabIndex = 1
        '
        'txtRun
        '
        Me.txtRun.Location = New System.Drawing.Point(50, 57)
        Me.txtRun.Name = "txtRun"
        Me.txtRun.Size = New System.Drawing.Size(311, 19)
        Me.txtRun.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "実行"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnOpenRun
        '
        Me.btnOpenRun.Location = New System.Drawing.Point(359, 55)
        Me.btnOpenRun.Name = "btnOpenRun"
        Me.btnOpenRun.Size = New System.Drawing.Size(20, 23)
        Me.btnOpenRun.TabIndex = 9
        Me.btnOpenRun.Text = "..."
        Me.btnOpenRun.UseVisualStyleBackColor = True
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Location = New System.Drawing.Point(107, 30)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(19, 21)
        Me.btnSelectFile.TabIndex = 14
        Me.btnSelectFile.Text = "..."
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'chkAlermSound
        '
        Me.chkAlermSound.AllowDrop = True
        Me.chkAlermSound.AutoSize = True
        Me.chkAlermSound.Location = New System.Drawing.Point(16, 30)
        Me.chkAlermSound.Name = "chkAlermSound"
        Me.chkAlermSound.Size = New System.Drawing.Size(85, 16)
        Me.chkAlermSound.TabIndex = 12
        Me.chkAlermSound.Text = "音で知らせる"
        Me.chkAlermSound.UseVisualStyleBackColor = True
        '
        'lblAlermSound
        '
        Me.lblAlermSound.AutoSize = True
        Me.lblAlermSound.Location = New System.Drawing.Point(132, 39)
        Me.lblAlermSound.Name = "lblAlermSound"
        Me.lblAlermSound.Size = New System.Drawing.Size(79, 12)
        Me.lblAlermSound.TabIndex = 15
        Me.lblAlermSound.Text = "サウンドフルパス"
        '
        'TestNow
        '
        Me.TestNow.AutoSize = True
        Me.TestNow.Location = New System.Drawing.Point(16, 89)
        Me.TestNow.Name = "TestNow"
        Me.TestNow.Size = New System.Drawing.Size(67, 22)
        Me.TestNow.TabIndex = 16
        Me.TestNow.Text = "ためす"
        Me.TestNow.UseVisualStyleBackColor = True
        '
        'lblIndex
        '
        Me.lblIndex.AutoSize = True
        Me.lblIndex.Location = New System.Drawing.Point(2, 7)
        Me.lblIndex.Name = "lblIndex"
        Me.lblIndex.Size = New System.Drawing.Size(0, 12)
        Me.lblIndex.TabIndex = 17
        '
        'dlgToDoDetail
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(396, 125)
        Me.Controls.Add(Me.lblIndex)
        Me.Controls.Add(Me.TestNow)
        Me.Controls.Add(Me.lblAlermSound)
        Me.Controls.Add(Me.btnSelectFile)
        Me.Controls.Add(Me.chkAlermSound)
        Me.Controls.Add(Me.btnOpenRun)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRun)
        Me.Controls.Add(Me.txtToDo)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgToDoDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "おしらせ"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtToDo As System.Windows.Forms.TextBox
    Friend WithEvents txtRun As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOpenRun As System.Windows.Forms.Button
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents chkAlermSound As System.Windows.Forms.CheckBox
    Friend WithEvents lblAlermSound As System.Windows.Forms.Label
    Friend WithEvents TestNow As System.Windows.Forms.Button
    Friend WithEvents lblIndex As System.Windows.Forms.Label

End Class
