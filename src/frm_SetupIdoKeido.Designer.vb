<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SetupIdoKeido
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

    'メモ: 次のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SetupIdoKeido))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtKeido1 = New System.Windows.Forms.TextBox
        Me.txtIdo1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblYP1 = New System.Windows.Forms.Label
        Me.lblXP1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtKeido2 = New System.Windows.Forms.TextBox
        Me.txtIdo2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblYP2 = New System.Windows.Forms.Label
        Me.lblXP2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblMsg = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtKeido1)
        Me.GroupBox1.Controls.Add(Me.txtIdo1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblYP1)
        Me.GroupBox1.Controls.Add(Me.lblXP1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 79)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "１点目の座標値に対する緯度,経度設定"
        '
        'txtKeido1
        '
        Me.txtKeido1.Location = New System.Drawing.Point(211, 44)
        Me.txtKeido1.Name = "txtKeido1"
        Me.txtKeido1.Size = New System.Drawing.Size(100, 19)
        Me.txtKeido1.TabIndex = 7
        '
        'txtIdo1
        '
        Me.txtIdo1.Location = New System.Drawing.Point(211, 21)
        Me.txtIdo1.Name = "txtIdo1"
        Me.txtIdo1.Size = New System.Drawing.Size(100, 19)
        Me.txtIdo1.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "緯度："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(170, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "経度："
        '
        'lblYP1
        '
        Me.lblYP1.AutoSize = True
        Me.lblYP1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblYP1.Location = New System.Drawing.Point(67, 24)
        Me.lblYP1.Name = "lblYP1"
        Me.lblYP1.Size = New System.Drawing.Size(19, 12)
        Me.lblYP1.TabIndex = 3
        Me.lblYP1.Text = "0.0"
        '
        'lblXP1
        '
        Me.lblXP1.AutoSize = True
        Me.lblXP1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblXP1.Location = New System.Drawing.Point(67, 47)
        Me.lblXP1.Name = "lblXP1"
        Me.lblXP1.Size = New System.Drawing.Size(19, 12)
        Me.lblXP1.TabIndex = 2
        Me.lblXP1.Text = "0.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Y座標："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "X座標："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtKeido2)
        Me.GroupBox2.Controls.Add(Me.txtIdo2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblYP2)
        Me.GroupBox2.Controls.Add(Me.lblXP2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 79)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "２点目の座標値に対する緯度,経度設定"
        '
        'txtKeido2
        '
        Me.txtKeido2.Location = New System.Drawing.Point(211, 44)
        Me.txtKeido2.Name = "txtKeido2"
        Me.txtKeido2.Size = New System.Drawing.Size(100, 19)
        Me.txtKeido2.TabIndex = 7
        '
        'txtIdo2
        '
        Me.txtIdo2.Location = New System.Drawing.Point(211, 21)
        Me.txtIdo2.Name = "txtIdo2"
        Me.txtIdo2.Size = New System.Drawing.Size(100, 19)
        Me.txtIdo2.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(170, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "緯度："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(170, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "経度："
        '
        'lblYP2
        '
        Me.lblYP2.AutoSize = True
        Me.lblYP2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblYP2.Location = New System.Drawing.Point(67, 24)
        Me.lblYP2.Name = "lblYP2"
        Me.lblYP2.Size = New System.Drawing.Size(19, 12)
        Me.lblYP2.TabIndex = 3
        Me.lblYP2.Text = "0.0"
        '
        'lblXP2
        '
        Me.lblXP2.AutoSize = True
        Me.lblXP2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblXP2.Location = New System.Drawing.Point(67, 47)
        Me.lblXP2.Name = "lblXP2"
        Me.lblXP2.Size = New System.Drawing.Size(19, 12)
        Me.lblXP2.TabIndex = 2
        Me.lblXP2.Text = "0.0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Y座標："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "X座標："
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(269, 173)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 32)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(1, 173)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(19, 12)
        Me.lblMsg.TabIndex = 3
        Me.lblMsg.Text = "0.0"
        '
        'frm_SetupIdoKeido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 208)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_SetupIdoKeido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "緯度,経度設定画面"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblXP1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblYP1 As System.Windows.Forms.Label
    Friend WithEvents txtKeido1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKeido2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblYP2 As System.Windows.Forms.Label
    Friend WithEvents lblXP2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
End Class
