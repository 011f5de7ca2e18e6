<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mackerel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mackerel))
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.InputPassword = New System.Windows.Forms.TextBox()
        Me.InputEmail = New System.Windows.Forms.TextBox()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextID = New System.Windows.Forms.TextBox()
        Me.TxtfirstNameTh = New System.Windows.Forms.TextBox()
        Me.TxtlastNameTh = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtcifNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtparentFirstNameTh = New System.Windows.Forms.TextBox()
        Me.TxtmotherFirstNameTh = New System.Windows.Forms.TextBox()
        Me.TxtfatherFirstNameTh = New System.Windows.Forms.TextBox()
        Me.TxtparentLastNameTh = New System.Windows.Forms.TextBox()
        Me.TxtmotherLastNameTh = New System.Windows.Forms.TextBox()
        Me.TxtfatherLastNameTh = New System.Windows.Forms.TextBox()
        Me.TxtparentCifNo = New System.Windows.Forms.TextBox()
        Me.txtmotherCifNo = New System.Windows.Forms.TextBox()
        Me.TxtfatherCifNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LblRecord = New System.Windows.Forms.Label()
        Me.LblName = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureMackerel = New System.Windows.Forms.PictureBox()
        Me.SendToDMC = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureMackerel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(1202, 7)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(89, 23)
        Me.btnSubmit.TabIndex = 28
        Me.btnSubmit.Text = "เข้าสู่ระบบ"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'InputPassword
        '
        Me.InputPassword.Location = New System.Drawing.Point(1099, 7)
        Me.InputPassword.Name = "InputPassword"
        Me.InputPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.InputPassword.Size = New System.Drawing.Size(97, 20)
        Me.InputPassword.TabIndex = 27
        '
        'InputEmail
        '
        Me.InputEmail.Location = New System.Drawing.Point(941, 7)
        Me.InputEmail.Name = "InputEmail"
        Me.InputEmail.Size = New System.Drawing.Size(100, 20)
        Me.InputEmail.TabIndex = 26
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(793, 7)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 25
        Me.btnOpen.Text = "Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(430, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(357, 20)
        Me.TextBox1.TabIndex = 24
        Me.TextBox1.Text = "http://portal.bopp-obec.info/obec58/"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 25)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Mackerel Module Phase I UpLoad"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(877, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "ชื่อผู้ใช้งาน"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(1047, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "รหัสผ่าน"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(17, 33)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1274, 440)
        Me.WebBrowser1.TabIndex = 31
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(835, 476)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(454, 202)
        Me.DataGridView1.TabIndex = 32
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(111, 620)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(99, 21)
        Me.ComboBox1.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 623)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "เลือกนักเรียน"
        '
        'TextID
        '
        Me.TextID.Location = New System.Drawing.Point(111, 533)
        Me.TextID.Name = "TextID"
        Me.TextID.Size = New System.Drawing.Size(99, 20)
        Me.TextID.TabIndex = 35
        '
        'TxtfirstNameTh
        '
        Me.TxtfirstNameTh.Location = New System.Drawing.Point(111, 562)
        Me.TxtfirstNameTh.Name = "TxtfirstNameTh"
        Me.TxtfirstNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtfirstNameTh.TabIndex = 36
        '
        'TxtlastNameTh
        '
        Me.TxtlastNameTh.Location = New System.Drawing.Point(216, 562)
        Me.TxtlastNameTh.Name = "TxtlastNameTh"
        Me.TxtlastNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtlastNameTh.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(14, 533)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "หมายเลขนักเรียน"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(14, 562)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "ชื่อ-นามสกุล"
        '
        'TxtcifNo
        '
        Me.TxtcifNo.Location = New System.Drawing.Point(111, 591)
        Me.TxtcifNo.Name = "TxtcifNo"
        Me.TxtcifNo.Size = New System.Drawing.Size(99, 20)
        Me.TxtcifNo.TabIndex = 43
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(451, 542)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "ผู้ปกครอง"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(451, 516)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "มารดา"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(452, 489)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "บิดา"
        '
        'TxtparentFirstNameTh
        '
        Me.TxtparentFirstNameTh.Location = New System.Drawing.Point(509, 542)
        Me.TxtparentFirstNameTh.Name = "TxtparentFirstNameTh"
        Me.TxtparentFirstNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtparentFirstNameTh.TabIndex = 47
        '
        'TxtmotherFirstNameTh
        '
        Me.TxtmotherFirstNameTh.Location = New System.Drawing.Point(509, 516)
        Me.TxtmotherFirstNameTh.Name = "TxtmotherFirstNameTh"
        Me.TxtmotherFirstNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtmotherFirstNameTh.TabIndex = 46
        '
        'TxtfatherFirstNameTh
        '
        Me.TxtfatherFirstNameTh.Location = New System.Drawing.Point(509, 490)
        Me.TxtfatherFirstNameTh.Name = "TxtfatherFirstNameTh"
        Me.TxtfatherFirstNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtfatherFirstNameTh.TabIndex = 45
        '
        'TxtparentLastNameTh
        '
        Me.TxtparentLastNameTh.Location = New System.Drawing.Point(614, 542)
        Me.TxtparentLastNameTh.Name = "TxtparentLastNameTh"
        Me.TxtparentLastNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtparentLastNameTh.TabIndex = 53
        '
        'TxtmotherLastNameTh
        '
        Me.TxtmotherLastNameTh.Location = New System.Drawing.Point(614, 516)
        Me.TxtmotherLastNameTh.Name = "TxtmotherLastNameTh"
        Me.TxtmotherLastNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtmotherLastNameTh.TabIndex = 52
        '
        'TxtfatherLastNameTh
        '
        Me.TxtfatherLastNameTh.Location = New System.Drawing.Point(614, 490)
        Me.TxtfatherLastNameTh.Name = "TxtfatherLastNameTh"
        Me.TxtfatherLastNameTh.Size = New System.Drawing.Size(99, 20)
        Me.TxtfatherLastNameTh.TabIndex = 51
        '
        'TxtparentCifNo
        '
        Me.TxtparentCifNo.Location = New System.Drawing.Point(719, 542)
        Me.TxtparentCifNo.Name = "TxtparentCifNo"
        Me.TxtparentCifNo.Size = New System.Drawing.Size(99, 20)
        Me.TxtparentCifNo.TabIndex = 56
        '
        'txtmotherCifNo
        '
        Me.txtmotherCifNo.Location = New System.Drawing.Point(719, 516)
        Me.txtmotherCifNo.Name = "txtmotherCifNo"
        Me.txtmotherCifNo.Size = New System.Drawing.Size(99, 20)
        Me.txtmotherCifNo.TabIndex = 55
        '
        'TxtfatherCifNo
        '
        Me.TxtfatherCifNo.Location = New System.Drawing.Point(719, 490)
        Me.TxtfatherCifNo.Name = "TxtfatherCifNo"
        Me.TxtfatherCifNo.Size = New System.Drawing.Size(99, 20)
        Me.TxtfatherCifNo.TabIndex = 54
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 594)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "PIN"
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Green
        Me.Button3.Location = New System.Drawing.Point(319, 533)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 23)
        Me.Button3.TabIndex = 62
        Me.Button3.Text = "ค้นหาหมายเลข"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LblRecord
        '
        Me.LblRecord.Location = New System.Drawing.Point(494, 611)
        Me.LblRecord.Name = "LblRecord"
        Me.LblRecord.Size = New System.Drawing.Size(219, 15)
        Me.LblRecord.TabIndex = 64
        Me.LblRecord.Text = "Records"
        Me.LblRecord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblName
        '
        Me.LblName.AutoSize = True
        Me.LblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LblName.ForeColor = System.Drawing.Color.Purple
        Me.LblName.Location = New System.Drawing.Point(13, 486)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(75, 24)
        Me.LblName.TabIndex = 67
        Me.LblName.Text = "โรงเรียน"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(386, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 164
        Me.Label14.Text = "URL"
        '
        'PictureMackerel
        '
        Me.PictureMackerel.Image = My.Resources.Resources.MK1
        Me.PictureMackerel.Location = New System.Drawing.Point(17, 33)
        Me.PictureMackerel.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureMackerel.Name = "PictureMackerel"
        Me.PictureMackerel.Size = New System.Drawing.Size(1256, 440)
        Me.PictureMackerel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureMackerel.TabIndex = 166
        Me.PictureMackerel.TabStop = False
        '
        'SendToDMC
        '
        Me.SendToDMC.Enabled = False
        Me.SendToDMC.Image = My.Resources.Resources.Upload96
        Me.SendToDMC.Location = New System.Drawing.Point(719, 578)
        Me.SendToDMC.Name = "SendToDMC"
        Me.SendToDMC.Size = New System.Drawing.Size(100, 100)
        Me.SendToDMC.TabIndex = 38
        Me.SendToDMC.UseVisualStyleBackColor = True
        '
        'Mackerel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1301, 691)
        Me.Controls.Add(Me.PictureMackerel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.InputPassword)
        Me.Controls.Add(Me.InputEmail)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtcifNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LblRecord)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TxtparentCifNo)
        Me.Controls.Add(Me.txtmotherCifNo)
        Me.Controls.Add(Me.TxtfatherCifNo)
        Me.Controls.Add(Me.TxtparentLastNameTh)
        Me.Controls.Add(Me.TxtmotherLastNameTh)
        Me.Controls.Add(Me.TxtfatherLastNameTh)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtparentFirstNameTh)
        Me.Controls.Add(Me.TxtmotherFirstNameTh)
        Me.Controls.Add(Me.TxtfatherFirstNameTh)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtlastNameTh)
        Me.Controls.Add(Me.TxtfirstNameTh)
        Me.Controls.Add(Me.TextID)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.SendToDMC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Mackerel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mackerel"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureMackerel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents InputPassword As System.Windows.Forms.TextBox
    Friend WithEvents InputEmail As System.Windows.Forms.TextBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextID As System.Windows.Forms.TextBox
    Friend WithEvents TxtfirstNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtlastNameTh As System.Windows.Forms.TextBox
    Friend WithEvents SendToDMC As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtcifNo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtparentFirstNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtmotherFirstNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtfatherFirstNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtparentLastNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtmotherLastNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtfatherLastNameTh As System.Windows.Forms.TextBox
    Friend WithEvents TxtparentCifNo As System.Windows.Forms.TextBox
    Friend WithEvents txtmotherCifNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtfatherCifNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LblRecord As System.Windows.Forms.Label
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureMackerel As System.Windows.Forms.PictureBox

End Class
