<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form13
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(12, 12)
        Me.ComboBox1.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 0
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(12, 40)
        Me.ComboBox2.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 1
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(12, 68)
        Me.ComboBox3.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 2
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(12, 96)
        Me.ComboBox4.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 3
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(12, 124)
        Me.ComboBox5.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 4
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(12, 152)
        Me.ComboBox6.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 5
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(12, 180)
        Me.ComboBox7.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.TabIndex = 6
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(12, 208)
        Me.ComboBox8.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.TabIndex = 7
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(12, 236)
        Me.ComboBox9.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.TabIndex = 8
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(12, 264)
        Me.ComboBox10.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.TabIndex = 9
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(12, 292)
        Me.ComboBox11.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.TabIndex = 10
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(12, 320)
        Me.ComboBox12.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.TabIndex = 11
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(12, 348)
        Me.ComboBox13.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.TabIndex = 12
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(12, 376)
        Me.ComboBox14.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.TabIndex = 13
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(12, 404)
        Me.ComboBox15.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(318, 11)
        Me.Button1.Size = New System.Drawing.Size(30, 22)
        Me.Button1.Text = "S"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 15
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(318, 39)
        Me.Button2.Size = New System.Drawing.Size(30, 22)
        Me.Button2.Text = "S"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 16
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(318, 67)
        Me.Button3.Size = New System.Drawing.Size(30, 22)
        Me.Button3.Text = "S"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 17
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(318, 95)
        Me.Button4.Size = New System.Drawing.Size(30, 22)
        Me.Button4.Text = "S"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 18
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(318, 123)
        Me.Button5.Size = New System.Drawing.Size(30, 22)
        Me.Button5.Text = "S"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 19
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(318, 151)
        Me.Button6.Size = New System.Drawing.Size(30, 22)
        Me.Button6.Text = "S"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 20
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(318, 179)
        Me.Button7.Size = New System.Drawing.Size(30, 22)
        Me.Button7.Text = "S"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 21
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(318, 207)
        Me.Button8.Size = New System.Drawing.Size(30, 22)
        Me.Button8.Text = "S"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 22
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(318, 235)
        Me.Button9.Size = New System.Drawing.Size(30, 22)
        Me.Button9.Text = "S"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 23
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(318, 263)
        Me.Button10.Size = New System.Drawing.Size(30, 22)
        Me.Button10.Text = "S"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 24
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(318, 291)
        Me.Button11.Size = New System.Drawing.Size(30, 22)
        Me.Button11.Text = "S"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 25
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(318, 319)
        Me.Button12.Size = New System.Drawing.Size(30, 22)
        Me.Button12.Text = "S"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 26
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(318, 347)
        Me.Button13.Size = New System.Drawing.Size(30, 22)
        Me.Button13.Text = "S"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 27
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(318, 375)
        Me.Button14.Size = New System.Drawing.Size(30, 22)
        Me.Button14.Text = "S"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Name = "Button14"
        Me.Button14.TabIndex = 28
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(318, 403)
        Me.Button15.Size = New System.Drawing.Size(30, 22)
        Me.Button15.Text = "S"
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Name = "Button15"
        Me.Button15.TabIndex = 29
        '
        'Form13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 432)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.ComboBox13)
        Me.Controls.Add(Me.ComboBox14)
        Me.Controls.Add(Me.ComboBox15)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Name = "Form13"
        Me.Text = "自家製原材料の修正・削除"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
End Class
