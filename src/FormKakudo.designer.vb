<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormKakudo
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTate = New System.Windows.Forms.TextBox()
        Me.TxtYoko = New System.Windows.Forms.TextBox()
        Me.TxtAngle = New System.Windows.Forms.TextBox()
        Me.LblLeftY1 = New System.Windows.Forms.Label()
        Me.LblLeftY2 = New System.Windows.Forms.Label()
        Me.LblRightX = New System.Windows.Forms.Label()
        Me.LblLeftX = New System.Windows.Forms.Label()
        Me.LblHaba = New System.Windows.Forms.Label()
        Me.LblRightY2 = New System.Windows.Forms.Label()
        Me.LblRightY1 = New System.Windows.Forms.Label()
        Me.LblHeight = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExe = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.Kakudodai
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(603, 554)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(621, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 38)
        Me.Panel1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(12, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "角度計算"
        '
        'TxtTate
        '
        Me.TxtTate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtTate.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtTate.Location = New System.Drawing.Point(190, 264)
        Me.TxtTate.Name = "TxtTate"
        Me.TxtTate.Size = New System.Drawing.Size(77, 26)
        Me.TxtTate.TabIndex = 4
        Me.TxtTate.Text = "123.456"
        '
        'TxtYoko
        '
        Me.TxtYoko.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtYoko.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtYoko.Location = New System.Drawing.Point(321, 207)
        Me.TxtYoko.Name = "TxtYoko"
        Me.TxtYoko.Size = New System.Drawing.Size(77, 26)
        Me.TxtYoko.TabIndex = 3
        Me.TxtYoko.Text = "123.456"
        '
        'TxtAngle
        '
        Me.TxtAngle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtAngle.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAngle.Location = New System.Drawing.Point(382, 123)
        Me.TxtAngle.Name = "TxtAngle"
        Me.TxtAngle.Size = New System.Drawing.Size(77, 26)
        Me.TxtAngle.TabIndex = 2
        Me.TxtAngle.Text = "123.456"
        '
        'LblLeftY1
        '
        Me.LblLeftY1.AutoSize = True
        Me.LblLeftY1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLeftY1.Location = New System.Drawing.Point(54, 181)
        Me.LblLeftY1.Name = "LblLeftY1"
        Me.LblLeftY1.Size = New System.Drawing.Size(81, 19)
        Me.LblLeftY1.TabIndex = 8
        Me.LblLeftY1.Text = "左側答え"
        '
        'LblLeftY2
        '
        Me.LblLeftY2.AutoSize = True
        Me.LblLeftY2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLeftY2.Location = New System.Drawing.Point(54, 379)
        Me.LblLeftY2.Name = "LblLeftY2"
        Me.LblLeftY2.Size = New System.Drawing.Size(81, 19)
        Me.LblLeftY2.TabIndex = 9
        Me.LblLeftY2.Text = "左側答え"
        '
        'LblRightX
        '
        Me.LblRightX.AutoSize = True
        Me.LblRightX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblRightX.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblRightX.Location = New System.Drawing.Point(317, 495)
        Me.LblRightX.Name = "LblRightX"
        Me.LblRightX.Size = New System.Drawing.Size(81, 19)
        Me.LblRightX.TabIndex = 10
        Me.LblRightX.Text = "右側答え"
        '
        'LblLeftX
        '
        Me.LblLeftX.AutoSize = True
        Me.LblLeftX.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLeftX.Location = New System.Drawing.Point(147, 495)
        Me.LblLeftX.Name = "LblLeftX"
        Me.LblLeftX.Size = New System.Drawing.Size(81, 19)
        Me.LblLeftX.TabIndex = 11
        Me.LblLeftX.Text = "左側答え"
        '
        'LblHaba
        '
        Me.LblHaba.AutoSize = True
        Me.LblHaba.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblHaba.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblHaba.Location = New System.Drawing.Point(258, 463)
        Me.LblHaba.Name = "LblHaba"
        Me.LblHaba.Size = New System.Drawing.Size(75, 19)
        Me.LblHaba.TabIndex = 12
        Me.LblHaba.Text = "幅　答え"
        '
        'LblRightY2
        '
        Me.LblRightY2.AutoSize = True
        Me.LblRightY2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblRightY2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblRightY2.Location = New System.Drawing.Point(446, 334)
        Me.LblRightY2.Name = "LblRightY2"
        Me.LblRightY2.Size = New System.Drawing.Size(81, 19)
        Me.LblRightY2.TabIndex = 13
        Me.LblRightY2.Text = "右側答え"
        '
        'LblRightY1
        '
        Me.LblRightY1.AutoSize = True
        Me.LblRightY1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblRightY1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblRightY1.Location = New System.Drawing.Point(446, 172)
        Me.LblRightY1.Name = "LblRightY1"
        Me.LblRightY1.Size = New System.Drawing.Size(81, 19)
        Me.LblRightY1.TabIndex = 14
        Me.LblRightY1.Text = "右側答え"
        '
        'LblHeight
        '
        Me.LblHeight.AutoSize = True
        Me.LblHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblHeight.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblHeight.Location = New System.Drawing.Point(510, 264)
        Me.LblHeight.Name = "LblHeight"
        Me.LblHeight.Size = New System.Drawing.Size(88, 19)
        Me.LblHeight.TabIndex = 15
        Me.LblHeight.Text = "高さ　答え"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClear.Location = New System.Drawing.Point(622, 340)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(125, 37)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "クリアー"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnExe
        '
        Me.btnExe.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExe.Location = New System.Drawing.Point(622, 392)
        Me.btnExe.Name = "btnExe"
        Me.btnExe.Size = New System.Drawing.Size(125, 37)
        Me.btnExe.TabIndex = 5
        Me.btnExe.Text = "計算"
        Me.btnExe.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(621, 530)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(125, 36)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Blue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(622, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(125, 38)
        Me.Panel2.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(3, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CALCULATE"
        '
        'FormKakudo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(760, 580)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExe)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.LblHeight)
        Me.Controls.Add(Me.LblRightY1)
        Me.Controls.Add(Me.LblRightY2)
        Me.Controls.Add(Me.LblHaba)
        Me.Controls.Add(Me.LblLeftX)
        Me.Controls.Add(Me.LblRightX)
        Me.Controls.Add(Me.LblLeftY2)
        Me.Controls.Add(Me.LblLeftY1)
        Me.Controls.Add(Me.TxtAngle)
        Me.Controls.Add(Me.TxtYoko)
        Me.Controls.Add(Me.TxtTate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormKakudo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "角度計算"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTate As System.Windows.Forms.TextBox
    Friend WithEvents TxtYoko As System.Windows.Forms.TextBox
    Friend WithEvents TxtAngle As System.Windows.Forms.TextBox
    Friend WithEvents LblLeftY1 As System.Windows.Forms.Label
    Friend WithEvents LblLeftY2 As System.Windows.Forms.Label
    Friend WithEvents LblRightX As System.Windows.Forms.Label
    Friend WithEvents LblLeftX As System.Windows.Forms.Label
    Friend WithEvents LblHaba As System.Windows.Forms.Label
    Friend WithEvents LblRightY2 As System.Windows.Forms.Label
    Friend WithEvents LblRightY1 As System.Windows.Forms.Label
    Friend WithEvents LblHeight As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExe As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
