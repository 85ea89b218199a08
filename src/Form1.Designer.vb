<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.savwalk = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.labh = New System.Windows.Forms.Label()
        Me.hhbox = New System.Windows.Forms.TextBox()
        Me.labw = New System.Windows.Forms.Label()
        Me.wwbox = New System.Windows.Forms.TextBox()
        Me.laby = New System.Windows.Forms.Label()
        Me.yybox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.xxbox = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.trig_picture_active = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.trig_picture_unactive = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.trig_y_exit = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.trig_x_exit = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.trig_room_or_item_number = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.trig_item_or_teleport = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.trig_text_active = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.trig_text_wrong = New System.Windows.Forms.TextBox()
        Me.trig_text_sayed = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.trig_text_touch = New System.Windows.Forms.TextBox()
        Me.trig_walk_change = New System.Windows.Forms.CheckBox()
        Me.trig_on = New System.Windows.Forms.CheckBox()
        Me.trig_active = New System.Windows.Forms.CheckBox()
        Me.trig_walk = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.trig_item_needed = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.trig_y = New System.Windows.Forms.TextBox()
        Me.trig_w = New System.Windows.Forms.TextBox()
        Me.trig_h = New System.Windows.Forms.TextBox()
        Me.trig_x = New System.Windows.Forms.TextBox()
        Me.curpic = New System.Windows.Forms.PictureBox()
        Me.map = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.curpic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.map, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(649, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(351, 521)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(343, 495)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "слой 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(280, 308)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(343, 495)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "слой 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 272)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.RichTextBox2)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.RichTextBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(343, 495)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "остальное"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(277, 202)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(53, 22)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "load"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(3, 227)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(337, 193)
        Me.RichTextBox2.TabIndex = 2
        Me.RichTextBox2.Text = resources.GetString("RichTextBox2.Text")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 202)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 22)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(337, 193)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.savwalk)
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.labh)
        Me.TabPage4.Controls.Add(Me.hhbox)
        Me.TabPage4.Controls.Add(Me.labw)
        Me.TabPage4.Controls.Add(Me.wwbox)
        Me.TabPage4.Controls.Add(Me.laby)
        Me.TabPage4.Controls.Add(Me.yybox)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.xxbox)
        Me.TabPage4.Controls.Add(Me.ComboBox1)
        Me.TabPage4.Controls.Add(Me.CheckBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(343, 495)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "проходимость"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'savwalk
        '
        Me.savwalk.Location = New System.Drawing.Point(87, 114)
        Me.savwalk.Name = "savwalk"
        Me.savwalk.Size = New System.Drawing.Size(75, 23)
        Me.savwalk.TabIndex = 14
        Me.savwalk.Text = "save"
        Me.savwalk.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 114)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "del"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'labh
        '
        Me.labh.AutoSize = True
        Me.labh.Location = New System.Drawing.Point(189, 95)
        Me.labh.Name = "labh"
        Me.labh.Size = New System.Drawing.Size(36, 13)
        Me.labh.TabIndex = 12
        Me.labh.Text = "height"
        '
        'hhbox
        '
        Me.hhbox.Location = New System.Drawing.Point(229, 88)
        Me.hhbox.Name = "hhbox"
        Me.hhbox.Size = New System.Drawing.Size(100, 20)
        Me.hhbox.TabIndex = 11
        '
        'labw
        '
        Me.labw.AutoSize = True
        Me.labw.Location = New System.Drawing.Point(3, 95)
        Me.labw.Name = "labw"
        Me.labw.Size = New System.Drawing.Size(32, 13)
        Me.labw.TabIndex = 10
        Me.labw.Text = "width"
        '
        'wwbox
        '
        Me.wwbox.Location = New System.Drawing.Point(43, 88)
        Me.wwbox.Name = "wwbox"
        Me.wwbox.Size = New System.Drawing.Size(100, 20)
        Me.wwbox.TabIndex = 9
        '
        'laby
        '
        Me.laby.AutoSize = True
        Me.laby.Location = New System.Drawing.Point(189, 69)
        Me.laby.Name = "laby"
        Me.laby.Size = New System.Drawing.Size(12, 13)
        Me.laby.TabIndex = 8
        Me.laby.Text = "y"
        '
        'yybox
        '
        Me.yybox.Location = New System.Drawing.Point(229, 62)
        Me.yybox.Name = "yybox"
        Me.yybox.Size = New System.Drawing.Size(100, 20)
        Me.yybox.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "x"
        '
        'xxbox
        '
        Me.xxbox.Location = New System.Drawing.Point(43, 62)
        Me.xxbox.Name = "xxbox"
        Me.xxbox.Size = New System.Drawing.Size(100, 20)
        Me.xxbox.TabIndex = 5
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(3, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(326, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "проходимость"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.RichTextBox3)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.trig_picture_active)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.trig_picture_unactive)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.trig_y_exit)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.trig_x_exit)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.trig_room_or_item_number)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.trig_item_or_teleport)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.trig_text_active)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.trig_text_wrong)
        Me.TabPage5.Controls.Add(Me.trig_text_sayed)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.trig_text_touch)
        Me.TabPage5.Controls.Add(Me.trig_walk_change)
        Me.TabPage5.Controls.Add(Me.trig_on)
        Me.TabPage5.Controls.Add(Me.trig_active)
        Me.TabPage5.Controls.Add(Me.trig_walk)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.trig_item_needed)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.trig_y)
        Me.TabPage5.Controls.Add(Me.trig_w)
        Me.TabPage5.Controls.Add(Me.trig_h)
        Me.TabPage5.Controls.Add(Me.trig_x)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(343, 495)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "триггеры"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(10, 465)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 44
        Me.Button4.Text = "save"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(10, 384)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(320, 75)
        Me.RichTextBox3.TabIndex = 43
        Me.RichTextBox3.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(50, 367)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "активная картинка"
        '
        'trig_picture_active
        '
        Me.trig_picture_active.Location = New System.Drawing.Point(177, 358)
        Me.trig_picture_active.Name = "trig_picture_active"
        Me.trig_picture_active.Size = New System.Drawing.Size(100, 20)
        Me.trig_picture_active.TabIndex = 41
        Me.trig_picture_active.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(46, 341)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Неакивная картинка"
        '
        'trig_picture_unactive
        '
        Me.trig_picture_unactive.Location = New System.Drawing.Point(177, 332)
        Me.trig_picture_unactive.Name = "trig_picture_unactive"
        Me.trig_picture_unactive.Size = New System.Drawing.Size(100, 20)
        Me.trig_picture_unactive.TabIndex = 39
        Me.trig_picture_unactive.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(76, 309)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "y выхода"
        '
        'trig_y_exit
        '
        Me.trig_y_exit.Location = New System.Drawing.Point(177, 306)
        Me.trig_y_exit.Name = "trig_y_exit"
        Me.trig_y_exit.Size = New System.Drawing.Size(100, 20)
        Me.trig_y_exit.TabIndex = 37
        Me.trig_y_exit.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(76, 283)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "х выхода"
        '
        'trig_x_exit
        '
        Me.trig_x_exit.Location = New System.Drawing.Point(177, 280)
        Me.trig_x_exit.Name = "trig_x_exit"
        Me.trig_x_exit.Size = New System.Drawing.Size(100, 20)
        Me.trig_x_exit.TabIndex = 35
        Me.trig_x_exit.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(31, 257)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Номер предмета/комнаты"
        '
        'trig_room_or_item_number
        '
        Me.trig_room_or_item_number.Location = New System.Drawing.Point(177, 254)
        Me.trig_room_or_item_number.Name = "trig_room_or_item_number"
        Me.trig_room_or_item_number.Size = New System.Drawing.Size(100, 20)
        Me.trig_room_or_item_number.TabIndex = 33
        Me.trig_room_or_item_number.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(41, 231)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Предмет или телепорт"
        '
        'trig_item_or_teleport
        '
        Me.trig_item_or_teleport.Location = New System.Drawing.Point(177, 228)
        Me.trig_item_or_teleport.Name = "trig_item_or_teleport"
        Me.trig_item_or_teleport.Size = New System.Drawing.Size(100, 20)
        Me.trig_item_or_teleport.TabIndex = 31
        Me.trig_item_or_teleport.Text = "1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(51, 205)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Правильный текст"
        '
        'trig_text_active
        '
        Me.trig_text_active.Location = New System.Drawing.Point(177, 202)
        Me.trig_text_active.Name = "trig_text_active"
        Me.trig_text_active.Size = New System.Drawing.Size(100, 20)
        Me.trig_text_active.TabIndex = 29
        Me.trig_text_active.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(45, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Неправильный текст"
        '
        'trig_text_wrong
        '
        Me.trig_text_wrong.Location = New System.Drawing.Point(177, 176)
        Me.trig_text_wrong.Name = "trig_text_wrong"
        Me.trig_text_wrong.Size = New System.Drawing.Size(100, 20)
        Me.trig_text_wrong.TabIndex = 27
        Me.trig_text_wrong.Text = "0"
        '
        'trig_text_sayed
        '
        Me.trig_text_sayed.AutoSize = True
        Me.trig_text_sayed.Location = New System.Drawing.Point(177, 94)
        Me.trig_text_sayed.Name = "trig_text_sayed"
        Me.trig_text_sayed.Size = New System.Drawing.Size(108, 17)
        Me.trig_text_sayed.TabIndex = 26
        Me.trig_text_sayed.Text = "1й текст сказан"
        Me.trig_text_sayed.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Текст при прикосновении"
        '
        'trig_text_touch
        '
        Me.trig_text_touch.Location = New System.Drawing.Point(177, 150)
        Me.trig_text_touch.Name = "trig_text_touch"
        Me.trig_text_touch.Size = New System.Drawing.Size(100, 20)
        Me.trig_text_touch.TabIndex = 24
        Me.trig_text_touch.Text = "0"
        '
        'trig_walk_change
        '
        Me.trig_walk_change.AutoSize = True
        Me.trig_walk_change.Location = New System.Drawing.Point(177, 71)
        Me.trig_walk_change.Name = "trig_walk_change"
        Me.trig_walk_change.Size = New System.Drawing.Size(153, 17)
        Me.trig_walk_change.TabIndex = 23
        Me.trig_walk_change.Text = "Становится проходимым"
        Me.trig_walk_change.UseVisualStyleBackColor = True
        '
        'trig_on
        '
        Me.trig_on.AutoSize = True
        Me.trig_on.Location = New System.Drawing.Point(177, 48)
        Me.trig_on.Name = "trig_on"
        Me.trig_on.Size = New System.Drawing.Size(95, 17)
        Me.trig_on.TabIndex = 22
        Me.trig_on.Text = "Выключается"
        Me.trig_on.UseVisualStyleBackColor = True
        '
        'trig_active
        '
        Me.trig_active.AutoSize = True
        Me.trig_active.Checked = True
        Me.trig_active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.trig_active.Location = New System.Drawing.Point(177, 25)
        Me.trig_active.Name = "trig_active"
        Me.trig_active.Size = New System.Drawing.Size(68, 17)
        Me.trig_active.TabIndex = 21
        Me.trig_active.Text = "Активен"
        Me.trig_active.UseVisualStyleBackColor = True
        '
        'trig_walk
        '
        Me.trig_walk.AutoSize = True
        Me.trig_walk.Checked = True
        Me.trig_walk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.trig_walk.Location = New System.Drawing.Point(177, 3)
        Me.trig_walk.Name = "trig_walk"
        Me.trig_walk.Size = New System.Drawing.Size(77, 17)
        Me.trig_walk.TabIndex = 20
        Me.trig_walk.Text = "Проходим"
        Me.trig_walk.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Нужен предмет"
        '
        'trig_item_needed
        '
        Me.trig_item_needed.Location = New System.Drawing.Point(177, 124)
        Me.trig_item_needed.Name = "trig_item_needed"
        Me.trig_item_needed.Size = New System.Drawing.Size(100, 20)
        Me.trig_item_needed.TabIndex = 18
        Me.trig_item_needed.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "height"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "width"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "y"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "x"
        '
        'trig_y
        '
        Me.trig_y.Location = New System.Drawing.Point(45, 39)
        Me.trig_y.Name = "trig_y"
        Me.trig_y.Size = New System.Drawing.Size(100, 20)
        Me.trig_y.TabIndex = 3
        Me.trig_y.Text = "0"
        '
        'trig_w
        '
        Me.trig_w.Location = New System.Drawing.Point(45, 65)
        Me.trig_w.Name = "trig_w"
        Me.trig_w.Size = New System.Drawing.Size(100, 20)
        Me.trig_w.TabIndex = 2
        Me.trig_w.Text = "1"
        '
        'trig_h
        '
        Me.trig_h.Location = New System.Drawing.Point(45, 91)
        Me.trig_h.Name = "trig_h"
        Me.trig_h.Size = New System.Drawing.Size(100, 20)
        Me.trig_h.TabIndex = 1
        Me.trig_h.Text = "1"
        '
        'trig_x
        '
        Me.trig_x.Location = New System.Drawing.Point(45, 13)
        Me.trig_x.Name = "trig_x"
        Me.trig_x.Size = New System.Drawing.Size(100, 20)
        Me.trig_x.TabIndex = 0
        Me.trig_x.Text = "0"
        '
        'curpic
        '
        Me.curpic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.curpic.Location = New System.Drawing.Point(3, 408)
        Me.curpic.Name = "curpic"
        Me.curpic.Size = New System.Drawing.Size(32, 32)
        Me.curpic.TabIndex = 2
        Me.curpic.TabStop = False
        '
        'map
        '
        Me.map.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.map.Location = New System.Drawing.Point(3, 2)
        Me.map.Name = "map"
        Me.map.Size = New System.Drawing.Size(640, 400)
        Me.map.TabIndex = 0
        Me.map.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 524)
        Me.Controls.Add(Me.curpic)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.map)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.curpic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.map, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents map As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents curpic As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents labh As System.Windows.Forms.Label
    Friend WithEvents hhbox As System.Windows.Forms.TextBox
    Friend WithEvents labw As System.Windows.Forms.Label
    Friend WithEvents wwbox As System.Windows.Forms.TextBox
    Friend WithEvents laby As System.Windows.Forms.Label
    Friend WithEvents yybox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents xxbox As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents savwalk As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents trig_y As System.Windows.Forms.TextBox
    Friend WithEvents trig_w As System.Windows.Forms.TextBox
    Friend WithEvents trig_h As System.Windows.Forms.TextBox
    Friend WithEvents trig_x As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents trig_item_needed As System.Windows.Forms.TextBox
    Friend WithEvents trig_text_sayed As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents trig_text_touch As System.Windows.Forms.TextBox
    Friend WithEvents trig_walk_change As System.Windows.Forms.CheckBox
    Friend WithEvents trig_on As System.Windows.Forms.CheckBox
    Friend WithEvents trig_active As System.Windows.Forms.CheckBox
    Friend WithEvents trig_walk As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents trig_text_active As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents trig_text_wrong As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents trig_picture_active As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents trig_picture_unactive As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents trig_y_exit As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents trig_x_exit As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents trig_room_or_item_number As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents trig_item_or_teleport As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox

End Class
