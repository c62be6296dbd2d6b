<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtEditor = New System.Windows.Forms.TextBox
        Me.txtFastX = New System.Windows.Forms.TextBox
        Me.txtFastY = New System.Windows.Forms.TextBox
        Me.txtFastZ = New System.Windows.Forms.TextBox
        Me.txtG00Hosei = New System.Windows.Forms.TextBox
        Me.txtG01Hosei = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "エディター："
        '
        'txtEditor
        '
        Me.txtEditor.Location = New System.Drawing.Point(190, 20)
        Me.txtEditor.Name = "txtEditor"
        Me.txtEditor.Size = New System.Drawing.Size(180, 19)
        Me.txtEditor.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "早送り　Ｘ（mm/min）："
        '
        'txtFastX
        '
        Me.txtFastX.Location = New System.Drawing.Point(190, 56)
        Me.txtFastX.Name = "txtFastX"
        Me.txtFastX.Size = New System.Drawing.Size(180, 19)
        Me.txtFastX.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "早送り　Ｙ（mm/min）："
        '
        'txtFastY
        '
        Me.txtFastY.Location = New System.Drawing.Point(190, 92)
        Me.txtFastY.Name = "txtFastY"
        Me.txtFastY.Size = New System.Drawing.Size(180, 19)
        Me.txtFastY.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "早送り　Ｚ（mm/min）："
        '
        'txtFastZ
        '
        Me.txtFastZ.Location = New System.Drawing.Point(190, 128)
        Me.txtFastZ.Name = "txtFastZ"
        Me.txtFastZ.Size = New System.Drawing.Size(180, 19)
        Me.txtFastZ.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Ｇ００補正："
        '
        'txtG00Hosei
        '
        Me.txtG00Hosei.Location = New System.Drawing.Point(190, 164)
        Me.txtG00Hosei.Name = "txtG00Hosei"
        Me.txtG00Hosei.Size = New System.Drawing.Size(180, 19)
        Me.txtG00Hosei.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Ｇ０１補正："
        '
        'txtG01Hosei
        '
        Me.txtG01Hosei.Location = New System.Drawing.Point(190, 200)
        Me.txtG01Hosei.Name = "txtG01Hosei"
        Me.txtG01Hosei.Size = New System.Drawing.Size(180, 19)
        Me.txtG01Hosei.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(190, 245)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 28)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "ＯＫ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(285, 245)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "キャンセル"
        '
        'FormSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 290)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEditor)
        Me.Controls.Add(Me.txtFastX)
        Me.Controls.Add(Me.txtFastY)
        Me.Controls.Add(Me.txtFastZ)
        Me.Controls.Add(Me.txtG00Hosei)
        Me.Controls.Add(Me.txtG01Hosei)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FormSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEditor As System.Windows.Forms.TextBox
    Friend WithEvents txtFastX As System.Windows.Forms.TextBox
    Friend WithEvents txtFastY As System.Windows.Forms.TextBox
    Friend WithEvents txtFastZ As System.Windows.Forms.TextBox
    Friend WithEvents txtG00Hosei As System.Windows.Forms.TextBox
    Friend WithEvents txtG01Hosei As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
