Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Pic1 = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox_10 = New System.Windows.Forms.GroupBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.Button21 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox_n1 = New System.Windows.Forms.GroupBox
        Me.Button35 = New System.Windows.Forms.Button
        Me.ListView7 = New System.Windows.Forms.ListView
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.ListView6 = New System.Windows.Forms.ListView
        Me.Button34 = New System.Windows.Forms.Button
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.GroupBox_11 = New System.Windows.Forms.GroupBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.GroupBo_12 = New System.Windows.Forms.GroupBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox_n9 = New System.Windows.Forms.GroupBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.GroupBox_n4 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button26 = New System.Windows.Forms.Button
        Me.CheckedListBox2 = New System.Windows.Forms.CheckedListBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.GroupBox_n3 = New System.Windows.Forms.GroupBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.域名列表 = New System.Windows.Forms.Label
        Me.GroupBox_n2 = New System.Windows.Forms.GroupBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button29 = New System.Windows.Forms.Button
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.GroupBox_n6 = New System.Windows.Forms.GroupBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.GroupBox_n7 = New System.Windows.Forms.GroupBox
        Me.Button32 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.ListView5 = New System.Windows.Forms.ListView
        Me.Label26 = New System.Windows.Forms.Label
        Me.Button31 = New System.Windows.Forms.Button
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.ListView4 = New System.Windows.Forms.ListView
        Me.Button30 = New System.Windows.Forms.Button
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox_n8 = New System.Windows.Forms.GroupBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.Button33 = New System.Windows.Forms.Button
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.label56 = New System.Windows.Forms.Label
        Me.GroupBox_n5 = New System.Windows.Forms.GroupBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Button36 = New System.Windows.Forms.Button
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.GroupBox_17 = New System.Windows.Forms.GroupBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Button37 = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox_20 = New System.Windows.Forms.GroupBox
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Pic1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_10.SuspendLayout()
        Me.GroupBox_n1.SuspendLayout()
        Me.GroupBox_11.SuspendLayout()
        Me.GroupBo_12.SuspendLayout()
        Me.GroupBox_n9.SuspendLayout()
        Me.GroupBox_n4.SuspendLayout()
        Me.GroupBox_n3.SuspendLayout()
        Me.GroupBox_n2.SuspendLayout()
        Me.GroupBox_n6.SuspendLayout()
        Me.GroupBox_n7.SuspendLayout()
        Me.GroupBox_n8.SuspendLayout()
        Me.GroupBox_n5.SuspendLayout()
        Me.GroupBox_17.SuspendLayout()
        Me.GroupBox_20.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pic1
        '
        Me.Pic1.Controls.Add(Me.PictureBox5)
        Me.Pic1.Controls.Add(Me.PictureBox1)
        Me.Pic1.Controls.Add(Me.PictureBox2)
        Me.Pic1.Controls.Add(Me.Label4)
        Me.Pic1.Controls.Add(Me.Label3)
        Me.Pic1.Controls.Add(Me.Label2)
        Me.Pic1.Controls.Add(Me.Label1)
        Me.Pic1.Location = New System.Drawing.Point(-8, 67)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(809, 49)
        Me.Pic1.TabIndex = 0
        Me.Pic1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.home
        Me.PictureBox5.Location = New System.Drawing.Point(420, 10)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 34)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 6
        Me.PictureBox5.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.users
        Me.PictureBox1.Location = New System.Drawing.Point(548, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 34)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.lock
        Me.PictureBox2.Location = New System.Drawing.Point(675, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 34)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(448, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 21)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "网站首页"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(17, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Label3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(575, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "哈客论坛"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(705, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "安全退出"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 122)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(198, 32)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "网站综合查询"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 156)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(198, 32)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "友情连接检查"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 190)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(198, 32)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "PR值批量查询"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(8, 224)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(198, 32)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "百度关键词排名"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 258)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(198, 32)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "伪造原创"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 292)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(198, 32)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = "多种编码转换"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 326)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(198, 32)
        Me.Button7.TabIndex = 12
        Me.Button7.Text = "收录和反链查询"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 360)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(198, 32)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "网站关键词语排名"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 394)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(198, 32)
        Me.Button9.TabIndex = 14
        Me.Button9.Text = "关键词语密度"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(8, 428)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(198, 32)
        Me.Button10.TabIndex = 15
        Me.Button10.Text = "域名备案查询"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(8, 462)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(198, 32)
        Me.Button11.TabIndex = 16
        Me.Button11.Text = "域名Whois查询"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 496)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(198, 32)
        Me.Button12.TabIndex = 24
        Me.Button12.Text = "域名删除时间查询"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(580, 36)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(102, 33)
        Me.Button18.TabIndex = 28
        Me.Button18.Text = "常用小工具"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(479, 36)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(102, 33)
        Me.Button19.TabIndex = 29
        Me.Button19.Text = "友情连接交换"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(681, 36)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(102, 33)
        Me.Button20.TabIndex = 30
        Me.Button20.Text = "合作伙伴"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.A3
        Me.PictureBox4.Location = New System.Drawing.Point(-7, 548)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(806, 25)
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.A2
        Me.PictureBox3.Location = New System.Drawing.Point(-5, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(811, 69)
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'GroupBox_10
        '
        Me.GroupBox_10.Controls.Add(Me.Button13)
        Me.GroupBox_10.Controls.Add(Me.Label8)
        Me.GroupBox_10.Controls.Add(Me.TextBox6)
        Me.GroupBox_10.Controls.Add(Me.Label7)
        Me.GroupBox_10.Controls.Add(Me.Button23)
        Me.GroupBox_10.Controls.Add(Me.Button22)
        Me.GroupBox_10.Controls.Add(Me.TextBox2)
        Me.GroupBox_10.Controls.Add(Me.ListView3)
        Me.GroupBox_10.Controls.Add(Me.Button21)
        Me.GroupBox_10.Controls.Add(Me.TextBox1)
        Me.GroupBox_10.Controls.Add(Me.Label5)
        Me.GroupBox_10.Location = New System.Drawing.Point(215, 117)
        Me.GroupBox_10.Name = "GroupBox_10"
        Me.GroupBox_10.Size = New System.Drawing.Size(570, 411)
        Me.GroupBox_10.TabIndex = 31
        Me.GroupBox_10.TabStop = False
        Me.GroupBox_10.Text = "域名备案查询"
        Me.GroupBox_10.Visible = False
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(473, 117)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(85, 23)
        Me.Button13.TabIndex = 27
        Me.Button13.Text = "导出结果"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "查询结果："
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(8, 71)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox6.Size = New System.Drawing.Size(459, 68)
        Me.TextBox6.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 12)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "批量查询(一行一个域名,最多20个)："
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(473, 71)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(85, 23)
        Me.Button23.TabIndex = 23
        Me.Button23.Text = "批量查询"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(473, 94)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(85, 23)
        Me.Button22.TabIndex = 22
        Me.Button22.Text = "导入列表"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 383)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(550, 21)
        Me.TextBox2.TabIndex = 20
        Me.TextBox2.Text = "操作状态:准备就绪..."
        '
        'ListView3
        '
        Me.ListView3.Location = New System.Drawing.Point(8, 157)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(550, 225)
        Me.ListView3.TabIndex = 19
        Me.ListView3.UseCompatibleStateImageBehavior = False
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(473, 28)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(85, 23)
        Me.Button21.TabIndex = 3
        Me.Button21.Text = "查询"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 30)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(459, 21)
        Me.TextBox1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "域名："
        '
        'GroupBox_n1
        '
        Me.GroupBox_n1.Controls.Add(Me.Button35)
        Me.GroupBox_n1.Controls.Add(Me.ListView7)
        Me.GroupBox_n1.Controls.Add(Me.TextBox44)
        Me.GroupBox_n1.Controls.Add(Me.TextBox43)
        Me.GroupBox_n1.Controls.Add(Me.TextBox42)
        Me.GroupBox_n1.Controls.Add(Me.TextBox41)
        Me.GroupBox_n1.Controls.Add(Me.Label31)
        Me.GroupBox_n1.Controls.Add(Me.TextBox40)
        Me.GroupBox_n1.Controls.Add(Me.TextBox39)
        Me.GroupBox_n1.Controls.Add(Me.Label30)
        Me.GroupBox_n1.Controls.Add(Me.TextBox38)
        Me.GroupBox_n1.Controls.Add(Me.ListView6)
        Me.GroupBox_n1.Controls.Add(Me.Button34)
        Me.GroupBox_n1.Controls.Add(Me.TextBox37)
        Me.GroupBox_n1.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n1.Name = "GroupBox_n1"
        Me.GroupBox_n1.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n1.TabIndex = 46
        Me.GroupBox_n1.TabStop = False
        Me.GroupBox_n1.Text = "综合查询"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(511, 14)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(50, 23)
        Me.Button35.TabIndex = 13
        Me.Button35.Text = "导出"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'ListView7
        '
        Me.ListView7.Location = New System.Drawing.Point(12, 312)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(549, 66)
        Me.ListView7.TabIndex = 12
        Me.ListView7.UseCompatibleStateImageBehavior = False
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(207, 212)
        Me.TextBox44.Multiline = True
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox44.Size = New System.Drawing.Size(354, 97)
        Me.TextBox44.TabIndex = 11
        Me.TextBox44.Text = "WHOIS信息：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(11, 212)
        Me.TextBox43.Multiline = True
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox43.Size = New System.Drawing.Size(190, 97)
        Me.TextBox43.TabIndex = 10
        Me.TextBox43.Text = "近一周日均IP量：0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "近一周日均PV量：0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "近一月日均IP量：0" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "近一月日均PV量：0"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(274, 39)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(287, 21)
        Me.TextBox42.TabIndex = 9
        Me.TextBox42.Text = "物理地址:"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(45, 39)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(223, 21)
        Me.TextBox41.TabIndex = 7
        Me.TextBox41.Text = "IP地址:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 12)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "其他:"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(368, 15)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(86, 21)
        Me.TextBox40.TabIndex = 6
        Me.TextBox40.Text = "搜狗评级：0"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(274, 15)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(86, 21)
        Me.TextBox39.TabIndex = 5
        Me.TextBox39.Text = "谷歌PR：0"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 12)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "域名:"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(44, 15)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(224, 21)
        Me.TextBox38.TabIndex = 3
        '
        'ListView6
        '
        Me.ListView6.Location = New System.Drawing.Point(12, 63)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(549, 143)
        Me.ListView6.TabIndex = 2
        Me.ListView6.UseCompatibleStateImageBehavior = False
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(460, 14)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(50, 23)
        Me.Button34.TabIndex = 1
        Me.Button34.Text = "查询"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(12, 383)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox37.Size = New System.Drawing.Size(549, 21)
        Me.TextBox37.TabIndex = 0
        Me.TextBox37.Text = "操作状态:准备就绪..."
        '
        'GroupBox_11
        '
        Me.GroupBox_11.Controls.Add(Me.TextBox5)
        Me.GroupBox_11.Controls.Add(Me.TextBox4)
        Me.GroupBox_11.Controls.Add(Me.Button24)
        Me.GroupBox_11.Controls.Add(Me.TextBox3)
        Me.GroupBox_11.Controls.Add(Me.Label6)
        Me.GroupBox_11.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_11.Name = "GroupBox_11"
        Me.GroupBox_11.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_11.TabIndex = 36
        Me.GroupBox_11.TabStop = False
        Me.GroupBox_11.Text = "域名Whois查询"
        Me.GroupBox_11.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(11, 384)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(550, 21)
        Me.TextBox5.TabIndex = 38
        Me.TextBox5.Text = "操作状态:准备就绪..."
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(11, 45)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(550, 332)
        Me.TextBox4.TabIndex = 37
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(476, 16)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(85, 23)
        Me.Button24.TabIndex = 6
        Me.Button24.Text = "查询"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(44, 17)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(426, 21)
        Me.TextBox3.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "域名："
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        '
        'GroupBo_12
        '
        Me.GroupBo_12.Controls.Add(Me.Button15)
        Me.GroupBo_12.Controls.Add(Me.ComboBox2)
        Me.GroupBo_12.Controls.Add(Me.ComboBox1)
        Me.GroupBo_12.Controls.Add(Me.TextBox10)
        Me.GroupBo_12.Controls.Add(Me.TextBox7)
        Me.GroupBo_12.Controls.Add(Me.TextBox8)
        Me.GroupBo_12.Controls.Add(Me.Button14)
        Me.GroupBo_12.Controls.Add(Me.TextBox9)
        Me.GroupBo_12.Controls.Add(Me.Label9)
        Me.GroupBo_12.Location = New System.Drawing.Point(212, 117)
        Me.GroupBo_12.Name = "GroupBo_12"
        Me.GroupBo_12.Size = New System.Drawing.Size(573, 411)
        Me.GroupBo_12.TabIndex = 37
        Me.GroupBo_12.TabStop = False
        Me.GroupBo_12.Text = "域名删除时间查询"
        Me.GroupBo_12.Visible = False
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(419, 179)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(142, 23)
        Me.Button15.TabIndex = 47
        Me.Button15.Text = "导出查询列表"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(223, 181)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(190, 20)
        Me.ComboBox2.TabIndex = 46
        Me.ComboBox2.Text = "CN到期域名删除列表"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(11, 181)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(190, 20)
        Me.ComboBox1.TabIndex = 45
        Me.ComboBox1.Text = "国际到期域名删除列表"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(11, 209)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox10.Size = New System.Drawing.Size(550, 168)
        Me.TextBox10.TabIndex = 44
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(11, 384)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(550, 21)
        Me.TextBox7.TabIndex = 43
        Me.TextBox7.Text = "操作状态:准备就绪..."
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(12, 46)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox8.Size = New System.Drawing.Size(550, 127)
        Me.TextBox8.TabIndex = 42
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(477, 17)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(85, 23)
        Me.Button14.TabIndex = 41
        Me.Button14.Text = "查询"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(117, 18)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(354, 21)
        Me.TextBox9.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 12)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "域名：http://www."
        '
        'GroupBox_n9
        '
        Me.GroupBox_n9.Controls.Add(Me.TextBox14)
        Me.GroupBox_n9.Controls.Add(Me.TextBox13)
        Me.GroupBox_n9.Controls.Add(Me.Label11)
        Me.GroupBox_n9.Controls.Add(Me.TextBox11)
        Me.GroupBox_n9.Controls.Add(Me.Button16)
        Me.GroupBox_n9.Controls.Add(Me.TextBox12)
        Me.GroupBox_n9.Controls.Add(Me.Label10)
        Me.GroupBox_n9.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n9.Name = "GroupBox_n9"
        Me.GroupBox_n9.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n9.TabIndex = 38
        Me.GroupBox_n9.TabStop = False
        Me.GroupBox_n9.Text = "关键词语密度分析"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(9, 383)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(550, 21)
        Me.TextBox14.TabIndex = 49
        Me.TextBox14.Text = "操作状态:准备就绪..."
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(70, 44)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(400, 21)
        Me.TextBox13.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "关键词语："
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(9, 76)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox11.Size = New System.Drawing.Size(550, 301)
        Me.TextBox11.TabIndex = 46
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(476, 16)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(85, 49)
        Me.Button16.TabIndex = 45
        Me.Button16.Text = "查询"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(70, 17)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(400, 21)
        Me.TextBox12.TabIndex = 43
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "分析域名："
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(375, 16)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 23)
        Me.Button25.TabIndex = 39
        Me.Button25.Text = "查询"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'GroupBox_n4
        '
        Me.GroupBox_n4.Controls.Add(Me.CheckBox4)
        Me.GroupBox_n4.Controls.Add(Me.CheckBox3)
        Me.GroupBox_n4.Controls.Add(Me.Label13)
        Me.GroupBox_n4.Controls.Add(Me.Button26)
        Me.GroupBox_n4.Controls.Add(Me.CheckedListBox2)
        Me.GroupBox_n4.Controls.Add(Me.ListView1)
        Me.GroupBox_n4.Controls.Add(Me.TextBox17)
        Me.GroupBox_n4.Controls.Add(Me.Label12)
        Me.GroupBox_n4.Controls.Add(Me.TextBox15)
        Me.GroupBox_n4.Controls.Add(Me.Button25)
        Me.GroupBox_n4.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n4.Name = "GroupBox_n4"
        Me.GroupBox_n4.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n4.TabIndex = 40
        Me.GroupBox_n4.TabStop = False
        Me.GroupBox_n4.Text = "百度关键词排名 - 只显示最前100条"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(489, 243)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox4.TabIndex = 49
        Me.CheckBox4.Text = "全部反选"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(409, 243)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox3.TabIndex = 48
        Me.CheckBox3.Text = "全部选择"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 247)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 12)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "相关热门关键词："
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(455, 16)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(106, 23)
        Me.Button26.TabIndex = 46
        Me.Button26.Text = "导出选选中项"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'CheckedListBox2
        '
        Me.CheckedListBox2.FormattingEnabled = True
        Me.CheckedListBox2.HorizontalScrollbar = True
        Me.CheckedListBox2.Location = New System.Drawing.Point(12, 262)
        Me.CheckedListBox2.MultiColumn = True
        Me.CheckedListBox2.Name = "CheckedListBox2"
        Me.CheckedListBox2.Size = New System.Drawing.Size(549, 116)
        Me.CheckedListBox2.TabIndex = 45
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(12, 45)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(549, 196)
        Me.ListView1.TabIndex = 44
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(12, 384)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(550, 21)
        Me.TextBox17.TabIndex = 43
        Me.TextBox17.Text = "操作状态:准备就绪..."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 12)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "要查询的关键词："
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(117, 18)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(252, 21)
        Me.TextBox15.TabIndex = 40
        '
        'GroupBox_n3
        '
        Me.GroupBox_n3.Controls.Add(Me.RichTextBox1)
        Me.GroupBox_n3.Controls.Add(Me.Button28)
        Me.GroupBox_n3.Controls.Add(Me.Button27)
        Me.GroupBox_n3.Controls.Add(Me.TextBox19)
        Me.GroupBox_n3.Controls.Add(Me.TextBox18)
        Me.GroupBox_n3.Controls.Add(Me.Label14)
        Me.GroupBox_n3.Controls.Add(Me.域名列表)
        Me.GroupBox_n3.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n3.Name = "GroupBox_n3"
        Me.GroupBox_n3.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n3.TabIndex = 41
        Me.GroupBox_n3.TabStop = False
        Me.GroupBox_n3.Text = "PR值批量查询"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(11, 39)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.RichTextBox1.Size = New System.Drawing.Size(548, 168)
        Me.RichTextBox1.TabIndex = 50
        Me.RichTextBox1.Text = ""
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(454, 12)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(105, 23)
        Me.Button28.TabIndex = 49
        Me.Button28.Text = "清空列表"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(345, 12)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(105, 23)
        Me.Button27.TabIndex = 48
        Me.Button27.Text = "开始查询"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(12, 380)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(547, 21)
        Me.TextBox19.TabIndex = 47
        Me.TextBox19.Text = "操作状态:准备就绪..."
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(12, 224)
        Me.TextBox18.Multiline = True
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox18.Size = New System.Drawing.Size(547, 153)
        Me.TextBox18.TabIndex = 46
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 209)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "查询结果："
        '
        '域名列表
        '
        Me.域名列表.AutoSize = True
        Me.域名列表.Location = New System.Drawing.Point(10, 17)
        Me.域名列表.Name = "域名列表"
        Me.域名列表.Size = New System.Drawing.Size(329, 12)
        Me.域名列表.TabIndex = 43
        Me.域名列表.Text = "域名(不需要带http://和/，比如 www.baidu.com)，一行一个"
        '
        'GroupBox_n2
        '
        Me.GroupBox_n2.Controls.Add(Me.TextBox20)
        Me.GroupBox_n2.Controls.Add(Me.TextBox21)
        Me.GroupBox_n2.Controls.Add(Me.Label15)
        Me.GroupBox_n2.Controls.Add(Me.Button29)
        Me.GroupBox_n2.Controls.Add(Me.TextBox16)
        Me.GroupBox_n2.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n2.Name = "GroupBox_n2"
        Me.GroupBox_n2.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n2.TabIndex = 42
        Me.GroupBox_n2.TabStop = False
        Me.GroupBox_n2.Text = "友情连接检查"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(70, 15)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(400, 21)
        Me.TextBox20.TabIndex = 46
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(9, 383)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(550, 21)
        Me.TextBox21.TabIndex = 48
        Me.TextBox21.Text = "操作状态:准备就绪..."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "检查域名："
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(476, 14)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(83, 23)
        Me.Button29.TabIndex = 45
        Me.Button29.Text = "开始检查"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(9, 42)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox16.Size = New System.Drawing.Size(550, 335)
        Me.TextBox16.TabIndex = 44
        '
        'GroupBox_n6
        '
        Me.GroupBox_n6.Controls.Add(Me.CheckBox7)
        Me.GroupBox_n6.Controls.Add(Me.CheckBox6)
        Me.GroupBox_n6.Controls.Add(Me.CheckBox5)
        Me.GroupBox_n6.Controls.Add(Me.TextBox29)
        Me.GroupBox_n6.Controls.Add(Me.Label23)
        Me.GroupBox_n6.Controls.Add(Me.Label24)
        Me.GroupBox_n6.Controls.Add(Me.TextBox30)
        Me.GroupBox_n6.Controls.Add(Me.TextBox27)
        Me.GroupBox_n6.Controls.Add(Me.Label21)
        Me.GroupBox_n6.Controls.Add(Me.Label22)
        Me.GroupBox_n6.Controls.Add(Me.TextBox28)
        Me.GroupBox_n6.Controls.Add(Me.TextBox25)
        Me.GroupBox_n6.Controls.Add(Me.Label19)
        Me.GroupBox_n6.Controls.Add(Me.Label20)
        Me.GroupBox_n6.Controls.Add(Me.TextBox26)
        Me.GroupBox_n6.Controls.Add(Me.TextBox24)
        Me.GroupBox_n6.Controls.Add(Me.Label18)
        Me.GroupBox_n6.Controls.Add(Me.Label17)
        Me.GroupBox_n6.Controls.Add(Me.TextBox23)
        Me.GroupBox_n6.Controls.Add(Me.Label16)
        Me.GroupBox_n6.Controls.Add(Me.TextBox22)
        Me.GroupBox_n6.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n6.Name = "GroupBox_n6"
        Me.GroupBox_n6.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n6.TabIndex = 43
        Me.GroupBox_n6.TabStop = False
        Me.GroupBox_n6.Text = "多种编码转换"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(228, 320)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox7.TabIndex = 64
        Me.CheckBox7.Text = "还原"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(510, 231)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox6.TabIndex = 63
        Me.CheckBox6.Text = "大写"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(228, 231)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox5.TabIndex = 62
        Me.CheckBox5.Text = "大写"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(292, 336)
        Me.TextBox29.Multiline = True
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox29.Size = New System.Drawing.Size(267, 68)
        Me.TextBox29.TabIndex = 61
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(290, 321)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 12)
        Me.Label23.TabIndex = 60
        Me.Label23.Text = "字符编码："
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 321)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "BASE64："
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(12, 336)
        Me.TextBox30.Multiline = True
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox30.Size = New System.Drawing.Size(265, 68)
        Me.TextBox30.TabIndex = 58
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(291, 247)
        Me.TextBox27.Multiline = True
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox27.Size = New System.Drawing.Size(267, 68)
        Me.TextBox27.TabIndex = 57
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(289, 232)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "MD5-16："
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 232)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = "MD5-32："
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(11, 247)
        Me.TextBox28.Multiline = True
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox28.Size = New System.Drawing.Size(265, 68)
        Me.TextBox28.TabIndex = 54
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(292, 157)
        Me.TextBox25.Multiline = True
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox25.Size = New System.Drawing.Size(267, 68)
        Me.TextBox25.TabIndex = 53
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(290, 142)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "ASC编码："
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 142)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "HEX编码："
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(12, 157)
        Me.TextBox26.Multiline = True
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox26.Size = New System.Drawing.Size(265, 68)
        Me.TextBox26.TabIndex = 50
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(292, 71)
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox24.Size = New System.Drawing.Size(267, 68)
        Me.TextBox24.TabIndex = 49
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(290, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "SQL编码："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 47
        Me.Label17.Text = "URL编码："
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(12, 71)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox23.Size = New System.Drawing.Size(265, 68)
        Me.TextBox23.TabIndex = 46
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "要转的："
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(11, 31)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox22.Size = New System.Drawing.Size(548, 21)
        Me.TextBox22.TabIndex = 44
        '
        'GroupBox_n7
        '
        Me.GroupBox_n7.Controls.Add(Me.Button32)
        Me.GroupBox_n7.Controls.Add(Me.Label27)
        Me.GroupBox_n7.Controls.Add(Me.ListView5)
        Me.GroupBox_n7.Controls.Add(Me.Label26)
        Me.GroupBox_n7.Controls.Add(Me.Button31)
        Me.GroupBox_n7.Controls.Add(Me.TextBox32)
        Me.GroupBox_n7.Controls.Add(Me.ListView4)
        Me.GroupBox_n7.Controls.Add(Me.Button30)
        Me.GroupBox_n7.Controls.Add(Me.TextBox31)
        Me.GroupBox_n7.Controls.Add(Me.Label25)
        Me.GroupBox_n7.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n7.Name = "GroupBox_n7"
        Me.GroupBox_n7.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n7.TabIndex = 44
        Me.GroupBox_n7.TabStop = False
        Me.GroupBox_n7.Text = "网站反链查询"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(487, 16)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(75, 23)
        Me.Button32.TabIndex = 48
        Me.Button32.Text = "导出结果"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 212)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(113, 12)
        Me.Label27.TabIndex = 47
        Me.Label27.Text = "各大搜索引擎反链："
        '
        'ListView5
        '
        Me.ListView5.Location = New System.Drawing.Point(9, 232)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(552, 145)
        Me.ListView5.TabIndex = 46
        Me.ListView5.UseCompatibleStateImageBehavior = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 42)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 12)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "各大搜索引擎收录："
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(274, 16)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(116, 23)
        Me.Button31.TabIndex = 5
        Me.Button31.Text = "查询收录和反链"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(9, 383)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(552, 21)
        Me.TextBox32.TabIndex = 4
        Me.TextBox32.Text = "操作状态:准备就绪..."
        '
        'ListView4
        '
        Me.ListView4.Location = New System.Drawing.Point(9, 62)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(552, 145)
        Me.ListView4.TabIndex = 3
        Me.ListView4.UseCompatibleStateImageBehavior = False
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(396, 16)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(85, 23)
        Me.Button30.TabIndex = 2
        Me.Button30.Text = "清空结果"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(69, 18)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(199, 21)
        Me.TextBox31.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "查询域名："
        '
        'GroupBox_n8
        '
        Me.GroupBox_n8.Controls.Add(Me.TextBox36)
        Me.GroupBox_n8.Controls.Add(Me.Label28)
        Me.GroupBox_n8.Controls.Add(Me.TextBox35)
        Me.GroupBox_n8.Controls.Add(Me.Button33)
        Me.GroupBox_n8.Controls.Add(Me.TextBox34)
        Me.GroupBox_n8.Controls.Add(Me.TextBox33)
        Me.GroupBox_n8.Controls.Add(Me.Label29)
        Me.GroupBox_n8.Controls.Add(Me.label56)
        Me.GroupBox_n8.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n8.Name = "GroupBox_n8"
        Me.GroupBox_n8.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n8.TabIndex = 45
        Me.GroupBox_n8.TabStop = False
        Me.GroupBox_n8.Text = "网站关键词排名"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(70, 71)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(401, 21)
        Me.TextBox36.TabIndex = 52
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(7, 76)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 59
        Me.Label28.Text = "百度排名："
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(9, 380)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(552, 21)
        Me.TextBox35.TabIndex = 58
        Me.TextBox35.Text = "操作状态:准备就绪..."
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(476, 17)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(85, 45)
        Me.Button33.TabIndex = 50
        Me.Button33.Text = "查询排名"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(70, 44)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(401, 21)
        Me.TextBox34.TabIndex = 49
        Me.TextBox34.Text = "www.sample-site.example"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(70, 17)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(400, 21)
        Me.TextBox33.TabIndex = 46
        Me.TextBox33.Text = "dorrevel"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 12)
        Me.Label29.TabIndex = 48
        Me.Label29.Text = "查询网址："
        '
        'label56
        '
        Me.label56.AutoSize = True
        Me.label56.Location = New System.Drawing.Point(7, 21)
        Me.label56.Name = "label56"
        Me.label56.Size = New System.Drawing.Size(65, 12)
        Me.label56.TabIndex = 47
        Me.label56.Text = "关键词语："
        '
        'GroupBox_n5
        '
        Me.GroupBox_n5.Controls.Add(Me.TextBox46)
        Me.GroupBox_n5.Controls.Add(Me.Button36)
        Me.GroupBox_n5.Controls.Add(Me.TextBox47)
        Me.GroupBox_n5.Controls.Add(Me.Label33)
        Me.GroupBox_n5.Controls.Add(Me.Label32)
        Me.GroupBox_n5.Controls.Add(Me.CheckBox1)
        Me.GroupBox_n5.Controls.Add(Me.TextBox45)
        Me.GroupBox_n5.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_n5.Name = "GroupBox_n5"
        Me.GroupBox_n5.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_n5.TabIndex = 47
        Me.GroupBox_n5.TabStop = False
        Me.GroupBox_n5.Text = "伪造原创"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(6, 213)
        Me.TextBox46.Multiline = True
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox46.Size = New System.Drawing.Size(561, 191)
        Me.TextBox46.TabIndex = 50
        '
        'Button36
        '
        Me.Button36.Enabled = False
        Me.Button36.Location = New System.Drawing.Point(455, 15)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(111, 32)
        Me.Button36.TabIndex = 55
        Me.Button36.Text = "伪造内容"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(6, 314)
        Me.TextBox47.Multiline = True
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox47.Size = New System.Drawing.Size(561, 91)
        Me.TextBox47.TabIndex = 53
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 198)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(65, 12)
        Me.Label33.TabIndex = 52
        Me.Label33.Text = "伪造后效果"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(173, 12)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "请输入单词、单词之间空格隔开"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 17)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1.TabIndex = 49
        Me.CheckBox1.Text = "挂载同义词库"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(6, 53)
        Me.TextBox45.Multiline = True
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox45.Size = New System.Drawing.Size(561, 142)
        Me.TextBox45.TabIndex = 48
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(378, 36)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(102, 33)
        Me.Button17.TabIndex = 27
        Me.Button17.Text = "百度权重查询"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'GroupBox_17
        '
        Me.GroupBox_17.Controls.Add(Me.TextBox49)
        Me.GroupBox_17.Controls.Add(Me.TextBox48)
        Me.GroupBox_17.Controls.Add(Me.Label35)
        Me.GroupBox_17.Controls.Add(Me.Label34)
        Me.GroupBox_17.Controls.Add(Me.Button37)
        Me.GroupBox_17.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_17.Name = "GroupBox_17"
        Me.GroupBox_17.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_17.TabIndex = 48
        Me.GroupBox_17.TabStop = False
        Me.GroupBox_17.Text = "百度权重查询"
        Me.GroupBox_17.Visible = False
        '
        'TextBox49
        '
        Me.TextBox49.Enabled = False
        Me.TextBox49.Location = New System.Drawing.Point(15, 179)
        Me.TextBox49.Multiline = True
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(543, 219)
        Me.TextBox49.TabIndex = 53
        Me.TextBox49.Text = "其他内容开发中..."
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(50, 18)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(319, 21)
        Me.TextBox48.TabIndex = 52
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(13, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 12)
        Me.Label35.TabIndex = 51
        Me.Label35.Text = "域名："
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 60.0!)
        Me.Label34.Location = New System.Drawing.Point(45, 68)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(474, 80)
        Me.Label34.TabIndex = 50
        Me.Label34.Text = "百度权重：0"
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(375, 16)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(75, 23)
        Me.Button37.TabIndex = 49
        Me.Button37.Text = "权重查询"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 532)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(83, 12)
        Me.LinkLabel1.TabIndex = 53
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "走马灯广告..."
        Me.LinkLabel1.Visible = False
        '
        'GroupBox_20
        '
        Me.GroupBox_20.Controls.Add(Me.WebBrowser1)
        Me.GroupBox_20.Location = New System.Drawing.Point(212, 117)
        Me.GroupBox_20.Name = "GroupBox_20"
        Me.GroupBox_20.Size = New System.Drawing.Size(573, 411)
        Me.GroupBox_20.TabIndex = 54
        Me.GroupBox_20.TabStop = False
        Me.GroupBox_20.Text = "合作伙伴"
        Me.GroupBox_20.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(14, 21)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(547, 377)
        Me.WebBrowser1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Pic1)
        Me.Controls.Add(Me.GroupBox_n1)
        Me.Controls.Add(Me.GroupBox_10)
        Me.Controls.Add(Me.GroupBox_n2)
        Me.Controls.Add(Me.GroupBox_n3)
        Me.Controls.Add(Me.GroupBox_n8)
        Me.Controls.Add(Me.GroupBox_n4)
        Me.Controls.Add(Me.GroupBox_n7)
        Me.Controls.Add(Me.GroupBox_n6)
        Me.Controls.Add(Me.GroupBox_n9)
        Me.Controls.Add(Me.GroupBox_n5)
        Me.Controls.Add(Me.GroupBo_12)
        Me.Controls.Add(Me.GroupBox_11)
        Me.Controls.Add(Me.GroupBox_20)
        Me.Controls.Add(Me.GroupBox_17)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 600)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Pic1.ResumeLayout(False)
        Me.Pic1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_10.ResumeLayout(False)
        Me.GroupBox_10.PerformLayout()
        Me.GroupBox_n1.ResumeLayout(False)
        Me.GroupBox_n1.PerformLayout()
        Me.GroupBox_11.ResumeLayout(False)
        Me.GroupBox_11.PerformLayout()
        Me.GroupBo_12.ResumeLayout(False)
        Me.GroupBo_12.PerformLayout()
        Me.GroupBox_n9.ResumeLayout(False)
        Me.GroupBox_n9.PerformLayout()
        Me.GroupBox_n4.ResumeLayout(False)
        Me.GroupBox_n4.PerformLayout()
        Me.GroupBox_n3.ResumeLayout(False)
        Me.GroupBox_n3.PerformLayout()
        Me.GroupBox_n2.ResumeLayout(False)
        Me.GroupBox_n2.PerformLayout()
        Me.GroupBox_n6.ResumeLayout(False)
        Me.GroupBox_n6.PerformLayout()
        Me.GroupBox_n7.ResumeLayout(False)
        Me.GroupBox_n7.PerformLayout()
        Me.GroupBox_n8.ResumeLayout(False)
        Me.GroupBox_n8.PerformLayout()
        Me.GroupBox_n5.ResumeLayout(False)
        Me.GroupBox_n5.PerformLayout()
        Me.GroupBox_17.ResumeLayout(False)
        Me.GroupBox_17.PerformLayout()
        Me.GroupBox_20.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pic1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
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
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_n1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents GroupBo_12 As System.Windows.Forms.GroupBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_n9 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents GroupBox_n4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents CheckedListBox2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_n3 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_n2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_n6 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_n7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_n8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_n5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents GroupBox_17 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents GroupBox_20 As System.Windows.Forms.GroupBox
    Friend WithEvents 域名列表 As System.Windows.Forms.Label
    ''' <summary>Set to "YL" on YL's own thread while it runs PR, so PR writes to the friend-link box; a Button27 query on its own thread still sees it empty.</summary>
    <ThreadStatic> Private Shared BZ As String
End Class
