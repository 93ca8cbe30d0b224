<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FM7_char
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.lstData = New System.Windows.Forms.ListBox
        Me.grpSet = New System.Windows.Forms.GroupBox
        Me.btnSet = New System.Windows.Forms.Button
        Me.rad16 = New System.Windows.Forms.RadioButton
        Me.rad10 = New System.Windows.Forms.RadioButton
        Me.txtY = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.lblY = New System.Windows.Forms.Label
        Me.lblX = New System.Windows.Forms.Label
        Me.grpInput = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnImageSave = New System.Windows.Forms.Button
        Me.picDisp = New System.Windows.Forms.PictureBox
        Me.btnMake = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.txtData = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dlgLoad = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.grpSet.SuspendLayout()
        Me.grpInput.SuspendLayout()
        CType(Me.picDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstData
        '
        Me.lstData.FormattingEnabled = True
        Me.lstData.ItemHeight = 12
        Me.lstData.Location = New System.Drawing.Point(204, 14)
        Me.lstData.Name = "lstData"
        Me.lstData.Size = New System.Drawing.Size(108, 400)
        Me.lstData.TabIndex = 8
        '
        'grpSet
        '
        Me.grpSet.Controls.Add(Me.btnSet)
        Me.grpSet.Controls.Add(Me.rad16)
        Me.grpSet.Controls.Add(Me.rad10)
        Me.grpSet.Controls.Add(Me.txtY)
        Me.grpSet.Controls.Add(Me.txtX)
        Me.grpSet.Controls.Add(Me.lblY)
        Me.grpSet.Controls.Add(Me.lblX)
        Me.grpSet.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpSet.Location = New System.Drawing.Point(13, 14)
        Me.grpSet.Name = "grpSet"
        Me.grpSet.Size = New System.Drawing.Size(185, 129)
        Me.grpSet.TabIndex = 13
        Me.grpSet.TabStop = False
        Me.grpSet.Text = "設定"
        '
        'btnSet
        '
        Me.btnSet.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSet.Location = New System.Drawing.Point(15, 90)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(154, 31)
        Me.btnSet.TabIndex = 13
        Me.btnSet.Text = "設定"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'rad16
        '
        Me.rad16.AutoSize = True
        Me.rad16.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rad16.Location = New System.Drawing.Point(96, 71)
        Me.rad16.Name = "rad16"
        Me.rad16.Size = New System.Drawing.Size(75, 16)
        Me.rad16.TabIndex = 11
        Me.rad16.Text = "１６進数"
        Me.rad16.UseVisualStyleBackColor = True
        '
        'rad10
        '
        Me.rad10.AutoSize = True
        Me.rad10.Checked = True
        Me.rad10.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rad10.Location = New System.Drawing.Point(17, 71)
        Me.rad10.Name = "rad10"
        Me.rad10.Size = New System.Drawing.Size(75, 16)
        Me.rad10.TabIndex = 10
        Me.rad10.TabStop = True
        Me.rad10.Text = "１０進数"
        Me.rad10.UseVisualStyleBackColor = True
        '
        'txtY
        '
        Me.txtY.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtY.Location = New System.Drawing.Point(125, 45)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(46, 23)
        Me.txtY.TabIndex = 9
        Me.txtY.Text = "16"
        Me.txtY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtX
        '
        Me.txtX.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtX.Location = New System.Drawing.Point(125, 18)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(46, 23)
        Me.txtX.TabIndex = 8
        Me.txtX.Text = "32"
        Me.txtX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblY
        '
        Me.lblY.AutoSize = True
        Me.lblY.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblY.Location = New System.Drawing.Point(14, 48)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(93, 16)
        Me.lblY.TabIndex = 7
        Me.lblY.Text = "縦ドット数"
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblX.Location = New System.Drawing.Point(14, 21)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(93, 16)
        Me.lblX.TabIndex = 6
        Me.lblX.Text = "横ドット数"
        '
        'grpInput
        '
        Me.grpInput.Controls.Add(Me.btnSave)
        Me.grpInput.Controls.Add(Me.btnLoad)
        Me.grpInput.Controls.Add(Me.btnImageSave)
        Me.grpInput.Controls.Add(Me.picDisp)
        Me.grpInput.Controls.Add(Me.btnMake)
        Me.grpInput.Controls.Add(Me.btnClear)
        Me.grpInput.Controls.Add(Me.txtData)
        Me.grpInput.Controls.Add(Me.Label1)
        Me.grpInput.Enabled = False
        Me.grpInput.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpInput.Location = New System.Drawing.Point(13, 153)
        Me.grpInput.Name = "grpInput"
        Me.grpInput.Size = New System.Drawing.Size(184, 261)
        Me.grpInput.TabIndex = 14
        Me.grpInput.TabStop = False
        Me.grpInput.Text = "入力"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.Location = New System.Drawing.Point(121, 52)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(50, 31)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLoad.Location = New System.Drawing.Point(69, 52)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(50, 31)
        Me.btnLoad.TabIndex = 19
        Me.btnLoad.Text = "読込"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnImageSave
        '
        Me.btnImageSave.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnImageSave.Location = New System.Drawing.Point(17, 214)
        Me.btnImageSave.Name = "btnImageSave"
        Me.btnImageSave.Size = New System.Drawing.Size(154, 31)
        Me.btnImageSave.TabIndex = 18
        Me.btnImageSave.Text = "画像保存"
        Me.btnImageSave.UseVisualStyleBackColor = True
        '
        'picDisp
        '
        Me.picDisp.BackColor = System.Drawing.Color.White
        Me.picDisp.Location = New System.Drawing.Point(17, 95)
        Me.picDisp.Name = "picDisp"
        Me.picDisp.Size = New System.Drawing.Size(153, 68)
        Me.picDisp.TabIndex = 17
        Me.picDisp.TabStop = False
        '
        'btnMake
        '
        Me.btnMake.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMake.Location = New System.Drawing.Point(17, 173)
        Me.btnMake.Name = "btnMake"
        Me.btnMake.Size = New System.Drawing.Size(154, 31)
        Me.btnMake.TabIndex = 16
        Me.btnMake.Text = "画像作成"
        Me.btnMake.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClear.Location = New System.Drawing.Point(17, 52)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(50, 31)
        Me.btnClear.TabIndex = 15
        Me.btnClear.Text = "消去"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtData.Location = New System.Drawing.Point(89, 19)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(82, 23)
        Me.txtData.TabIndex = 14
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "データ"
        '
        'dlgLoad
        '
        Me.dlgLoad.FileName = "OpenFileDialog1"
        '
        'FM7_char
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 429)
        Me.Controls.Add(Me.grpInput)
        Me.Controls.Add(Me.grpSet)
        Me.Controls.Add(Me.lstData)
        Me.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FM7_char"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FM7 - キャラクタ"
        Me.grpSet.ResumeLayout(False)
        Me.grpSet.PerformLayout()
        Me.grpInput.ResumeLayout(False)
        Me.grpInput.PerformLayout()
        CType(Me.picDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstData As System.Windows.Forms.ListBox
    Friend WithEvents grpSet As System.Windows.Forms.GroupBox
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents rad16 As System.Windows.Forms.RadioButton
    Friend WithEvents rad10 As System.Windows.Forms.RadioButton
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents grpInput As System.Windows.Forms.GroupBox
    Friend WithEvents btnImageSave As System.Windows.Forms.Button
    Friend WithEvents picDisp As System.Windows.Forms.PictureBox
    Friend WithEvents btnMake As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents dlgLoad As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog

End Class
