<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mackerel2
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mackerel2))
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
        Me.Button4 = New System.Windows.Forms.Button()
        Me.LblRecord = New System.Windows.Forms.Label()
        Me.LblName = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckSave = New System.Windows.Forms.CheckBox()
        Me.MackerelI = New System.Windows.Forms.Button()
        Me.DataGridViewR = New System.Windows.Forms.DataGridView()
        Me.ReadDataR = New System.Windows.Forms.Button()
        Me.DeleteBtn = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.PictureMackerel = New System.Windows.Forms.PictureBox()
        Me.ReadFromDMC = New System.Windows.Forms.Button()
        Me.SendToDMC = New System.Windows.Forms.Button()
        Me.SPhoto = New System.Windows.Forms.PictureBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureMackerel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "Mackerel Module Phase II DownLoad"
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
        Me.ComboBox1.Location = New System.Drawing.Point(180, 489)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(99, 21)
        Me.ComboBox1.TabIndex = 33
        Me.ComboBox1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(92, 493)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "เลือกนักเรียน"
        Me.Label4.Visible = False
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
        Me.TxtcifNo.Location = New System.Drawing.Point(319, 490)
        Me.TxtcifNo.Name = "TxtcifNo"
        Me.TxtcifNo.Size = New System.Drawing.Size(99, 20)
        Me.TxtcifNo.TabIndex = 43
        Me.TxtcifNo.Visible = False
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
        Me.Label7.Location = New System.Drawing.Point(285, 492)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "PIN"
        Me.Label7.Visible = False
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
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Green
        Me.Button4.Location = New System.Drawing.Point(319, 562)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(96, 23)
        Me.Button4.TabIndex = 63
        Me.Button4.Text = "ค้นหาชื่อสกุล"
        Me.Button4.UseVisualStyleBackColor = True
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(178, 643)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(374, 13)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "สงวนลิขสิทธิ์ตามพระราบัญญัติลิขสิทธิ์ พ.ศ.2537  สร้างสรรค์โดยครูสมศรี  มีสุข"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(227, 659)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(266, 13)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "www.teacher-page.example line-id teacherdemo "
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
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(305, 626)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 165
        Me.Label15.Text = "Compile05/07/2558"
        '
        'CheckSave
        '
        Me.CheckSave.AutoSize = True
        Me.CheckSave.Checked = True
        Me.CheckSave.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckSave.Location = New System.Drawing.Point(640, 629)
        Me.CheckSave.Name = "CheckSave"
        Me.CheckSave.Size = New System.Drawing.Size(73, 17)
        Me.CheckSave.TabIndex = 170
        Me.CheckSave.Text = "AutoSave"
        Me.CheckSave.UseVisualStyleBackColor = True
        '
        'MackerelI
        '
        Me.MackerelI.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.MackerelI.ForeColor = System.Drawing.Color.Green
        Me.MackerelI.Location = New System.Drawing.Point(363, 641)
        Me.MackerelI.Name = "MackerelI"
        Me.MackerelI.Size = New System.Drawing.Size(96, 43)
        Me.MackerelI.TabIndex = 171
        Me.MackerelI.Text = "Mackerel I"
        Me.MackerelI.UseVisualStyleBackColor = True
        Me.MackerelI.Visible = False
        '
        'DataGridViewR
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewR.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewR.Location = New System.Drawing.Point(350, 591)
        Me.DataGridViewR.Name = "DataGridViewR"
        Me.DataGridViewR.Size = New System.Drawing.Size(84, 27)
        Me.DataGridViewR.TabIndex = 172
        Me.DataGridViewR.Visible = False
        '
        'ReadDataR
        '
        Me.ReadDataR.Location = New System.Drawing.Point(465, 641)
        Me.ReadDataR.Name = "ReadDataR"
        Me.ReadDataR.Size = New System.Drawing.Size(75, 23)
        Me.ReadDataR.TabIndex = 173
        Me.ReadDataR.Text = "ReadDataR"
        Me.ReadDataR.UseVisualStyleBackColor = True
        Me.ReadDataR.Visible = False
        '
        'DeleteBtn
        '
        Me.DeleteBtn.Location = New System.Drawing.Point(640, 652)
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.Size = New System.Drawing.Size(75, 23)
        Me.DeleteBtn.TabIndex = 174
        Me.DeleteBtn.Text = "Delete"
        Me.DeleteBtn.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(476, 578)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 23)
        Me.Button1.TabIndex = 175
        Me.Button1.Text = "ID"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(535, 578)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(54, 23)
        Me.Button2.TabIndex = 176
        Me.Button2.Text = "First"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(595, 578)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(55, 23)
        Me.Button5.TabIndex = 177
        Me.Button5.Text = "Last"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(656, 578)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 23)
        Me.Button6.TabIndex = 178
        Me.Button6.Text = "PIN"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(17, 603)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(88, 23)
        Me.Button7.TabIndex = 179
        Me.Button7.Text = "<< Back <<"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(111, 603)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(84, 23)
        Me.Button8.TabIndex = 180
        Me.Button8.Text = ">>Forward >>"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'PictureMackerel
        '
        Me.PictureMackerel.Image = My.Resources.Resources.MK2
        Me.PictureMackerel.Location = New System.Drawing.Point(17, 33)
        Me.PictureMackerel.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureMackerel.Name = "PictureMackerel"
        Me.PictureMackerel.Size = New System.Drawing.Size(1256, 440)
        Me.PictureMackerel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureMackerel.TabIndex = 166
        Me.PictureMackerel.TabStop = False
        '
        'ReadFromDMC
        '
        Me.ReadFromDMC.Image = My.Resources.Resources.Download96
        Me.ReadFromDMC.Location = New System.Drawing.Point(719, 578)
        Me.ReadFromDMC.Name = "ReadFromDMC"
        Me.ReadFromDMC.Size = New System.Drawing.Size(100, 100)
        Me.ReadFromDMC.TabIndex = 167
        Me.ReadFromDMC.UseVisualStyleBackColor = True
        '
        'SendToDMC
        '
        Me.SendToDMC.Enabled = False
        Me.SendToDMC.Image = My.Resources.Resources.mackerel94
        Me.SendToDMC.Location = New System.Drawing.Point(261, 641)
        Me.SendToDMC.Name = "SendToDMC"
        Me.SendToDMC.Size = New System.Drawing.Size(96, 43)
        Me.SendToDMC.TabIndex = 38
        Me.SendToDMC.UseVisualStyleBackColor = True
        Me.SendToDMC.Visible = False
        '
        'SPhoto
        '
        Me.SPhoto.Image = My.Resources.Resources.mackerel
        Me.SPhoto.Location = New System.Drawing.Point(213, 641)
        Me.SPhoto.Margin = New System.Windows.Forms.Padding(2)
        Me.SPhoto.Name = "SPhoto"
        Me.SPhoto.Size = New System.Drawing.Size(43, 40)
        Me.SPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SPhoto.TabIndex = 163
        Me.SPhoto.TabStop = False
        Me.SPhoto.Visible = False
        '
        'Mackerel2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1301, 691)
        Me.Controls.Add(Me.PictureMackerel)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.InputPassword)
        Me.Controls.Add(Me.InputEmail)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtcifNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DeleteBtn)
        Me.Controls.Add(Me.DataGridViewR)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.CheckSave)
        Me.Controls.Add(Me.ReadFromDMC)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblRecord)
        Me.Controls.Add(Me.Button4)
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
        Me.Controls.Add(Me.ReadDataR)
        Me.Controls.Add(Me.MackerelI)
        Me.Controls.Add(Me.SendToDMC)
        Me.Controls.Add(Me.SPhoto)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Mackerel2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mackerel"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureMackerel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPhoto, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LblRecord As System.Windows.Forms.Label
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureMackerel As System.Windows.Forms.PictureBox
    Friend WithEvents ReadFromDMC As System.Windows.Forms.Button
    Friend WithEvents CheckSave As System.Windows.Forms.CheckBox
    Friend WithEvents MackerelI As System.Windows.Forms.Button
    Friend WithEvents DataGridViewR As System.Windows.Forms.DataGridView
    Friend WithEvents ReadDataR As System.Windows.Forms.Button
    Friend WithEvents DeleteBtn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button

End Class
