<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgToDoAlerm
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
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
        Me.Mod0day = New System.Windows.Forms.NumericUpDown
        Me.Mod1day = New System.Windows.Forms.NumericUpDown
        Me.Mod2day = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.NoticeBefore = New System.Windows.Forms.NumericUpDown
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Mod0day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mod1day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mod2day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoticeBefore, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(141, 130)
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
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Mod0day
        '
        Me.Mod0day.Location = New System.Drawing.Point(103, 44)
        Me.Mod0day.Name = "Mod0day"
        Me.Mod0day.Size = New System.Drawing.Size(45, 19)
        Me.Mod0day.TabIndex = 2
        Me.Mod0day.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mod1day
        '
        Me.Mod1day.Location = New System.Drawing.Point(103, 69)
        Me.Mod1day.Name = "Mod1day"
        Me.Mod1day.Size = New System.Drawing.Size(45, 19)
        Me.Mod1day.TabIndex = 3
        Me.Mod1day.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mod2day
        '
        Me.Mod2day.Location = New System.Drawing.Point(103, 94)
        Me.Mod2day.Name = "Mod2day"
        Me.Mod2day.Size = New System.Drawing.Size(45, 19)
        Me.Mod2day.TabIndex = 4
        Me.Mod2day.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "きょうの予定を"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "あしたの予定を"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "あさっての予定を"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(154, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "分 おきに表示する。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(154, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "分 おきに表示する。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(154, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "分 おきに表示する。"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = ""
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(154, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "分前から表示する。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "近い予定を"
        '
        'NoticeBefore
        '
        Me.NoticeBefore.AccessibleDescription = "予告の表示をするかどうかを設定します。０を指定すると予告なしとなります。"
        Me.NoticeBefore.Location = New System.Drawing.Point(103, 7)
        Me.NoticeBefore.Name = "NoticeBefore"
        Me.NoticeBefore.Size = New System.Drawing.Size(45, 19)
        Me.NoticeBefore.TabIndex = 1
        Me.NoticeBefore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dlgToDoAlerm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(299, 168)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NoticeBefore)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Mod2day)
        Me.Controls.Add(Me.Mod1day)
        Me.Controls.Add(Me.Mod0day)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgToDoAlerm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgToDoAlerm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Mod0day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mod1day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mod2day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoticeBefore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Mod0day As System.Windows.Forms.NumericUpDown
    Friend WithEvents Mod1day As System.Windows.Forms.NumericUpDown
    Friend WithEvents Mod2day As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NoticeBefore As System.Windows.Forms.NumericUpDown
End Class
