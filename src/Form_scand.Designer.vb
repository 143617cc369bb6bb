<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_scand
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_scand))
        Me.txtdatatype = New System.Windows.Forms.ComboBox()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtpass = New System.Windows.Forms.TextBox()
        Me.Checkuser_and_pass = New System.Windows.Forms.CheckBox()
        Me.txtuser = New System.Windows.Forms.TextBox()
        Me.txtpath = New System.Windows.Forms.TextBox()
        Me.Butshow = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Lab2 = New System.Windows.Forms.Label()
        Me.Buttestcon = New System.Windows.Forms.Button()
        Me.Lab1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtdatatype
        '
        Me.txtdatatype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtdatatype.FormattingEnabled = True
        Me.txtdatatype.Items.AddRange(New Object() {"Access 1997-2003", "Access 2007-2016"})
        Me.txtdatatype.Location = New System.Drawing.Point(147, 93)
        Me.txtdatatype.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdatatype.Name = "txtdatatype"
        Me.txtdatatype.Size = New System.Drawing.Size(234, 27)
        Me.txtdatatype.TabIndex = 0
        '
        'ButOK
        '
        Me.ButOK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButOK.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.ButOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.ButOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButOK.Location = New System.Drawing.Point(426, 427)
        Me.ButOK.Margin = New System.Windows.Forms.Padding(4)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(112, 34)
        Me.ButOK.TabIndex = 2
        Me.ButOK.Text = "دخول"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButCancel
        '
        Me.ButCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButCancel.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.ButCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.ButCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButCancel.Location = New System.Drawing.Point(251, 427)
        Me.ButCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(112, 34)
        Me.ButCancel.TabIndex = 3
        Me.ButCancel.Text = "خروج"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtpass)
        Me.GroupBox1.Controls.Add(Me.Checkuser_and_pass)
        Me.GroupBox1.Controls.Add(Me.txtuser)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 225)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(532, 183)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "بـيـنـات الإتـصـال "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(393, 142)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "كلمة الـمـرور"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(391, 96)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "اسم المستخدم"
        '
        'txtpass
        '
        Me.txtpass.Enabled = False
        Me.txtpass.Location = New System.Drawing.Point(134, 139)
        Me.txtpass.Name = "txtpass"
        Me.txtpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpass.Size = New System.Drawing.Size(234, 26)
        Me.txtpass.TabIndex = 1
        '
        'Checkuser_and_pass
        '
        Me.Checkuser_and_pass.AutoSize = True
        Me.Checkuser_and_pass.Location = New System.Drawing.Point(197, 53)
        Me.Checkuser_and_pass.Name = "Checkuser_and_pass"
        Me.Checkuser_and_pass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Checkuser_and_pass.Size = New System.Drawing.Size(119, 23)
        Me.Checkuser_and_pass.TabIndex = 0
        Me.Checkuser_and_pass.Text = "تـوجد  كلمة مرور"
        Me.Checkuser_and_pass.UseVisualStyleBackColor = True
        '
        'txtuser
        '
        Me.txtuser.Enabled = False
        Me.txtuser.Location = New System.Drawing.Point(134, 93)
        Me.txtuser.Name = "txtuser"
        Me.txtuser.Size = New System.Drawing.Size(234, 26)
        Me.txtuser.TabIndex = 1
        Me.txtuser.Text = "Admin"
        '
        'txtpath
        '
        Me.txtpath.Location = New System.Drawing.Point(147, 141)
        Me.txtpath.Name = "txtpath"
        Me.txtpath.Size = New System.Drawing.Size(234, 26)
        Me.txtpath.TabIndex = 1
        '
        'Butshow
        '
        Me.Butshow.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Butshow.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.Butshow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.Butshow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Butshow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butshow.Location = New System.Drawing.Point(13, 136)
        Me.Butshow.Margin = New System.Windows.Forms.Padding(4)
        Me.Butshow.Name = "Butshow"
        Me.Butshow.Size = New System.Drawing.Size(112, 34)
        Me.Butshow.TabIndex = 2
        Me.Butshow.Text = "..."
        Me.Butshow.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(114, -145)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 34)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Lab2
        '
        Me.Lab2.AutoSize = True
        Me.Lab2.ForeColor = System.Drawing.Color.Red
        Me.Lab2.Location = New System.Drawing.Point(402, 144)
        Me.Lab2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lab2.Name = "Lab2"
        Me.Lab2.Size = New System.Drawing.Size(132, 19)
        Me.Lab2.TabIndex = 4
        Me.Lab2.Text = "مـسـار الـقـاعـدة القديمة"
        '
        'Buttestcon
        '
        Me.Buttestcon.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Buttestcon.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.Buttestcon.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.Buttestcon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Buttestcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttestcon.Location = New System.Drawing.Point(13, 427)
        Me.Buttestcon.Margin = New System.Windows.Forms.Padding(4)
        Me.Buttestcon.Name = "Buttestcon"
        Me.Buttestcon.Size = New System.Drawing.Size(112, 34)
        Me.Buttestcon.TabIndex = 3
        Me.Buttestcon.Text = "أختبار الإتصال"
        Me.Buttestcon.UseVisualStyleBackColor = True
        '
        'Lab1
        '
        Me.Lab1.AutoSize = True
        Me.Lab1.Location = New System.Drawing.Point(429, 96)
        Me.Lab1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lab1.Name = "Lab1"
        Me.Lab1.Size = New System.Drawing.Size(105, 19)
        Me.Lab1.TabIndex = 9
        Me.Lab1.Text = "نـوع قـاعدة البينات"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.access
        Me.PictureBox1.Location = New System.Drawing.Point(1, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(544, 83)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Form_scand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(545, 465)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Lab1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Lab2)
        Me.Controls.Add(Me.txtpath)
        Me.Controls.Add(Me.Buttestcon)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Butshow)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.txtdatatype)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_scand"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "أختيار قواعد البيانات"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtdatatype As System.Windows.Forms.ComboBox
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtpass As System.Windows.Forms.TextBox
    Friend WithEvents txtpath As System.Windows.Forms.TextBox
    Friend WithEvents Checkuser_and_pass As System.Windows.Forms.CheckBox
    Friend WithEvents Butshow As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Lab2 As System.Windows.Forms.Label
    Friend WithEvents txtuser As System.Windows.Forms.TextBox
    Friend WithEvents Buttestcon As System.Windows.Forms.Button
    Friend WithEvents Lab1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
