<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FileSelect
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBtnDir = New System.Windows.Forms.RadioButton()
        Me.RBtnFile = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCSVFile = New System.Windows.Forms.TextBox()
        Me.btnFile = New System.Windows.Forms.Button()
        Me.txtCSVDir = New System.Windows.Forms.TextBox()
        Me.BtnDir = New System.Windows.Forms.Button()
        Me.chkImageSave = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtImageSaveDir = New System.Windows.Forms.TextBox()
        Me.btnImgSaveDir = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBtnDir)
        Me.GroupBox1.Controls.Add(Me.RBtnFile)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(644, 44)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ファイル / フォルダ選択"
        '
        'RBtnDir
        '
        Me.RBtnDir.AutoSize = True
        Me.RBtnDir.Location = New System.Drawing.Point(336, 18)
        Me.RBtnDir.Name = "RBtnDir"
        Me.RBtnDir.Size = New System.Drawing.Size(82, 16)
        Me.RBtnDir.TabIndex = 37
        Me.RBtnDir.Text = "フォルダ指定"
        Me.RBtnDir.UseVisualStyleBackColor = True
        '
        'RBtnFile
        '
        Me.RBtnFile.AutoSize = True
        Me.RBtnFile.Location = New System.Drawing.Point(135, 18)
        Me.RBtnFile.Name = "RBtnFile"
        Me.RBtnFile.Size = New System.Drawing.Size(81, 16)
        Me.RBtnFile.TabIndex = 36
        Me.RBtnFile.Text = "ファイル指定"
        Me.RBtnFile.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtCSVFile)
        Me.GroupBox2.Controls.Add(Me.btnFile)
        Me.GroupBox2.Controls.Add(Me.txtCSVDir)
        Me.GroupBox2.Controls.Add(Me.BtnDir)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 62)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(644, 119)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ファイル / フォルダ指定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 12)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "フォルダの指定　(フォルダ内すべてのファイルを表示)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "ファイルの指定"
        '
        'txtCSVFile
        '
        Me.txtCSVFile.BackColor = System.Drawing.Color.White
        Me.txtCSVFile.ForeColor = System.Drawing.Color.Black
        Me.txtCSVFile.Location = New System.Drawing.Point(10, 40)
        Me.txtCSVFile.Name = "txtCSVFile"
        Me.txtCSVFile.ReadOnly = True
        Me.txtCSVFile.Size = New System.Drawing.Size(558, 19)
        Me.txtCSVFile.TabIndex = 39
        '
        'btnFile
        '
        Me.btnFile.Location = New System.Drawing.Point(574, 40)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(61, 21)
        Me.btnFile.TabIndex = 38
        Me.btnFile.Text = "指 定"
        Me.btnFile.UseVisualStyleBackColor = True
        '
        'txtCSVDir
        '
        Me.txtCSVDir.BackColor = System.Drawing.Color.White
        Me.txtCSVDir.ForeColor = System.Drawing.Color.Black
        Me.txtCSVDir.Location = New System.Drawing.Point(10, 90)
        Me.txtCSVDir.Name = "txtCSVDir"
        Me.txtCSVDir.ReadOnly = True
        Me.txtCSVDir.Size = New System.Drawing.Size(558, 19)
        Me.txtCSVDir.TabIndex = 41
        '
        'BtnDir
        '
        Me.BtnDir.Location = New System.Drawing.Point(574, 89)
        Me.BtnDir.Name = "BtnDir"
        Me.BtnDir.Size = New System.Drawing.Size(61, 21)
        Me.BtnDir.TabIndex = 40
        Me.BtnDir.Text = "指 定"
        Me.BtnDir.UseVisualStyleBackColor = True
        '
        'chkImageSave
        '
        Me.chkImageSave.AutoSize = True
        Me.chkImageSave.Location = New System.Drawing.Point(8, 279)
        Me.chkImageSave.Name = "chkImageSave"
        Me.chkImageSave.Size = New System.Drawing.Size(219, 16)
        Me.chkImageSave.TabIndex = 35
        Me.chkImageSave.Text = "自動で画像を指定フォルダに保存します。"
        Me.chkImageSave.UseVisualStyleBackColor = True
        Me.chkImageSave.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtImageSaveDir)
        Me.GroupBox3.Controls.Add(Me.btnImgSaveDir)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 205)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(644, 57)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "画像保存フォルダ指定"
        '
        'txtImageSaveDir
        '
        Me.txtImageSaveDir.BackColor = System.Drawing.Color.White
        Me.txtImageSaveDir.ForeColor = System.Drawing.Color.Black
        Me.txtImageSaveDir.Location = New System.Drawing.Point(10, 18)
        Me.txtImageSaveDir.Name = "txtImageSaveDir"
        Me.txtImageSaveDir.ReadOnly = True
        Me.txtImageSaveDir.Size = New System.Drawing.Size(558, 19)
        Me.txtImageSaveDir.TabIndex = 43
        '
        'btnImgSaveDir
        '
        Me.btnImgSaveDir.Location = New System.Drawing.Point(574, 17)
        Me.btnImgSaveDir.Name = "btnImgSaveDir"
        Me.btnImgSaveDir.Size = New System.Drawing.Size(61, 21)
        Me.btnImgSaveDir.TabIndex = 42
        Me.btnImgSaveDir.Text = "指 定"
        Me.btnImgSaveDir.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button14.Location = New System.Drawing.Point(537, 268)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(109, 37)
        Me.Button14.TabIndex = 37
        Me.Button14.Text = "設　定"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(422, 268)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(109, 37)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 187)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(630, 2)
        Me.GroupBox5.TabIndex = 43
        Me.GroupBox5.TabStop = False
        '
        'frm_FileSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 309)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.chkImageSave)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_FileSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抽出変換CSV読み込み指定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCSVFile As System.Windows.Forms.TextBox
    Friend WithEvents btnFile As System.Windows.Forms.Button
    Friend WithEvents txtCSVDir As System.Windows.Forms.TextBox
    Friend WithEvents BtnDir As System.Windows.Forms.Button
    Friend WithEvents chkImageSave As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RBtnDir As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnFile As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImageSaveDir As System.Windows.Forms.TextBox
    Friend WithEvents btnImgSaveDir As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
End Class
