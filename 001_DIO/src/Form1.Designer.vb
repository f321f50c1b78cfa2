<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnActive = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tbxAVal = New System.Windows.Forms.TextBox()
        Me.tbxAPort = New System.Windows.Forms.TextBox()
        Me.tbxCardIDA = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbxCardIDB = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbxBPort = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbxBVal = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.BoardNo1 = New System.Windows.Forms.TextBox()
        Me.BoardNo2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnActive
        '
        Me.btnActive.Location = New System.Drawing.Point(153, 21)
        Me.btnActive.Name = "btnActive"
        Me.btnActive.Size = New System.Drawing.Size(91, 102)
        Me.btnActive.TabIndex = 269
        Me.btnActive.Text = "Write DO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read DI"
        Me.btnActive.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(36, 283)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(266, 33)
        Me.btnExit.TabIndex = 270
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'tbxAVal
        '
        Me.tbxAVal.Location = New System.Drawing.Point(69, 77)
        Me.tbxAVal.Name = "tbxAVal"
        Me.tbxAVal.Size = New System.Drawing.Size(78, 22)
        Me.tbxAVal.TabIndex = 273
        Me.tbxAVal.Text = "0"
        '
        'tbxAPort
        '
        Me.tbxAPort.Location = New System.Drawing.Point(69, 49)
        Me.tbxAPort.Name = "tbxAPort"
        Me.tbxAPort.Size = New System.Drawing.Size(78, 22)
        Me.tbxAPort.TabIndex = 272
        Me.tbxAPort.Text = "0"
        '
        'tbxCardIDA
        '
        Me.tbxCardIDA.Location = New System.Drawing.Point(69, 21)
        Me.tbxCardIDA.Name = "tbxCardIDA"
        Me.tbxCardIDA.Size = New System.Drawing.Size(78, 22)
        Me.tbxCardIDA.TabIndex = 271
        Me.tbxCardIDA.Text = "1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.BoardNo1)
        Me.GroupBox1.Controls.Add(Me.tbxCardIDA)
        Me.GroupBox1.Controls.Add(Me.btnActive)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tbxAPort)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbxAVal)
        Me.GroupBox1.Location = New System.Drawing.Point(36, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 129)
        Me.GroupBox1.TabIndex = 277
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "WriteDO ReadDI(PISO-DA4/8/16U)-A"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 12)
        Me.Label3.TabIndex = 280
        Me.Label3.Text = "Value(HEX)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 12)
        Me.Label2.TabIndex = 279
        Me.Label2.Text = "Port"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 12)
        Me.Label1.TabIndex = 278
        Me.Label1.Text = "Card ID"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.BoardNo2)
        Me.GroupBox2.Controls.Add(Me.tbxCardIDB)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.tbxBPort)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tbxBVal)
        Me.GroupBox2.Location = New System.Drawing.Point(36, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(266, 130)
        Me.GroupBox2.TabIndex = 281
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "WriteDO ReadDI(PISO-DA4/8/16U)-B"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 12)
        Me.Label4.TabIndex = 280
        Me.Label4.Text = "Value(HEX)"
        '
        'tbxCardIDB
        '
        Me.tbxCardIDB.Location = New System.Drawing.Point(69, 21)
        Me.tbxCardIDB.Name = "tbxCardIDB"
        Me.tbxCardIDB.Size = New System.Drawing.Size(78, 22)
        Me.tbxCardIDB.TabIndex = 271
        Me.tbxCardIDB.Text = "2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(153, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 106)
        Me.Button1.TabIndex = 269
        Me.Button1.Text = "Write DO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read DI"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 12)
        Me.Label5.TabIndex = 279
        Me.Label5.Text = "Port"
        '
        'tbxBPort
        '
        Me.tbxBPort.Location = New System.Drawing.Point(69, 49)
        Me.tbxBPort.Name = "tbxBPort"
        Me.tbxBPort.Size = New System.Drawing.Size(78, 22)
        Me.tbxBPort.TabIndex = 272
        Me.tbxBPort.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 12)
        Me.Label6.TabIndex = 278
        Me.Label6.Text = "Card ID"
        '
        'tbxBVal
        '
        Me.tbxBVal.Location = New System.Drawing.Point(69, 77)
        Me.tbxBVal.Name = "tbxBVal"
        Me.tbxBVal.Size = New System.Drawing.Size(78, 22)
        Me.tbxBVal.TabIndex = 273
        Me.tbxBVal.Text = "0"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Items.AddRange(New Object() {"-----------------SETTING--------------------", "", "Please connect the TTL/DI and ", "the TTL/DO respectively.", "", "Adjust the CardID to 1 and 2, respectively.", "", "Notice:", "The default settings of this demo are ", "designed for PISO-DA4/8/16U.", "", "", "", "", "", "------------------RESULT---------------------", "", "The Card-A always reads the 0x0A ", "no matter the ""Board No"" which it has. ", "", "The Card-B always reads the 0x0B ", "no matter the ""Board No"" which it has. "})
        Me.ListBox1.Location = New System.Drawing.Point(308, 21)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(206, 292)
        Me.ListBox1.TabIndex = 282
        '
        'BoardNo1
        '
        Me.BoardNo1.Location = New System.Drawing.Point(69, 101)
        Me.BoardNo1.Name = "BoardNo1"
        Me.BoardNo1.Size = New System.Drawing.Size(78, 22)
        Me.BoardNo1.TabIndex = 283
        '
        'BoardNo2
        '
        Me.BoardNo2.Location = New System.Drawing.Point(69, 105)
        Me.BoardNo2.Name = "BoardNo2"
        Me.BoardNo2.Size = New System.Drawing.Size(78, 22)
        Me.BoardNo2.TabIndex = 284
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 12)
        Me.Label7.TabIndex = 285
        Me.Label7.Text = "Board No"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 12)
        Me.Label8.TabIndex = 286
        Me.Label8.Text = "Board No"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 338)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Name = "Form1"
        Me.Text = "UniDAQ Digital I/O Demo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnActive As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tbxAVal As System.Windows.Forms.TextBox
    Friend WithEvents tbxAPort As System.Windows.Forms.TextBox
    Friend WithEvents tbxCardIDA As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbxCardIDB As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbxBPort As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbxBVal As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents BoardNo1 As System.Windows.Forms.TextBox
    Friend WithEvents BoardNo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
