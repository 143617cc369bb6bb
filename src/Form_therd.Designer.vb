<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_therd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_therd))
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dataone = New System.Windows.Forms.Label()
        Me.datatow = New System.Windows.Forms.Label()
        Me.TextOther = New System.Windows.Forms.TextBox()
        Me.ButPrint = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadnewFilde = New System.Windows.Forms.RadioButton()
        Me.RadoldFilde = New System.Windows.Forms.RadioButton()
        Me.RadnewTable = New System.Windows.Forms.RadioButton()
        Me.RadoldTable = New System.Windows.Forms.RadioButton()
        Me.RadAllreport = New System.Windows.Forms.RadioButton()
        Me.RaddfrFilde = New System.Windows.Forms.RadioButton()
        Me.RadsamFilde = New System.Windows.Forms.RadioButton()
        Me.RaddfrTable = New System.Windows.Forms.RadioButton()
        Me.RadsamTable = New System.Windows.Forms.RadioButton()
        Me.ButSave = New System.Windows.Forms.Button()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3})
        Me.DataGridView3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.DataGridView3.Location = New System.Drawing.Point(801, 317)
        Me.DataGridView3.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(314, 127)
        Me.DataGridView3.TabIndex = 610
        '
        'Column2
        '
        Me.Column2.FillWeight = 162.4366!
        Me.Column2.HeaderText = "أسم الحقل"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.FillWeight = 106.8051!
        Me.Column3.HeaderText = "النوع"
        Me.Column3.Name = "Column3"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView2.Location = New System.Drawing.Point(801, 31)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Size = New System.Drawing.Size(314, 250)
        Me.DataGridView2.TabIndex = 609
        '
        'Column1
        '
        Me.Column1.HeaderText = "اسماء الجداول"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(994, 290)
        Me.Label15.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 19)
        Me.Label15.TabIndex = 608
        Me.Label15.Text = "الحقول / نوع الحقل"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(989, 9)
        Me.Label12.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 19)
        Me.Label12.TabIndex = 607
        Me.Label12.Text = "جـداول القاعدة الأولى"
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButOK.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.ButOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.ButOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButOK.Location = New System.Drawing.Point(478, 8)
        Me.ButOK.Margin = New System.Windows.Forms.Padding(4)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(159, 34)
        Me.ButOK.TabIndex = 612
        Me.ButOK.Text = "اختيار القاعده الثانية"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.DataGridView1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.DataGridView1.Location = New System.Drawing.Point(5, 317)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(314, 127)
        Me.DataGridView1.TabIndex = 616
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 162.4366!
        Me.DataGridViewTextBoxColumn1.HeaderText = "أسم الحقل"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 106.8051!
        Me.DataGridViewTextBoxColumn2.HeaderText = "النوع"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView4.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
        Me.DataGridView4.Location = New System.Drawing.Point(5, 31)
        Me.DataGridView4.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.Size = New System.Drawing.Size(314, 250)
        Me.DataGridView4.TabIndex = 615
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "اسماء الجداول"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 290)
        Me.Label1.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 19)
        Me.Label1.TabIndex = 614
        Me.Label1.Text = "الحقول / نوع الحقل"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 19)
        Me.Label2.TabIndex = 613
        Me.Label2.Text = "جـداول القاعدة الثانية"
        '
        'dataone
        '
        Me.dataone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataone.AutoSize = True
        Me.dataone.ForeColor = System.Drawing.Color.Black
        Me.dataone.Location = New System.Drawing.Point(806, 8)
        Me.dataone.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.dataone.Name = "dataone"
        Me.dataone.Size = New System.Drawing.Size(0, 19)
        Me.dataone.TabIndex = 607
        '
        'datatow
        '
        Me.datatow.AutoSize = True
        Me.datatow.ForeColor = System.Drawing.Color.Black
        Me.datatow.Location = New System.Drawing.Point(163, 9)
        Me.datatow.Margin = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.datatow.Name = "datatow"
        Me.datatow.Size = New System.Drawing.Size(0, 19)
        Me.datatow.TabIndex = 613
        '
        'TextOther
        '
        Me.TextOther.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextOther.Location = New System.Drawing.Point(325, 58)
        Me.TextOther.Multiline = True
        Me.TextOther.Name = "TextOther"
        Me.TextOther.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextOther.Size = New System.Drawing.Size(469, 214)
        Me.TextOther.TabIndex = 629
        '
        'ButPrint
        '
        Me.ButPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButPrint.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.ButPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.ButPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButPrint.Location = New System.Drawing.Point(7, 100)
        Me.ButPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(112, 34)
        Me.ButPrint.TabIndex = 630
        Me.ButPrint.Text = "طباعة"
        Me.ButPrint.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ButSave)
        Me.GroupBox1.Controls.Add(Me.RadnewFilde)
        Me.GroupBox1.Controls.Add(Me.RadoldFilde)
        Me.GroupBox1.Controls.Add(Me.RadnewTable)
        Me.GroupBox1.Controls.Add(Me.RadoldTable)
        Me.GroupBox1.Controls.Add(Me.RadAllreport)
        Me.GroupBox1.Controls.Add(Me.RaddfrFilde)
        Me.GroupBox1.Controls.Add(Me.RadsamFilde)
        Me.GroupBox1.Controls.Add(Me.RaddfrTable)
        Me.GroupBox1.Controls.Add(Me.RadsamTable)
        Me.GroupBox1.Controls.Add(Me.ButPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(325, 294)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(469, 141)
        Me.GroupBox1.TabIndex = 631
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "خيارات الطباعة"
        '
        'RadnewFilde
        '
        Me.RadnewFilde.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadnewFilde.AutoSize = True
        Me.RadnewFilde.Location = New System.Drawing.Point(141, 115)
        Me.RadnewFilde.Name = "RadnewFilde"
        Me.RadnewFilde.Size = New System.Drawing.Size(144, 23)
        Me.RadnewFilde.TabIndex = 639
        Me.RadnewFilde.TabStop = True
        Me.RadnewFilde.Text = "حقول ليست في القديمة"
        Me.RadnewFilde.UseVisualStyleBackColor = True
        '
        'RadoldFilde
        '
        Me.RadoldFilde.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadoldFilde.AutoSize = True
        Me.RadoldFilde.Location = New System.Drawing.Point(142, 88)
        Me.RadoldFilde.Name = "RadoldFilde"
        Me.RadoldFilde.Size = New System.Drawing.Size(143, 23)
        Me.RadoldFilde.TabIndex = 638
        Me.RadoldFilde.TabStop = True
        Me.RadoldFilde.Text = "حقول ليست في الجديده"
        Me.RadoldFilde.UseVisualStyleBackColor = True
        '
        'RadnewTable
        '
        Me.RadnewTable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadnewTable.AutoSize = True
        Me.RadnewTable.Location = New System.Drawing.Point(137, 57)
        Me.RadnewTable.Name = "RadnewTable"
        Me.RadnewTable.Size = New System.Drawing.Size(148, 23)
        Me.RadnewTable.TabIndex = 637
        Me.RadnewTable.TabStop = True
        Me.RadnewTable.Text = "جداول ليست في القديمه"
        Me.RadnewTable.UseVisualStyleBackColor = True
        '
        'RadoldTable
        '
        Me.RadoldTable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadoldTable.AutoSize = True
        Me.RadoldTable.Location = New System.Drawing.Point(138, 28)
        Me.RadoldTable.Name = "RadoldTable"
        Me.RadoldTable.Size = New System.Drawing.Size(147, 23)
        Me.RadoldTable.TabIndex = 636
        Me.RadoldTable.TabStop = True
        Me.RadoldTable.Text = "جداول ليست في الجديده"
        Me.RadoldTable.UseVisualStyleBackColor = True
        '
        'RadAllreport
        '
        Me.RadAllreport.AutoSize = True
        Me.RadAllreport.Location = New System.Drawing.Point(7, 31)
        Me.RadAllreport.Name = "RadAllreport"
        Me.RadAllreport.Size = New System.Drawing.Size(93, 23)
        Me.RadAllreport.TabIndex = 635
        Me.RadAllreport.TabStop = True
        Me.RadAllreport.Text = "كـامل التقرير"
        Me.RadAllreport.UseVisualStyleBackColor = True
        '
        'RaddfrFilde
        '
        Me.RaddfrFilde.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RaddfrFilde.AutoSize = True
        Me.RaddfrFilde.Location = New System.Drawing.Point(319, 115)
        Me.RaddfrFilde.Name = "RaddfrFilde"
        Me.RaddfrFilde.Size = New System.Drawing.Size(137, 23)
        Me.RaddfrFilde.TabIndex = 634
        Me.RaddfrFilde.TabStop = True
        Me.RaddfrFilde.Text = "الحقول غير الموجوده"
        Me.RaddfrFilde.UseVisualStyleBackColor = True
        '
        'RadsamFilde
        '
        Me.RadsamFilde.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadsamFilde.AutoSize = True
        Me.RadsamFilde.Location = New System.Drawing.Point(343, 88)
        Me.RadsamFilde.Name = "RadsamFilde"
        Me.RadsamFilde.Size = New System.Drawing.Size(113, 23)
        Me.RadsamFilde.TabIndex = 633
        Me.RadsamFilde.TabStop = True
        Me.RadsamFilde.Text = "الحقول المتطابقة"
        Me.RadsamFilde.UseVisualStyleBackColor = True
        '
        'RaddfrTable
        '
        Me.RaddfrTable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RaddfrTable.AutoSize = True
        Me.RaddfrTable.Location = New System.Drawing.Point(315, 57)
        Me.RaddfrTable.Name = "RaddfrTable"
        Me.RaddfrTable.Size = New System.Drawing.Size(141, 23)
        Me.RaddfrTable.TabIndex = 632
        Me.RaddfrTable.TabStop = True
        Me.RaddfrTable.Text = "الجداول غير الموجوده"
        Me.RaddfrTable.UseVisualStyleBackColor = True
        '
        'RadsamTable
        '
        Me.RadsamTable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RadsamTable.AutoSize = True
        Me.RadsamTable.Location = New System.Drawing.Point(339, 28)
        Me.RadsamTable.Name = "RadsamTable"
        Me.RadsamTable.Size = New System.Drawing.Size(117, 23)
        Me.RadsamTable.TabIndex = 631
        Me.RadsamTable.TabStop = True
        Me.RadsamTable.Text = "الجداول المتطابقة"
        Me.RadsamTable.UseVisualStyleBackColor = True
        '
        'ButSave
        '
        Me.ButSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ButSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.ButSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Aqua
        Me.ButSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButSave.Location = New System.Drawing.Point(7, 61)
        Me.ButSave.Margin = New System.Windows.Forms.Padding(4)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(112, 34)
        Me.ButSave.TabIndex = 640
        Me.ButSave.Text = "حـفظ"
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'Form_therd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1119, 451)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextOther)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.datatow)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.dataone)
        Me.Controls.Add(Me.Label12)
        Me.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_therd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "المقارنة بين قواعد البيانات"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dataone As System.Windows.Forms.Label
    Friend WithEvents datatow As System.Windows.Forms.Label
    Friend WithEvents TextOther As System.Windows.Forms.TextBox
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadAllreport As System.Windows.Forms.RadioButton
    Friend WithEvents RaddfrFilde As System.Windows.Forms.RadioButton
    Friend WithEvents RadsamFilde As System.Windows.Forms.RadioButton
    Friend WithEvents RaddfrTable As System.Windows.Forms.RadioButton
    Friend WithEvents RadsamTable As System.Windows.Forms.RadioButton
    Friend WithEvents RadnewFilde As System.Windows.Forms.RadioButton
    Friend WithEvents RadoldFilde As System.Windows.Forms.RadioButton
    Friend WithEvents RadnewTable As System.Windows.Forms.RadioButton
    Friend WithEvents RadoldTable As System.Windows.Forms.RadioButton
    Friend WithEvents ButSave As System.Windows.Forms.Button
End Class
