<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditor))
        Me.txtWidth = New ZenvaVex.CustomControl.cctTextBox()
        Me.txtText = New ZenvaVex.CustomControl.cctTextBox()
        Me.txtName = New ZenvaVex.CustomControl.cctTextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdEntry = New System.Windows.Forms.Button()
        Me.chkSortMode = New System.Windows.Forms.CheckBox()
        Me.chkResizable = New System.Windows.Forms.CheckBox()
        Me.chkReadOnly = New System.Windows.Forms.CheckBox()
        Me.chkVisible = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.optNotSet = New System.Windows.Forms.RadioButton()
        Me.optBottomRight = New System.Windows.Forms.RadioButton()
        Me.optBottomCenter = New System.Windows.Forms.RadioButton()
        Me.optBottomLeft = New System.Windows.Forms.RadioButton()
        Me.optMiddleRight = New System.Windows.Forms.RadioButton()
        Me.optMiddleCenter = New System.Windows.Forms.RadioButton()
        Me.optMiddleLeft = New System.Windows.Forms.RadioButton()
        Me.optTopRight = New System.Windows.Forms.RadioButton()
        Me.optTopCenter = New System.Windows.Forms.RadioButton()
        Me.optTopLeft = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtWidth
        '
        Me.txtWidth.BlackList = ""
        Me.txtWidth.clrError = System.Drawing.Color.Pink
        Me.txtWidth.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtWidth.FormatString = ""
        Me.txtWidth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWidth.Location = New System.Drawing.Point(96, 60)
        Me.txtWidth.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtWidth.MaxFigure = 3
        Me.txtWidth.MaxLength = 3
        Me.txtWidth.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtWidth.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtWidth.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtWidth.MinTime = New Date(CType(0, Long))
        Me.txtWidth.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(28, 20)
        Me.txtWidth.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.Number
        Me.txtWidth.TabIndex = 90
        Me.txtWidth.Text = "0"
        Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtWidth.Value = "0"
        Me.txtWidth.WhiteList = ""
        '
        'txtText
        '
        Me.txtText.BlackList = ""
        Me.txtText.clrError = System.Drawing.Color.Pink
        Me.txtText.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtText.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtText.FormatString = ""
        Me.txtText.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtText.Location = New System.Drawing.Point(96, 34)
        Me.txtText.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtText.MaxFigure = 7
        Me.txtText.MaxLength = 30
        Me.txtText.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtText.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtText.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtText.MinTime = New Date(CType(0, Long))
        Me.txtText.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(217, 20)
        Me.txtText.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.Normal
        Me.txtText.TabIndex = 89
        Me.txtText.Value = ""
        Me.txtText.WhiteList = ""
        '
        'txtName
        '
        Me.txtName.BlackList = ""
        Me.txtName.clrError = System.Drawing.Color.Pink
        Me.txtName.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtName.FormatString = ""
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtName.Location = New System.Drawing.Point(96, 8)
        Me.txtName.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtName.MaxFigure = 7
        Me.txtName.MaxLength = 24
        Me.txtName.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtName.MaxValue = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.txtName.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtName.MinTime = New Date(CType(0, Long))
        Me.txtName.MinValue = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(175, 20)
        Me.txtName.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.Normal
        Me.txtName.TabIndex = 88
        Me.txtName.Value = ""
        Me.txtName.WhiteList = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(333, 284)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 83
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdEntry
        '
        Me.cmdEntry.Location = New System.Drawing.Point(13, 284)
        Me.cmdEntry.Name = "cmdEntry"
        Me.cmdEntry.Size = New System.Drawing.Size(75, 23)
        Me.cmdEntry.TabIndex = 82
        Me.cmdEntry.Text = "登録"
        Me.cmdEntry.UseVisualStyleBackColor = True
        '
        'chkSortMode
        '
        Me.chkSortMode.AutoSize = True
        Me.chkSortMode.Checked = True
        Me.chkSortMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSortMode.Location = New System.Drawing.Point(96, 259)
        Me.chkSortMode.Name = "chkSortMode"
        Me.chkSortMode.Size = New System.Drawing.Size(96, 17)
        Me.chkSortMode.TabIndex = 81
        Me.chkSortMode.Text = "ソート可能"
        Me.chkSortMode.UseVisualStyleBackColor = True
        '
        'chkResizable
        '
        Me.chkResizable.AutoSize = True
        Me.chkResizable.Checked = True
        Me.chkResizable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResizable.Location = New System.Drawing.Point(96, 233)
        Me.chkResizable.Name = "chkResizable"
        Me.chkResizable.Size = New System.Drawing.Size(82, 17)
        Me.chkResizable.TabIndex = 80
        Me.chkResizable.Text = "変更可能"
        Me.chkResizable.UseVisualStyleBackColor = True
        '
        'chkReadOnly
        '
        Me.chkReadOnly.AutoSize = True
        Me.chkReadOnly.Checked = True
        Me.chkReadOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReadOnly.Location = New System.Drawing.Point(96, 207)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(82, 17)
        Me.chkReadOnly.TabIndex = 78
        Me.chkReadOnly.Text = "編集可能"
        Me.chkReadOnly.UseVisualStyleBackColor = True
        '
        'chkVisible
        '
        Me.chkVisible.AutoSize = True
        Me.chkVisible.Checked = True
        Me.chkVisible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVisible.Location = New System.Drawing.Point(96, 181)
        Me.chkVisible.Name = "chkVisible"
        Me.chkVisible.Size = New System.Drawing.Size(54, 17)
        Me.chkVisible.TabIndex = 77
        Me.chkVisible.Text = "表示"
        Me.chkVisible.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 260)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "ソート"
        '
        'optNotSet
        '
        Me.optNotSet.AutoSize = True
        Me.optNotSet.Checked = True
        Me.optNotSet.Location = New System.Drawing.Point(96, 156)
        Me.optNotSet.Name = "optNotSet"
        Me.optNotSet.Size = New System.Drawing.Size(67, 17)
        Me.optNotSet.TabIndex = 76
        Me.optNotSet.TabStop = True
        Me.optNotSet.Text = "NotSet"
        Me.optNotSet.UseVisualStyleBackColor = True
        '
        'optBottomRight
        '
        Me.optBottomRight.AutoSize = True
        Me.optBottomRight.Location = New System.Drawing.Point(313, 133)
        Me.optBottomRight.Name = "optBottomRight"
        Me.optBottomRight.Size = New System.Drawing.Size(102, 17)
        Me.optBottomRight.TabIndex = 74
        Me.optBottomRight.Text = "BottomRight"
        Me.optBottomRight.UseVisualStyleBackColor = True
        '
        'optBottomCenter
        '
        Me.optBottomCenter.AutoSize = True
        Me.optBottomCenter.Location = New System.Drawing.Point(197, 133)
        Me.optBottomCenter.Name = "optBottomCenter"
        Me.optBottomCenter.Size = New System.Drawing.Size(109, 17)
        Me.optBottomCenter.TabIndex = 73
        Me.optBottomCenter.Text = "BottomCenter"
        Me.optBottomCenter.UseVisualStyleBackColor = True
        '
        'optBottomLeft
        '
        Me.optBottomLeft.AutoSize = True
        Me.optBottomLeft.Location = New System.Drawing.Point(96, 133)
        Me.optBottomLeft.Name = "optBottomLeft"
        Me.optBottomLeft.Size = New System.Drawing.Size(95, 17)
        Me.optBottomLeft.TabIndex = 71
        Me.optBottomLeft.Text = "BottomLeft"
        Me.optBottomLeft.UseVisualStyleBackColor = True
        '
        'optMiddleRight
        '
        Me.optMiddleRight.AutoSize = True
        Me.optMiddleRight.Location = New System.Drawing.Point(313, 110)
        Me.optMiddleRight.Name = "optMiddleRight"
        Me.optMiddleRight.Size = New System.Drawing.Size(102, 17)
        Me.optMiddleRight.TabIndex = 70
        Me.optMiddleRight.Text = "MiddleRight"
        Me.optMiddleRight.UseVisualStyleBackColor = True
        '
        'optMiddleCenter
        '
        Me.optMiddleCenter.AutoSize = True
        Me.optMiddleCenter.Location = New System.Drawing.Point(197, 110)
        Me.optMiddleCenter.Name = "optMiddleCenter"
        Me.optMiddleCenter.Size = New System.Drawing.Size(109, 17)
        Me.optMiddleCenter.TabIndex = 68
        Me.optMiddleCenter.Text = "MiddleCenter"
        Me.optMiddleCenter.UseVisualStyleBackColor = True
        '
        'optMiddleLeft
        '
        Me.optMiddleLeft.AutoSize = True
        Me.optMiddleLeft.Location = New System.Drawing.Point(96, 110)
        Me.optMiddleLeft.Name = "optMiddleLeft"
        Me.optMiddleLeft.Size = New System.Drawing.Size(95, 17)
        Me.optMiddleLeft.TabIndex = 67
        Me.optMiddleLeft.Text = "MiddleLeft"
        Me.optMiddleLeft.UseVisualStyleBackColor = True
        '
        'optTopRight
        '
        Me.optTopRight.AutoSize = True
        Me.optTopRight.Location = New System.Drawing.Point(313, 87)
        Me.optTopRight.Name = "optTopRight"
        Me.optTopRight.Size = New System.Drawing.Size(81, 17)
        Me.optTopRight.TabIndex = 66
        Me.optTopRight.Text = "TopRight"
        Me.optTopRight.UseVisualStyleBackColor = True
        '
        'optTopCenter
        '
        Me.optTopCenter.AutoSize = True
        Me.optTopCenter.Location = New System.Drawing.Point(197, 87)
        Me.optTopCenter.Name = "optTopCenter"
        Me.optTopCenter.Size = New System.Drawing.Size(88, 17)
        Me.optTopCenter.TabIndex = 65
        Me.optTopCenter.Text = "TopCenter"
        Me.optTopCenter.UseVisualStyleBackColor = True
        '
        'optTopLeft
        '
        Me.optTopLeft.AutoSize = True
        Me.optTopLeft.Location = New System.Drawing.Point(96, 87)
        Me.optTopLeft.Name = "optTopLeft"
        Me.optTopLeft.Size = New System.Drawing.Size(74, 17)
        Me.optTopLeft.TabIndex = 64
        Me.optTopLeft.Text = "TopLeft"
        Me.optTopLeft.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "編集"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "可視"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 234)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "幅変更"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "表示位置"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "表示幅"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "表示項目名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "カラム名"
        '
        'frmEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 315)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdEntry)
        Me.Controls.Add(Me.chkSortMode)
        Me.Controls.Add(Me.chkResizable)
        Me.Controls.Add(Me.chkReadOnly)
        Me.Controls.Add(Me.chkVisible)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.optNotSet)
        Me.Controls.Add(Me.optBottomRight)
        Me.Controls.Add(Me.optBottomCenter)
        Me.Controls.Add(Me.optBottomLeft)
        Me.Controls.Add(Me.optMiddleRight)
        Me.Controls.Add(Me.optMiddleCenter)
        Me.Controls.Add(Me.optMiddleLeft)
        Me.Controls.Add(Me.optTopRight)
        Me.Controls.Add(Me.optTopCenter)
        Me.Controls.Add(Me.optTopLeft)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditor"
        Me.Text = "cctDataGridView定義編集"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtWidth As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtText As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtName As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdEntry As System.Windows.Forms.Button
    Friend WithEvents chkSortMode As System.Windows.Forms.CheckBox
    Friend WithEvents chkResizable As System.Windows.Forms.CheckBox
    Friend WithEvents chkReadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisible As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optNotSet As System.Windows.Forms.RadioButton
    Friend WithEvents optBottomRight As System.Windows.Forms.RadioButton
    Friend WithEvents optBottomCenter As System.Windows.Forms.RadioButton
    Friend WithEvents optBottomLeft As System.Windows.Forms.RadioButton
    Friend WithEvents optMiddleRight As System.Windows.Forms.RadioButton
    Friend WithEvents optMiddleCenter As System.Windows.Forms.RadioButton
    Friend WithEvents optMiddleLeft As System.Windows.Forms.RadioButton
    Friend WithEvents optTopRight As System.Windows.Forms.RadioButton
    Friend WithEvents optTopCenter As System.Windows.Forms.RadioButton
    Friend WithEvents optTopLeft As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
