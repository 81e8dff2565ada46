<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewer))
        Me.colResizable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colVisible = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colReadOnly = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSortMode = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txtText = New ZenvaVex.CustomControl.cctTextBox()
        Me.colAlignment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.cmdGuide = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.colWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtName = New ZenvaVex.CustomControl.cctTextBox()
        Me.cmdQuit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.colText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colResizable
        '
        Me.colResizable.HeaderText = "幅変更"
        Me.colResizable.Name = "colResizable"
        Me.colResizable.ReadOnly = True
        Me.colResizable.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colResizable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colResizable.Width = 74
        '
        'colVisible
        '
        Me.colVisible.HeaderText = "可視"
        Me.colVisible.Name = "colVisible"
        Me.colVisible.ReadOnly = True
        Me.colVisible.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colVisible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colVisible.Width = 60
        '
        'colReadOnly
        '
        Me.colReadOnly.HeaderText = "編集"
        Me.colReadOnly.Name = "colReadOnly"
        Me.colReadOnly.ReadOnly = True
        Me.colReadOnly.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colReadOnly.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colReadOnly.Width = 60
        '
        'colSortMode
        '
        Me.colSortMode.HeaderText = "ソート"
        Me.colSortMode.Name = "colSortMode"
        Me.colSortMode.ReadOnly = True
        Me.colSortMode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSortMode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSortMode.Width = 74
        '
        'txtText
        '
        Me.txtText.BlackList = ""
        Me.txtText.clrError = System.Drawing.Color.Pink
        Me.txtText.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtText.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtText.FormatString = ""
        Me.txtText.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtText.Location = New System.Drawing.Point(97, 67)
        Me.txtText.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtText.MaxFigure = 7
        Me.txtText.MaxLength = 30
        Me.txtText.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtText.MaxValue = 2147483647
        Me.txtText.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtText.MinTime = New Date(CType(0, Long))
        Me.txtText.MinValue = -2147483648
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(217, 20)
        Me.txtText.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.Empty
        Me.txtText.TabIndex = 33
        Me.txtText.Value = ""
        Me.txtText.WhiteList = ""
        '
        'colAlignment
        '
        Me.colAlignment.HeaderText = "表示位置"
        Me.colAlignment.Name = "colAlignment"
        Me.colAlignment.ReadOnly = True
        Me.colAlignment.Width = 88
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(14, 379)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 27
        Me.cmdAdd.Text = "新規作成"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(124, 12)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(231, 13)
        Me.lblFileName.TabIndex = 23
        Me.lblFileName.Text = "[←ファイル名を指定してください]"
        '
        'cmdGuide
        '
        Me.cmdGuide.AutoSize = True
        Me.cmdGuide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdGuide.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdGuide.Location = New System.Drawing.Point(97, 8)
        Me.cmdGuide.Name = "cmdGuide"
        Me.cmdGuide.Size = New System.Drawing.Size(21, 21)
        Me.cmdGuide.TabIndex = 21
        Me.cmdGuide.Text = "..."
        Me.cmdGuide.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "ファイル名"
        '
        'colWidth
        '
        Me.colWidth.HeaderText = "幅"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.ReadOnly = True
        Me.colWidth.Width = 46
        '
        'txtName
        '
        Me.txtName.BlackList = ""
        Me.txtName.clrError = System.Drawing.Color.Pink
        Me.txtName.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtName.FormatString = ""
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtName.Location = New System.Drawing.Point(97, 41)
        Me.txtName.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtName.MaxFigure = 7
        Me.txtName.MaxLength = 24
        Me.txtName.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtName.MaxValue = 2147483647
        Me.txtName.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtName.MinTime = New Date(CType(0, Long))
        Me.txtName.MinValue = -2147483648
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(175, 20)
        Me.txtName.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.Empty
        Me.txtName.TabIndex = 32
        Me.txtName.Value = ""
        Me.txtName.WhiteList = ""
        '
        'cmdQuit
        '
        Me.cmdQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQuit.Location = New System.Drawing.Point(675, 379)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.Size = New System.Drawing.Size(75, 23)
        Me.cmdQuit.TabIndex = 31
        Me.cmdQuit.Text = "終了"
        Me.cmdQuit.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(178, 379)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 30
        Me.cmdDelete.Text = "削除"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'colText
        '
        Me.colText.HeaderText = "表示項目名"
        Me.colText.Name = "colText"
        Me.colText.ReadOnly = True
        Me.colText.Width = 102
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.Location = New System.Drawing.Point(95, 379)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(75, 23)
        Me.cmdEdit.TabIndex = 28
        Me.cmdEdit.Text = "編集"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdSelect
        '
        Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelect.Location = New System.Drawing.Point(675, 39)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelect.TabIndex = 24
        Me.cmdSelect.Text = "抽出"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "表示項目名"
        '
        'colName
        '
        Me.colName.HeaderText = "カラム名"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Width = 88
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "カラム名"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colText, Me.colWidth, Me.colAlignment, Me.colVisible, Me.colReadOnly, Me.colResizable, Me.colSortMode})
        Me.DataGridView1.Location = New System.Drawing.Point(14, 93)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(736, 280)
        Me.DataGridView1.TabIndex = 25
        Me.DataGridView1.TabStop = False
        '
        'frmViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 411)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.cmdGuide)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewer"
        Me.Text = "cctDataGridView定義管理"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents colResizable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colVisible As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colReadOnly As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSortMode As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtText As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents colAlignment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents cmdGuide As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colWidth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtName As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents colText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

End Class
