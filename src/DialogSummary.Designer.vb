<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSummary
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TextBoxFileName1 = New System.Windows.Forms.TextBox()
        Me.ButtonOpen1 = New System.Windows.Forms.Button()
        Me.OpenFileDialogDatFile = New System.Windows.Forms.OpenFileDialog()
        Me.TextBoxFileName2 = New System.Windows.Forms.TextBox()
        Me.ButtonOpen2 = New System.Windows.Forms.Button()
        Me.TextBoxFileName3 = New System.Windows.Forms.TextBox()
        Me.ButtonOpen3 = New System.Windows.Forms.Button()
        Me.TextBoxFileName4 = New System.Windows.Forms.TextBox()
        Me.ButtonOpen4 = New System.Windows.Forms.Button()
        Me.TextBoxFileName5 = New System.Windows.Forms.TextBox()
        Me.ButtonOpen5 = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(139, 162)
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
        'TextBoxFileName1
        '
        Me.TextBoxFileName1.Location = New System.Drawing.Point(12, 15)
        Me.TextBoxFileName1.Name = "TextBoxFileName1"
        Me.TextBoxFileName1.ReadOnly = True
        Me.TextBoxFileName1.Size = New System.Drawing.Size(170, 19)
        Me.TextBoxFileName1.TabIndex = 9
        Me.TextBoxFileName1.TabStop = False
        '
        'ButtonOpen1
        '
        Me.ButtonOpen1.Location = New System.Drawing.Point(197, 13)
        Me.ButtonOpen1.Name = "ButtonOpen1"
        Me.ButtonOpen1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpen1.TabIndex = 8
        Me.ButtonOpen1.TabStop = False
        Me.ButtonOpen1.Text = "Open"
        Me.ButtonOpen1.UseVisualStyleBackColor = True
        '
        'OpenFileDialogDatFile
        '
        Me.OpenFileDialogDatFile.Filter = "Data File(*.DAT;*.dat)|*.dat;*.Dat"
        '
        'TextBoxFileName2
        '
        Me.TextBoxFileName2.Location = New System.Drawing.Point(12, 40)
        Me.TextBoxFileName2.Name = "TextBoxFileName2"
        Me.TextBoxFileName2.ReadOnly = True
        Me.TextBoxFileName2.Size = New System.Drawing.Size(170, 19)
        Me.TextBoxFileName2.TabIndex = 11
        Me.TextBoxFileName2.TabStop = False
        '
        'ButtonOpen2
        '
        Me.ButtonOpen2.Location = New System.Drawing.Point(197, 38)
        Me.ButtonOpen2.Name = "ButtonOpen2"
        Me.ButtonOpen2.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpen2.TabIndex = 10
        Me.ButtonOpen2.TabStop = False
        Me.ButtonOpen2.Text = "Open"
        Me.ButtonOpen2.UseVisualStyleBackColor = True
        '
        'TextBoxFileName3
        '
        Me.TextBoxFileName3.Location = New System.Drawing.Point(12, 65)
        Me.TextBoxFileName3.Name = "TextBoxFileName3"
        Me.TextBoxFileName3.ReadOnly = True
        Me.TextBoxFileName3.Size = New System.Drawing.Size(170, 19)
        Me.TextBoxFileName3.TabIndex = 13
        Me.TextBoxFileName3.TabStop = False
        '
        'ButtonOpen3
        '
        Me.ButtonOpen3.Location = New System.Drawing.Point(197, 63)
        Me.ButtonOpen3.Name = "ButtonOpen3"
        Me.ButtonOpen3.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpen3.TabIndex = 12
        Me.ButtonOpen3.TabStop = False
        Me.ButtonOpen3.Text = "Open"
        Me.ButtonOpen3.UseVisualStyleBackColor = True
        '
        'TextBoxFileName4
        '
        Me.TextBoxFileName4.Location = New System.Drawing.Point(12, 90)
        Me.TextBoxFileName4.Name = "TextBoxFileName4"
        Me.TextBoxFileName4.ReadOnly = True
        Me.TextBoxFileName4.Size = New System.Drawing.Size(170, 19)
        Me.TextBoxFileName4.TabIndex = 15
        Me.TextBoxFileName4.TabStop = False
        '
        'ButtonOpen4
        '
        Me.ButtonOpen4.Location = New System.Drawing.Point(197, 88)
        Me.ButtonOpen4.Name = "ButtonOpen4"
        Me.ButtonOpen4.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpen4.TabIndex = 14
        Me.ButtonOpen4.TabStop = False
        Me.ButtonOpen4.Text = "Open"
        Me.ButtonOpen4.UseVisualStyleBackColor = True
        '
        'TextBoxFileName5
        '
        Me.TextBoxFileName5.Location = New System.Drawing.Point(12, 115)
        Me.TextBoxFileName5.Name = "TextBoxFileName5"
        Me.TextBoxFileName5.ReadOnly = True
        Me.TextBoxFileName5.Size = New System.Drawing.Size(170, 19)
        Me.TextBoxFileName5.TabIndex = 17
        Me.TextBoxFileName5.TabStop = False
        '
        'ButtonOpen5
        '
        Me.ButtonOpen5.Location = New System.Drawing.Point(197, 113)
        Me.ButtonOpen5.Name = "ButtonOpen5"
        Me.ButtonOpen5.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpen5.TabIndex = 16
        Me.ButtonOpen5.TabStop = False
        Me.ButtonOpen5.Text = "Open"
        Me.ButtonOpen5.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Location = New System.Drawing.Point(12, 164)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(55, 23)
        Me.ButtonClear.TabIndex = 18
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'DialogSummary
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(297, 200)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.TextBoxFileName5)
        Me.Controls.Add(Me.ButtonOpen5)
        Me.Controls.Add(Me.TextBoxFileName4)
        Me.Controls.Add(Me.ButtonOpen4)
        Me.Controls.Add(Me.TextBoxFileName3)
        Me.Controls.Add(Me.ButtonOpen3)
        Me.Controls.Add(Me.TextBoxFileName2)
        Me.Controls.Add(Me.ButtonOpen2)
        Me.Controls.Add(Me.TextBoxFileName1)
        Me.Controls.Add(Me.ButtonOpen1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSummary"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DialogSummary"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TextBoxFileName1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOpen1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogDatFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBoxFileName2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOpen2 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFileName3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOpen3 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFileName4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOpen4 As System.Windows.Forms.Button
    Friend WithEvents TextBoxFileName5 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOpen5 As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
End Class
