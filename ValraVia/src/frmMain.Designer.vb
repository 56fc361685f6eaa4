<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PrintButton = New PinkieControls.ButtonXP
        Me.NextButton = New PinkieControls.ButtonXP
        Me.LastButton = New PinkieControls.ButtonXP
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PreviousButton = New PinkieControls.ButtonXP
        Me.FirstButton = New PinkieControls.ButtonXP
        Me.DeleteButton = New PinkieControls.ButtonXP
        Me.ButtonCancel = New PinkieControls.ButtonXP
        Me.SaveButton = New PinkieControls.ButtonXP
        Me.AddButton = New PinkieControls.ButtonXP
        Me.RecordLabel = New System.Windows.Forms.Label
        Me.ButtonXP1 = New PinkieControls.ButtonXP
        Me.ButtonXP4 = New PinkieControls.ButtonXP
        Me.ButtonXP5 = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ButtonXP6 = New PinkieControls.ButtonXP
        Me.ButtonXP2 = New PinkieControls.ButtonXP
        Me.ButtonXP3 = New PinkieControls.ButtonXP
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(273, 13)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(436, 317)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(404, 340)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 19)
        Me.Label2.TabIndex = 529
        Me.Label2.Text = "الاسم"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(269, 340)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 19)
        Me.Label1.TabIndex = 528
        Me.Label1.Text = "مسلسل"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(447, 337)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(262, 26)
        Me.TextBox2.TabIndex = 527
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(332, 337)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(66, 26)
        Me.TextBox1.TabIndex = 526
        '
        'PrintButton
        '
        Me.PrintButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PrintButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PrintButton.DefaultScheme = True
        Me.PrintButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.PrintButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.PrintButton.Hint = ""
        Me.PrintButton.Location = New System.Drawing.Point(638, 414)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PrintButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.PrintButton.Size = New System.Drawing.Size(71, 32)
        Me.PrintButton.TabIndex = 525
        Me.PrintButton.Text = "طباعة"
        '
        'NextButton
        '
        Me.NextButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NextButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextButton.DefaultScheme = True
        Me.NextButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.NextButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.NextButton.Hint = ""
        Me.NextButton.Location = New System.Drawing.Point(643, 376)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NextButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.NextButton.Size = New System.Drawing.Size(33, 32)
        Me.NextButton.TabIndex = 524
        Me.NextButton.Text = "<"
        '
        'LastButton
        '
        Me.LastButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LastButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LastButton.DefaultScheme = True
        Me.LastButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.LastButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LastButton.Hint = ""
        Me.LastButton.Location = New System.Drawing.Point(676, 376)
        Me.LastButton.Name = "LastButton"
        Me.LastButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LastButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.LastButton.Size = New System.Drawing.Size(33, 32)
        Me.LastButton.TabIndex = 523
        Me.LastButton.Text = "| <"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PreviousButton
        '
        Me.PreviousButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PreviousButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PreviousButton.DefaultScheme = True
        Me.PreviousButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.PreviousButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.PreviousButton.Hint = ""
        Me.PreviousButton.Location = New System.Drawing.Point(365, 376)
        Me.PreviousButton.Name = "PreviousButton"
        Me.PreviousButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PreviousButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.PreviousButton.Size = New System.Drawing.Size(33, 32)
        Me.PreviousButton.TabIndex = 522
        Me.PreviousButton.Text = "> "
        '
        'FirstButton
        '
        Me.FirstButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FirstButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FirstButton.DefaultScheme = True
        Me.FirstButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.FirstButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FirstButton.Hint = ""
        Me.FirstButton.Location = New System.Drawing.Point(332, 376)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FirstButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.FirstButton.Size = New System.Drawing.Size(33, 32)
        Me.FirstButton.TabIndex = 521
        Me.FirstButton.Text = "> |"
        '
        'DeleteButton
        '
        Me.DeleteButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteButton.DefaultScheme = True
        Me.DeleteButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.DeleteButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DeleteButton.Hint = ""
        Me.DeleteButton.Location = New System.Drawing.Point(567, 414)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DeleteButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.DeleteButton.Size = New System.Drawing.Size(71, 32)
        Me.DeleteButton.TabIndex = 520
        Me.DeleteButton.Text = "حذف"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCancel.DefaultScheme = True
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonCancel.Hint = ""
        Me.ButtonCancel.Location = New System.Drawing.Point(496, 414)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonCancel.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonCancel.Size = New System.Drawing.Size(71, 32)
        Me.ButtonCancel.TabIndex = 519
        Me.ButtonCancel.Text = "الغاء"
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SaveButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaveButton.DefaultScheme = True
        Me.SaveButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.SaveButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SaveButton.Hint = ""
        Me.SaveButton.Location = New System.Drawing.Point(425, 414)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SaveButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.SaveButton.Size = New System.Drawing.Size(71, 32)
        Me.SaveButton.TabIndex = 518
        Me.SaveButton.Text = "حفظ"
        '
        'AddButton
        '
        Me.AddButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AddButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AddButton.DefaultScheme = True
        Me.AddButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.AddButton.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AddButton.Hint = ""
        Me.AddButton.Location = New System.Drawing.Point(354, 414)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AddButton.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.AddButton.Size = New System.Drawing.Size(71, 32)
        Me.AddButton.TabIndex = 516
        Me.AddButton.Text = "اضافة"
        '
        'RecordLabel
        '
        Me.RecordLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RecordLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RecordLabel.ForeColor = System.Drawing.Color.White
        Me.RecordLabel.Location = New System.Drawing.Point(398, 376)
        Me.RecordLabel.Name = "RecordLabel"
        Me.RecordLabel.Size = New System.Drawing.Size(245, 32)
        Me.RecordLabel.TabIndex = 515
        Me.RecordLabel.Text = "عدد السجلات"
        Me.RecordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonXP1
        '
        Me.ButtonXP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonXP1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonXP1.DefaultScheme = True
        Me.ButtonXP1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonXP1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonXP1.Hint = ""
        Me.ButtonXP1.Location = New System.Drawing.Point(13, 13)
        Me.ButtonXP1.Name = "ButtonXP1"
        Me.ButtonXP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonXP1.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonXP1.Size = New System.Drawing.Size(97, 32)
        Me.ButtonXP1.TabIndex = 530
        Me.ButtonXP1.Text = " الاسكانر"
        '
        'ButtonXP4
        '
        Me.ButtonXP4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonXP4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonXP4.DefaultScheme = True
        Me.ButtonXP4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonXP4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonXP4.Hint = ""
        Me.ButtonXP4.Location = New System.Drawing.Point(13, 51)
        Me.ButtonXP4.Name = "ButtonXP4"
        Me.ButtonXP4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonXP4.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonXP4.Size = New System.Drawing.Size(241, 32)
        Me.ButtonXP4.TabIndex = 542
        Me.ButtonXP4.Text = "حفظ الصورة من قاعدة البيانات فى ملف"
        '
        'ButtonXP5
        '
        Me.ButtonXP5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ButtonXP5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonXP5.DefaultScheme = True
        Me.ButtonXP5.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonXP5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonXP5.Hint = ""
        Me.ButtonXP5.Location = New System.Drawing.Point(27, 58)
        Me.ButtonXP5.Name = "ButtonXP5"
        Me.ButtonXP5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonXP5.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonXP5.Size = New System.Drawing.Size(35, 25)
        Me.ButtonXP5.TabIndex = 543
        Me.ButtonXP5.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Location = New System.Drawing.Point(13, 297)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 149)
        Me.GroupBox1.TabIndex = 544
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "خيارات الطباعة"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"تقرير الاسكانر", "تقرير الكاميرا"})
        Me.ComboBox1.Location = New System.Drawing.Point(87, 107)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(139, 27)
        Me.ComboBox1.TabIndex = 2
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(87, 68)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(139, 23)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "طباعة جميع السجلات"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(93, 29)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(133, 23)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "طباعة السجل الحالى"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ButtonXP6
        '
        Me.ButtonXP6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonXP6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonXP6.DefaultScheme = True
        Me.ButtonXP6.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonXP6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonXP6.Hint = ""
        Me.ButtonXP6.Location = New System.Drawing.Point(157, 13)
        Me.ButtonXP6.Name = "ButtonXP6"
        Me.ButtonXP6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonXP6.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonXP6.Size = New System.Drawing.Size(97, 32)
        Me.ButtonXP6.TabIndex = 545
        Me.ButtonXP6.Text = "الكاميرا"
        '
        'ButtonXP2
        '
        Me.ButtonXP2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonXP2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonXP2.DefaultScheme = True
        Me.ButtonXP2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonXP2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonXP2.Hint = ""
        Me.ButtonXP2.Location = New System.Drawing.Point(13, 89)
        Me.ButtonXP2.Name = "ButtonXP2"
        Me.ButtonXP2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonXP2.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonXP2.Size = New System.Drawing.Size(241, 32)
        Me.ButtonXP2.TabIndex = 546
        Me.ButtonXP2.Text = "حذف الكل"
        '
        'ButtonXP3
        '
        Me.ButtonXP3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ButtonXP3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonXP3.DefaultScheme = True
        Me.ButtonXP3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonXP3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ButtonXP3.Hint = ""
        Me.ButtonXP3.Location = New System.Drawing.Point(96, 122)
        Me.ButtonXP3.Name = "ButtonXP3"
        Me.ButtonXP3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButtonXP3.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.ButtonXP3.Size = New System.Drawing.Size(130, 32)
        Me.ButtonXP3.TabIndex = 547
        Me.ButtonXP3.Text = "تعديل "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.ButtonXP3)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.ButtonXP5)
        Me.GroupBox2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Location = New System.Drawing.Point(12, 127)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(242, 164)
        Me.GroupBox2.TabIndex = 548
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "خيارات التعديل"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(141, 91)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(85, 23)
        Me.RadioButton5.TabIndex = 548
        Me.RadioButton5.Text = "تعديل الاسم"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(121, 60)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(105, 23)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "صوره من ملف"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(66, 29)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(160, 23)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "الصورة الحالية المسحوبة"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(723, 458)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonXP2)
        Me.Controls.Add(Me.ButtonXP6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonXP4)
        Me.Controls.Add(Me.ButtonXP1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.LastButton)
        Me.Controls.Add(Me.PreviousButton)
        Me.Controls.Add(Me.FirstButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.RecordLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شاشة البيانات BradaVia"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintButton As PinkieControls.ButtonXP
    Friend WithEvents NextButton As PinkieControls.ButtonXP
    Friend WithEvents LastButton As PinkieControls.ButtonXP
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PreviousButton As PinkieControls.ButtonXP
    Friend WithEvents FirstButton As PinkieControls.ButtonXP
    Friend WithEvents DeleteButton As PinkieControls.ButtonXP
    Friend WithEvents ButtonCancel As PinkieControls.ButtonXP
    Friend WithEvents SaveButton As PinkieControls.ButtonXP
    Friend WithEvents AddButton As PinkieControls.ButtonXP
    Friend WithEvents RecordLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonXP1 As PinkieControls.ButtonXP
    Friend WithEvents ButtonXP4 As PinkieControls.ButtonXP
    Friend WithEvents ButtonXP5 As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonXP6 As PinkieControls.ButtonXP
    Friend WithEvents ButtonXP2 As PinkieControls.ButtonXP
    Friend WithEvents ButtonXP3 As PinkieControls.ButtonXP
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
End Class
