<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_main))
        Me.tc_main = New System.Windows.Forms.TabControl()
        Me.Tp_cus = New System.Windows.Forms.TabPage()
        Me.rb_cus_female = New System.Windows.Forms.RadioButton()
        Me.rb_cus_male = New System.Windows.Forms.RadioButton()
        Me.btn_cus_add = New System.Windows.Forms.Button()
        Me.txt_cus_pur = New System.Windows.Forms.TextBox()
        Me.txt_cus_mail = New System.Windows.Forms.TextBox()
        Me.txt_cus_addr = New System.Windows.Forms.TextBox()
        Me.txt_cus_sal = New System.Windows.Forms.TextBox()
        Me.txt_cus_name = New System.Windows.Forms.TextBox()
        Me.lab_cus_pur = New System.Windows.Forms.Label()
        Me.lab_cus_mail = New System.Windows.Forms.Label()
        Me.lab_cus_addr = New System.Windows.Forms.Label()
        Me.lab_cus_sal = New System.Windows.Forms.Label()
        Me.lab_cus_name = New System.Windows.Forms.Label()
        Me.Tp_temp = New System.Windows.Forms.TabPage()
        Me.btn_temp_add = New System.Windows.Forms.Button()
        Me.rtb_temp = New System.Windows.Forms.RichTextBox()
        Me.txt_temp_name = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Tp_gen = New System.Windows.Forms.TabPage()
        Me.btn_gen_reflush = New System.Windows.Forms.Button()
        Me.Lb_gen_cus = New System.Windows.Forms.ListBox()
        Me.Btn_Gen = New System.Windows.Forms.Button()
        Me.Rtb_gen_temp = New System.Windows.Forms.RichTextBox()
        Me.Cb_gen_temp = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tp_view = New System.Windows.Forms.TabPage()
        Me.Btn_vl_rl = New System.Windows.Forms.Button()
        Me.Rtb_vl_ltt = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cb_vl_ltt = New System.Windows.Forms.ComboBox()
        Me.Tp_send = New System.Windows.Forms.TabPage()
        Me.Btn_sl_reflush = New System.Windows.Forms.Button()
        Me.Rb_sl_ps = New System.Windows.Forms.RadioButton()
        Me.Rb_sl_smtp = New System.Windows.Forms.RadioButton()
        Me.Lb_sl_ltt = New System.Windows.Forms.ListBox()
        Me.Btn_sl_send = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tp_monit = New System.Windows.Forms.TabPage()
        Me.lb_ml_ltt = New System.Windows.Forms.ListBox()
        Me.Btn_ml_reflush = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tp_info = New System.Windows.Forms.TabPage()
        Me.Txt_info = New System.Windows.Forms.TextBox()
        Me.tc_main.SuspendLayout()
        Me.Tp_cus.SuspendLayout()
        Me.Tp_temp.SuspendLayout()
        Me.Tp_gen.SuspendLayout()
        Me.Tp_view.SuspendLayout()
        Me.Tp_send.SuspendLayout()
        Me.Tp_monit.SuspendLayout()
        Me.Tp_info.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc_main
        '
        Me.tc_main.Controls.Add(Me.Tp_cus)
        Me.tc_main.Controls.Add(Me.Tp_temp)
        Me.tc_main.Controls.Add(Me.Tp_gen)
        Me.tc_main.Controls.Add(Me.Tp_view)
        Me.tc_main.Controls.Add(Me.Tp_send)
        Me.tc_main.Controls.Add(Me.Tp_monit)
        Me.tc_main.Controls.Add(Me.Tp_info)
        Me.tc_main.Location = New System.Drawing.Point(0, 3)
        Me.tc_main.Name = "tc_main"
        Me.tc_main.SelectedIndex = 0
        Me.tc_main.Size = New System.Drawing.Size(678, 361)
        Me.tc_main.TabIndex = 0
        '
        'Tp_cus
        '
        Me.Tp_cus.Controls.Add(Me.rb_cus_female)
        Me.Tp_cus.Controls.Add(Me.rb_cus_male)
        Me.Tp_cus.Controls.Add(Me.btn_cus_add)
        Me.Tp_cus.Controls.Add(Me.txt_cus_pur)
        Me.Tp_cus.Controls.Add(Me.txt_cus_mail)
        Me.Tp_cus.Controls.Add(Me.txt_cus_addr)
        Me.Tp_cus.Controls.Add(Me.txt_cus_sal)
        Me.Tp_cus.Controls.Add(Me.txt_cus_name)
        Me.Tp_cus.Controls.Add(Me.lab_cus_pur)
        Me.Tp_cus.Controls.Add(Me.lab_cus_mail)
        Me.Tp_cus.Controls.Add(Me.lab_cus_addr)
        Me.Tp_cus.Controls.Add(Me.lab_cus_sal)
        Me.Tp_cus.Controls.Add(Me.lab_cus_name)
        Me.Tp_cus.Location = New System.Drawing.Point(4, 25)
        Me.Tp_cus.Name = "Tp_cus"
        Me.Tp_cus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_cus.Size = New System.Drawing.Size(670, 332)
        Me.Tp_cus.TabIndex = 4
        Me.Tp_cus.Text = "Customers"
        Me.Tp_cus.UseVisualStyleBackColor = True
        '
        'rb_cus_female
        '
        Me.rb_cus_female.AutoSize = True
        Me.rb_cus_female.Location = New System.Drawing.Point(534, 16)
        Me.rb_cus_female.Name = "rb_cus_female"
        Me.rb_cus_female.Size = New System.Drawing.Size(75, 21)
        Me.rb_cus_female.TabIndex = 12
        Me.rb_cus_female.Text = "Female"
        Me.rb_cus_female.UseVisualStyleBackColor = True
        '
        'rb_cus_male
        '
        Me.rb_cus_male.AutoSize = True
        Me.rb_cus_male.Checked = True
        Me.rb_cus_male.Location = New System.Drawing.Point(455, 16)
        Me.rb_cus_male.Name = "rb_cus_male"
        Me.rb_cus_male.Size = New System.Drawing.Size(59, 21)
        Me.rb_cus_male.TabIndex = 11
        Me.rb_cus_male.TabStop = True
        Me.rb_cus_male.Text = "Male"
        Me.rb_cus_male.UseVisualStyleBackColor = True
        '
        'btn_cus_add
        '
        Me.btn_cus_add.Location = New System.Drawing.Point(575, 294)
        Me.btn_cus_add.Name = "btn_cus_add"
        Me.btn_cus_add.Size = New System.Drawing.Size(78, 25)
        Me.btn_cus_add.TabIndex = 10
        Me.btn_cus_add.Text = "Add(&A)"
        Me.btn_cus_add.UseVisualStyleBackColor = True
        '
        'txt_cus_pur
        '
        Me.txt_cus_pur.Location = New System.Drawing.Point(15, 152)
        Me.txt_cus_pur.Multiline = True
        Me.txt_cus_pur.Name = "txt_cus_pur"
        Me.txt_cus_pur.Size = New System.Drawing.Size(638, 132)
        Me.txt_cus_pur.TabIndex = 9
        '
        'txt_cus_mail
        '
        Me.txt_cus_mail.Location = New System.Drawing.Point(84, 89)
        Me.txt_cus_mail.Name = "txt_cus_mail"
        Me.txt_cus_mail.Size = New System.Drawing.Size(525, 22)
        Me.txt_cus_mail.TabIndex = 8
        '
        'txt_cus_addr
        '
        Me.txt_cus_addr.Location = New System.Drawing.Point(84, 52)
        Me.txt_cus_addr.Name = "txt_cus_addr"
        Me.txt_cus_addr.Size = New System.Drawing.Size(525, 22)
        Me.txt_cus_addr.TabIndex = 7
        '
        'txt_cus_sal
        '
        Me.txt_cus_sal.Location = New System.Drawing.Point(321, 15)
        Me.txt_cus_sal.Name = "txt_cus_sal"
        Me.txt_cus_sal.ReadOnly = True
        Me.txt_cus_sal.Size = New System.Drawing.Size(117, 22)
        Me.txt_cus_sal.TabIndex = 6
        Me.txt_cus_sal.Text = "Mr."
        '
        'txt_cus_name
        '
        Me.txt_cus_name.Location = New System.Drawing.Point(84, 15)
        Me.txt_cus_name.Name = "txt_cus_name"
        Me.txt_cus_name.Size = New System.Drawing.Size(136, 22)
        Me.txt_cus_name.TabIndex = 5
        '
        'lab_cus_pur
        '
        Me.lab_cus_pur.AutoSize = True
        Me.lab_cus_pur.Location = New System.Drawing.Point(15, 132)
        Me.lab_cus_pur.Name = "lab_cus_pur"
        Me.lab_cus_pur.Size = New System.Drawing.Size(120, 17)
        Me.lab_cus_pur.TabIndex = 4
        Me.lab_cus_pur.Text = "Recent purchase:"
        '
        'lab_cus_mail
        '
        Me.lab_cus_mail.AutoSize = True
        Me.lab_cus_mail.Location = New System.Drawing.Point(15, 92)
        Me.lab_cus_mail.Name = "lab_cus_mail"
        Me.lab_cus_mail.Size = New System.Drawing.Size(51, 17)
        Me.lab_cus_mail.TabIndex = 3
        Me.lab_cus_mail.Text = "E-mail:"
        '
        'lab_cus_addr
        '
        Me.lab_cus_addr.AutoSize = True
        Me.lab_cus_addr.Location = New System.Drawing.Point(15, 55)
        Me.lab_cus_addr.Name = "lab_cus_addr"
        Me.lab_cus_addr.Size = New System.Drawing.Size(64, 17)
        Me.lab_cus_addr.TabIndex = 2
        Me.lab_cus_addr.Text = "Address:"
        '
        'lab_cus_sal
        '
        Me.lab_cus_sal.AutoSize = True
        Me.lab_cus_sal.Location = New System.Drawing.Point(240, 18)
        Me.lab_cus_sal.Name = "lab_cus_sal"
        Me.lab_cus_sal.Size = New System.Drawing.Size(75, 17)
        Me.lab_cus_sal.TabIndex = 1
        Me.lab_cus_sal.Text = "Salutation:"
        '
        'lab_cus_name
        '
        Me.lab_cus_name.AutoSize = True
        Me.lab_cus_name.Location = New System.Drawing.Point(15, 18)
        Me.lab_cus_name.Name = "lab_cus_name"
        Me.lab_cus_name.Size = New System.Drawing.Size(49, 17)
        Me.lab_cus_name.TabIndex = 0
        Me.lab_cus_name.Text = "Name:"
        '
        'Tp_temp
        '
        Me.Tp_temp.Controls.Add(Me.btn_temp_add)
        Me.Tp_temp.Controls.Add(Me.rtb_temp)
        Me.Tp_temp.Controls.Add(Me.txt_temp_name)
        Me.Tp_temp.Controls.Add(Me.Label6)
        Me.Tp_temp.Location = New System.Drawing.Point(4, 25)
        Me.Tp_temp.Name = "Tp_temp"
        Me.Tp_temp.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_temp.Size = New System.Drawing.Size(670, 332)
        Me.Tp_temp.TabIndex = 0
        Me.Tp_temp.Text = "Templates"
        Me.Tp_temp.UseVisualStyleBackColor = True
        '
        'btn_temp_add
        '
        Me.btn_temp_add.Location = New System.Drawing.Point(569, 297)
        Me.btn_temp_add.Name = "btn_temp_add"
        Me.btn_temp_add.Size = New System.Drawing.Size(75, 25)
        Me.btn_temp_add.TabIndex = 3
        Me.btn_temp_add.Text = "Add(&A)"
        Me.btn_temp_add.UseVisualStyleBackColor = True
        '
        'rtb_temp
        '
        Me.rtb_temp.Location = New System.Drawing.Point(27, 45)
        Me.rtb_temp.Name = "rtb_temp"
        Me.rtb_temp.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtb_temp.Size = New System.Drawing.Size(617, 235)
        Me.rtb_temp.TabIndex = 2
        Me.rtb_temp.Text = resources.GetString("rtb_temp.Text")
        '
        'txt_temp_name
        '
        Me.txt_temp_name.Location = New System.Drawing.Point(112, 17)
        Me.txt_temp_name.Name = "txt_temp_name"
        Me.txt_temp_name.Size = New System.Drawing.Size(532, 22)
        Me.txt_temp_name.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "TempName:"
        '
        'Tp_gen
        '
        Me.Tp_gen.Controls.Add(Me.btn_gen_reflush)
        Me.Tp_gen.Controls.Add(Me.Lb_gen_cus)
        Me.Tp_gen.Controls.Add(Me.Btn_Gen)
        Me.Tp_gen.Controls.Add(Me.Rtb_gen_temp)
        Me.Tp_gen.Controls.Add(Me.Cb_gen_temp)
        Me.Tp_gen.Controls.Add(Me.Label8)
        Me.Tp_gen.Controls.Add(Me.Label7)
        Me.Tp_gen.Location = New System.Drawing.Point(4, 25)
        Me.Tp_gen.Name = "Tp_gen"
        Me.Tp_gen.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_gen.Size = New System.Drawing.Size(670, 332)
        Me.Tp_gen.TabIndex = 1
        Me.Tp_gen.Text = "Generate letters"
        Me.Tp_gen.UseVisualStyleBackColor = True
        '
        'btn_gen_reflush
        '
        Me.btn_gen_reflush.Location = New System.Drawing.Point(408, 296)
        Me.btn_gen_reflush.Name = "btn_gen_reflush"
        Me.btn_gen_reflush.Size = New System.Drawing.Size(98, 30)
        Me.btn_gen_reflush.TabIndex = 8
        Me.btn_gen_reflush.Text = "Reflush(&R)"
        Me.btn_gen_reflush.UseVisualStyleBackColor = True
        '
        'Lb_gen_cus
        '
        Me.Lb_gen_cus.FormattingEnabled = True
        Me.Lb_gen_cus.ItemHeight = 16
        Me.Lb_gen_cus.Location = New System.Drawing.Point(37, 48)
        Me.Lb_gen_cus.Name = "Lb_gen_cus"
        Me.Lb_gen_cus.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.Lb_gen_cus.Size = New System.Drawing.Size(253, 244)
        Me.Lb_gen_cus.TabIndex = 7
        '
        'Btn_Gen
        '
        Me.Btn_Gen.Enabled = False
        Me.Btn_Gen.Location = New System.Drawing.Point(533, 296)
        Me.Btn_Gen.Name = "Btn_Gen"
        Me.Btn_Gen.Size = New System.Drawing.Size(98, 30)
        Me.Btn_Gen.TabIndex = 6
        Me.Btn_Gen.Text = "Generate(&G)"
        Me.Btn_Gen.UseVisualStyleBackColor = True
        '
        'Rtb_gen_temp
        '
        Me.Rtb_gen_temp.Location = New System.Drawing.Point(330, 78)
        Me.Rtb_gen_temp.Name = "Rtb_gen_temp"
        Me.Rtb_gen_temp.Size = New System.Drawing.Size(301, 214)
        Me.Rtb_gen_temp.TabIndex = 5
        Me.Rtb_gen_temp.Text = ""
        '
        'Cb_gen_temp
        '
        Me.Cb_gen_temp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_gen_temp.FormattingEnabled = True
        Me.Cb_gen_temp.Location = New System.Drawing.Point(330, 48)
        Me.Cb_gen_temp.Name = "Cb_gen_temp"
        Me.Cb_gen_temp.Size = New System.Drawing.Size(301, 24)
        Me.Cb_gen_temp.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(327, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 17)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Template:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 17)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Customer:"
        '
        'Tp_view
        '
        Me.Tp_view.Controls.Add(Me.Btn_vl_rl)
        Me.Tp_view.Controls.Add(Me.Rtb_vl_ltt)
        Me.Tp_view.Controls.Add(Me.Label1)
        Me.Tp_view.Controls.Add(Me.Cb_vl_ltt)
        Me.Tp_view.Location = New System.Drawing.Point(4, 25)
        Me.Tp_view.Name = "Tp_view"
        Me.Tp_view.Size = New System.Drawing.Size(670, 332)
        Me.Tp_view.TabIndex = 5
        Me.Tp_view.Text = "View letters"
        Me.Tp_view.UseVisualStyleBackColor = True
        '
        'Btn_vl_rl
        '
        Me.Btn_vl_rl.Location = New System.Drawing.Point(537, 287)
        Me.Btn_vl_rl.Name = "Btn_vl_rl"
        Me.Btn_vl_rl.Size = New System.Drawing.Size(98, 30)
        Me.Btn_vl_rl.TabIndex = 9
        Me.Btn_vl_rl.Text = "Reflush(&R)"
        Me.Btn_vl_rl.UseVisualStyleBackColor = True
        '
        'Rtb_vl_ltt
        '
        Me.Rtb_vl_ltt.Location = New System.Drawing.Point(32, 63)
        Me.Rtb_vl_ltt.Name = "Rtb_vl_ltt"
        Me.Rtb_vl_ltt.Size = New System.Drawing.Size(603, 214)
        Me.Rtb_vl_ltt.TabIndex = 6
        Me.Rtb_vl_ltt.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Letters:"
        '
        'Cb_vl_ltt
        '
        Me.Cb_vl_ltt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_vl_ltt.FormattingEnabled = True
        Me.Cb_vl_ltt.Location = New System.Drawing.Point(32, 33)
        Me.Cb_vl_ltt.Name = "Cb_vl_ltt"
        Me.Cb_vl_ltt.Size = New System.Drawing.Size(603, 24)
        Me.Cb_vl_ltt.TabIndex = 4
        '
        'Tp_send
        '
        Me.Tp_send.Controls.Add(Me.Btn_sl_reflush)
        Me.Tp_send.Controls.Add(Me.Rb_sl_ps)
        Me.Tp_send.Controls.Add(Me.Rb_sl_smtp)
        Me.Tp_send.Controls.Add(Me.Lb_sl_ltt)
        Me.Tp_send.Controls.Add(Me.Btn_sl_send)
        Me.Tp_send.Controls.Add(Me.Label9)
        Me.Tp_send.Location = New System.Drawing.Point(4, 25)
        Me.Tp_send.Name = "Tp_send"
        Me.Tp_send.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_send.Size = New System.Drawing.Size(670, 332)
        Me.Tp_send.TabIndex = 2
        Me.Tp_send.Text = "Send letters"
        Me.Tp_send.UseVisualStyleBackColor = True
        '
        'Btn_sl_reflush
        '
        Me.Btn_sl_reflush.Location = New System.Drawing.Point(439, 278)
        Me.Btn_sl_reflush.Name = "Btn_sl_reflush"
        Me.Btn_sl_reflush.Size = New System.Drawing.Size(87, 26)
        Me.Btn_sl_reflush.TabIndex = 11
        Me.Btn_sl_reflush.Text = "Reflush(&R)"
        Me.Btn_sl_reflush.UseVisualStyleBackColor = True
        '
        'Rb_sl_ps
        '
        Me.Rb_sl_ps.AutoSize = True
        Me.Rb_sl_ps.Location = New System.Drawing.Point(117, 278)
        Me.Rb_sl_ps.Name = "Rb_sl_ps"
        Me.Rb_sl_ps.Size = New System.Drawing.Size(128, 21)
        Me.Rb_sl_ps.TabIndex = 10
        Me.Rb_sl_ps.Text = "POST-SYSTEM"
        Me.Rb_sl_ps.UseVisualStyleBackColor = True
        '
        'Rb_sl_smtp
        '
        Me.Rb_sl_smtp.AutoSize = True
        Me.Rb_sl_smtp.Checked = True
        Me.Rb_sl_smtp.Location = New System.Drawing.Point(44, 278)
        Me.Rb_sl_smtp.Name = "Rb_sl_smtp"
        Me.Rb_sl_smtp.Size = New System.Drawing.Size(67, 21)
        Me.Rb_sl_smtp.TabIndex = 9
        Me.Rb_sl_smtp.TabStop = True
        Me.Rb_sl_smtp.Text = "SMTP"
        Me.Rb_sl_smtp.UseVisualStyleBackColor = True
        '
        'Lb_sl_ltt
        '
        Me.Lb_sl_ltt.FormattingEnabled = True
        Me.Lb_sl_ltt.ItemHeight = 16
        Me.Lb_sl_ltt.Location = New System.Drawing.Point(44, 46)
        Me.Lb_sl_ltt.Name = "Lb_sl_ltt"
        Me.Lb_sl_ltt.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.Lb_sl_ltt.Size = New System.Drawing.Size(596, 212)
        Me.Lb_sl_ltt.TabIndex = 8
        '
        'Btn_sl_send
        '
        Me.Btn_sl_send.Enabled = False
        Me.Btn_sl_send.Location = New System.Drawing.Point(559, 278)
        Me.Btn_sl_send.Name = "Btn_sl_send"
        Me.Btn_sl_send.Size = New System.Drawing.Size(81, 26)
        Me.Btn_sl_send.TabIndex = 2
        Me.Btn_sl_send.Text = "Send(&S)"
        Me.Btn_sl_send.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(41, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 17)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Letters:"
        '
        'Tp_monit
        '
        Me.Tp_monit.Controls.Add(Me.lb_ml_ltt)
        Me.Tp_monit.Controls.Add(Me.Btn_ml_reflush)
        Me.Tp_monit.Controls.Add(Me.Label2)
        Me.Tp_monit.Location = New System.Drawing.Point(4, 25)
        Me.Tp_monit.Name = "Tp_monit"
        Me.Tp_monit.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_monit.Size = New System.Drawing.Size(670, 332)
        Me.Tp_monit.TabIndex = 3
        Me.Tp_monit.Text = "Monitor letters"
        Me.Tp_monit.UseVisualStyleBackColor = True
        '
        'lb_ml_ltt
        '
        Me.lb_ml_ltt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lb_ml_ltt.FormattingEnabled = True
        Me.lb_ml_ltt.ItemHeight = 25
        Me.lb_ml_ltt.Location = New System.Drawing.Point(35, 56)
        Me.lb_ml_ltt.Name = "lb_ml_ltt"
        Me.lb_ml_ltt.Size = New System.Drawing.Size(603, 204)
        Me.lb_ml_ltt.TabIndex = 13
        '
        'Btn_ml_reflush
        '
        Me.Btn_ml_reflush.Location = New System.Drawing.Point(540, 289)
        Me.Btn_ml_reflush.Name = "Btn_ml_reflush"
        Me.Btn_ml_reflush.Size = New System.Drawing.Size(98, 30)
        Me.Btn_ml_reflush.TabIndex = 12
        Me.Btn_ml_reflush.Text = "Reflush(&R)"
        Me.Btn_ml_reflush.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Letters Status:"
        '
        'Tp_info
        '
        Me.Tp_info.Controls.Add(Me.Txt_info)
        Me.Tp_info.Location = New System.Drawing.Point(4, 25)
        Me.Tp_info.Name = "Tp_info"
        Me.Tp_info.Padding = New System.Windows.Forms.Padding(3)
        Me.Tp_info.Size = New System.Drawing.Size(670, 332)
        Me.Tp_info.TabIndex = 6
        Me.Tp_info.Text = "Information"
        Me.Tp_info.UseVisualStyleBackColor = True
        '
        'Txt_info
        '
        Me.Txt_info.Location = New System.Drawing.Point(33, 25)
        Me.Txt_info.Multiline = True
        Me.Txt_info.Name = "Txt_info"
        Me.Txt_info.ReadOnly = True
        Me.Txt_info.Size = New System.Drawing.Size(605, 247)
        Me.Txt_info.TabIndex = 0
        Me.Txt_info.Text = "Viking" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Support: support@mail.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Just Send a mail t" & _
    "o me."
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 362)
        Me.Controls.Add(Me.tc_main)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_main"
        Me.Text = "Viking"
        Me.tc_main.ResumeLayout(False)
        Me.Tp_cus.ResumeLayout(False)
        Me.Tp_cus.PerformLayout()
        Me.Tp_temp.ResumeLayout(False)
        Me.Tp_temp.PerformLayout()
        Me.Tp_gen.ResumeLayout(False)
        Me.Tp_gen.PerformLayout()
        Me.Tp_view.ResumeLayout(False)
        Me.Tp_view.PerformLayout()
        Me.Tp_send.ResumeLayout(False)
        Me.Tp_send.PerformLayout()
        Me.Tp_monit.ResumeLayout(False)
        Me.Tp_monit.PerformLayout()
        Me.Tp_info.ResumeLayout(False)
        Me.Tp_info.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tc_main As System.Windows.Forms.TabControl
    Friend WithEvents Tp_temp As System.Windows.Forms.TabPage
    Friend WithEvents Tp_gen As System.Windows.Forms.TabPage
    Friend WithEvents Tp_send As System.Windows.Forms.TabPage
    Friend WithEvents Tp_monit As System.Windows.Forms.TabPage
    Friend WithEvents Tp_cus As System.Windows.Forms.TabPage
    Friend WithEvents Tp_view As System.Windows.Forms.TabPage
    Friend WithEvents btn_cus_add As System.Windows.Forms.Button
    Friend WithEvents txt_cus_pur As System.Windows.Forms.TextBox
    Friend WithEvents txt_cus_mail As System.Windows.Forms.TextBox
    Friend WithEvents txt_cus_addr As System.Windows.Forms.TextBox
    Friend WithEvents txt_cus_sal As System.Windows.Forms.TextBox
    Friend WithEvents txt_cus_name As System.Windows.Forms.TextBox
    Friend WithEvents lab_cus_pur As System.Windows.Forms.Label
    Friend WithEvents lab_cus_mail As System.Windows.Forms.Label
    Friend WithEvents lab_cus_addr As System.Windows.Forms.Label
    Friend WithEvents lab_cus_sal As System.Windows.Forms.Label
    Friend WithEvents lab_cus_name As System.Windows.Forms.Label
    Friend WithEvents btn_temp_add As System.Windows.Forms.Button
    Friend WithEvents rtb_temp As System.Windows.Forms.RichTextBox
    Friend WithEvents txt_temp_name As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Btn_Gen As System.Windows.Forms.Button
    Friend WithEvents Rtb_gen_temp As System.Windows.Forms.RichTextBox
    Friend WithEvents Cb_gen_temp As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btn_sl_send As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rb_cus_female As System.Windows.Forms.RadioButton
    Friend WithEvents rb_cus_male As System.Windows.Forms.RadioButton
    Friend WithEvents Lb_gen_cus As System.Windows.Forms.ListBox
    Friend WithEvents btn_gen_reflush As System.Windows.Forms.Button
    Friend WithEvents Lb_sl_ltt As System.Windows.Forms.ListBox
    Friend WithEvents Rb_sl_ps As System.Windows.Forms.RadioButton
    Friend WithEvents Rb_sl_smtp As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cb_vl_ltt As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_vl_rl As System.Windows.Forms.Button
    Friend WithEvents Rtb_vl_ltt As System.Windows.Forms.RichTextBox
    Friend WithEvents Btn_sl_reflush As System.Windows.Forms.Button
    Friend WithEvents Btn_ml_reflush As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb_ml_ltt As System.Windows.Forms.ListBox
    Friend WithEvents Tp_info As System.Windows.Forms.TabPage
    Friend WithEvents Txt_info As System.Windows.Forms.TextBox

End Class
