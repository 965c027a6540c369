<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgToDoList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colEnable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRepeat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colMonth = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colDay = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colWeekday = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colHour = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colMinutes = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colToDo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnDetail = New System.Windows.Forms.Button()
        Me.btnAlerm = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(436, 290)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 5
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEnable, Me.colRepeat, Me.colMonth, Me.colDay, Me.colWeekday, Me.colHour, Me.colMinutes, Me.colToDo})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(570, 270)
        Me.DataGridView1.TabIndex = 0
        '
        'colEnable
        '
        Me.colEnable.HeaderText = "有効"
        Me.colEnable.Name = "colEnable"
        Me.colEnable.Width = 40
        '
        'colRepeat
        '
        Me.colRepeat.HeaderText = "繰返し"
        Me.colRepeat.Name = "colRepeat"
        Me.colRepeat.Width = 50
        '
        'colMonth
        '
        Me.colMonth.HeaderText = "月"
        Me.colMonth.Name = "colMonth"
        Me.colMonth.Width = 45
        '
        'colDay
        '
        Me.colDay.HeaderText = "日"
        Me.colDay.Name = "colDay"
        Me.colDay.Width = 45
        '
        'colWeekday
        '
        Me.colWeekday.HeaderText = "曜"
        Me.colWeekday.Name = "colWeekday"
        Me.colWeekday.Width = 45
        '
        'colHour
        '
        Me.colHour.HeaderText = "時"
        Me.colHour.Name = "colHour"
        Me.colHour.Width = 45
        '
        'colMinutes
        '
        Me.colMinutes.HeaderText = "分"
        Me.colMinutes.Name = "colMinutes"
        Me.colMinutes.Width = 45
        '
        'colToDo
        '
        Me.colToDo.HeaderText = "おしらせ"
        Me.colToDo.Name = "colToDo"
        Me.colToDo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(12, 293)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 21)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "追加"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(93, 293)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 21)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnDetail
        '
        Me.btnDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDetail.Location = New System.Drawing.Point(174, 293)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.Size = New System.Drawing.Size(75, 21)
        Me.btnDetail.TabIndex = 3
        Me.btnDetail.Text = "詳細..."
        Me.btnDetail.UseVisualStyleBackColor = True
        '
        'btnAlerm
        '
        Me.btnAlerm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlerm.Location = New System.Drawing.Point(255, 293)
        Me.btnAlerm.Name = "btnAlerm"
        Me.btnAlerm.Size = New System.Drawing.Size(75, 21)
        Me.btnAlerm.TabIndex = 4
        Me.btnAlerm.Text = "通知..."
        Me.btnAlerm.UseVisualStyleBackColor = True
        '
        'dlgToDoList
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(594, 329)
        Me.Controls.Add(Me.btnAlerm)
        Me.Controls.Add(Me.btnDetail)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgToDoList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "おしらせ予定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colEnable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRepeat As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colMonth As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colDay As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colWeekday As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colHour As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colMinutes As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colToDo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnDetail As System.Windows.Forms.Button
    Friend WithEvents btnAlerm As System.Windows.Forms.Button

End Class
