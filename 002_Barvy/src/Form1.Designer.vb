Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(112, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 33)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Vyhodnocení"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(80, 432)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 24)
        Me.Button2.TabIndex = 6
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(136, 432)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 24)
        Me.Button3.TabIndex = 7
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(192, 432)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(24, 24)
        Me.Button4.TabIndex = 8
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Purple
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(248, 432)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 24)
        Me.Button5.TabIndex = 9
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(304, 432)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 24)
        Me.Button6.TabIndex = 10
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Green
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Location = New System.Drawing.Point(360, 432)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(23, 24)
        Me.Button9.TabIndex = 13
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.Location = New System.Drawing.Point(416, 432)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 24)
        Me.Button10.TabIndex = 14
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Black
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Location = New System.Drawing.Point(480, 432)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(24, 26)
        Me.Button13.TabIndex = 17
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button13.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(48, 464)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(318, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Seřáď do čtverečků barvy podle tvých představ zleva do prava"
        Me.Label1.Visible = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button14.Location = New System.Drawing.Point(80, 488)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(23, 25)
        Me.Button14.TabIndex = 19
        Me.Button14.UseVisualStyleBackColor = False
        Me.Button14.Visible = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button15.Location = New System.Drawing.Point(136, 488)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(24, 25)
        Me.Button15.TabIndex = 20
        Me.Button15.UseVisualStyleBackColor = False
        Me.Button15.Visible = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button16.Location = New System.Drawing.Point(192, 488)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(24, 25)
        Me.Button16.TabIndex = 21
        Me.Button16.UseVisualStyleBackColor = False
        Me.Button16.Visible = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button17.Location = New System.Drawing.Point(248, 488)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(23, 25)
        Me.Button17.TabIndex = 22
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button18.Location = New System.Drawing.Point(304, 488)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(23, 25)
        Me.Button18.TabIndex = 23
        Me.Button18.UseVisualStyleBackColor = False
        Me.Button18.Visible = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button19.Location = New System.Drawing.Point(360, 488)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(23, 25)
        Me.Button19.TabIndex = 24
        Me.Button19.UseVisualStyleBackColor = False
        Me.Button19.Visible = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button20.Location = New System.Drawing.Point(424, 488)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(23, 25)
        Me.Button20.TabIndex = 25
        Me.Button20.UseVisualStyleBackColor = False
        Me.Button20.Visible = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button21.Location = New System.Drawing.Point(480, 488)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(23, 25)
        Me.Button21.TabIndex = 26
        Me.Button21.UseVisualStyleBackColor = False
        Me.Button21.Visible = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button26.Location = New System.Drawing.Point(488, 432)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(8, 9)
        Me.Button26.TabIndex = 33
        Me.Button26.Text = "Button26"
        Me.Button26.UseVisualStyleBackColor = False
        Me.Button26.Visible = False
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(352, 384)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(112, 33)
        Me.Button27.TabIndex = 34
        Me.Button27.Text = "Tisk"
        Me.Button27.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(293, 21)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Vyber k danému pojmu tři barvy!"
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(232, 384)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(104, 32)
        Me.Button30.TabIndex = 43
        Me.Button30.Text = "Zápis do database"
        Me.Button30.Visible = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Red
        Me.Button28.ForeColor = System.Drawing.Color.Black
        Me.Button28.Location = New System.Drawing.Point(248, 32)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(56, 56)
        Me.Button28.TabIndex = 45
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button31.ForeColor = System.Drawing.Color.Black
        Me.Button31.Location = New System.Drawing.Point(272, 272)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(56, 56)
        Me.Button31.TabIndex = 46
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Green
        Me.Button32.ForeColor = System.Drawing.Color.Black
        Me.Button32.Location = New System.Drawing.Point(128, 72)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(56, 56)
        Me.Button32.TabIndex = 47
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.Yellow
        Me.Button33.ForeColor = System.Drawing.Color.Black
        Me.Button33.Location = New System.Drawing.Point(368, 240)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(56, 56)
        Me.Button33.TabIndex = 48
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.Black
        Me.Button34.ForeColor = System.Drawing.Color.White
        Me.Button34.Location = New System.Drawing.Point(128, 240)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(56, 56)
        Me.Button34.TabIndex = 49
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button35.ForeColor = System.Drawing.Color.Black
        Me.Button35.Location = New System.Drawing.Point(368, 72)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(56, 56)
        Me.Button35.TabIndex = 50
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.Purple
        Me.Button36.ForeColor = System.Drawing.Color.Black
        Me.Button36.Location = New System.Drawing.Point(32, 160)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(56, 56)
        Me.Button36.TabIndex = 51
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button37.ForeColor = System.Drawing.Color.Black
        Me.Button37.Location = New System.Drawing.Point(472, 160)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(56, 56)
        Me.Button37.TabIndex = 52
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(520, 352)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(8, 24)
        Me.Button29.TabIndex = 53
        Me.Button29.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(108, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(344, 51)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(30, 32)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.PreferredColumnWidth = 151
        Me.DataGrid1.RowHeaderWidth = 50
        Me.DataGrid1.Size = New System.Drawing.Size(512, 296)
        Me.DataGrid1.TabIndex = 55
        Me.DataGrid1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(568, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Barvy"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
