<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.HaigoKind1 = New System.Windows.Forms.TextBox()
        Me.HaigoKind2 = New System.Windows.Forms.TextBox()
        Me.HaigoKind4 = New System.Windows.Forms.TextBox()
        Me.HaigoKind3 = New System.Windows.Forms.TextBox()
        Me.HaigoKind8 = New System.Windows.Forms.TextBox()
        Me.HaigoKind7 = New System.Windows.Forms.TextBox()
        Me.HaigoKind6 = New System.Windows.Forms.TextBox()
        Me.HaigoKind5 = New System.Windows.Forms.TextBox()
        Me.HaigoKind15 = New System.Windows.Forms.TextBox()
        Me.HaigoKind14 = New System.Windows.Forms.TextBox()
        Me.HaigoKind13 = New System.Windows.Forms.TextBox()
        Me.HaigoKind12 = New System.Windows.Forms.TextBox()
        Me.HaigoKind11 = New System.Windows.Forms.TextBox()
        Me.HaigoKind10 = New System.Windows.Forms.TextBox()
        Me.HaigoKind9 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.HaigoKind20 = New System.Windows.Forms.TextBox()
        Me.HaigoKind19 = New System.Windows.Forms.TextBox()
        Me.HaigoKind18 = New System.Windows.Forms.TextBox()
        Me.HaigoKind17 = New System.Windows.Forms.TextBox()
        Me.HaigoKind16 = New System.Windows.Forms.TextBox()
        Me.TextBox19_5 = New System.Windows.Forms.TextBox()
        Me.TextBox19_4 = New System.Windows.Forms.TextBox()
        Me.TextBox19_3 = New System.Windows.Forms.TextBox()
        Me.TextBox19_2 = New System.Windows.Forms.TextBox()
        Me.TextBox19_1 = New System.Windows.Forms.TextBox()
        Me.ComboBox15_5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15_4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15_3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15_2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15_1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.TreeView16 = New System.Windows.Forms.TreeView()
        Me.TreeView15 = New System.Windows.Forms.TreeView()
        Me.TreeView14 = New System.Windows.Forms.TreeView()
        Me.TreeView13 = New System.Windows.Forms.TreeView()
        Me.TreeView12 = New System.Windows.Forms.TreeView()
        Me.TreeView11 = New System.Windows.Forms.TreeView()
        Me.TreeView10 = New System.Windows.Forms.TreeView()
        Me.TreeView9 = New System.Windows.Forms.TreeView()
        Me.TreeView8 = New System.Windows.Forms.TreeView()
        Me.TreeView7 = New System.Windows.Forms.TreeView()
        Me.TreeView6 = New System.Windows.Forms.TreeView()
        Me.TreeView5 = New System.Windows.Forms.TreeView()
        Me.TreeView4 = New System.Windows.Forms.TreeView()
        Me.TreeView3 = New System.Windows.Forms.TreeView()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.TreeView19 = New System.Windows.Forms.TreeView()
        Me.TreeView18 = New System.Windows.Forms.TreeView()
        Me.TreeView17 = New System.Windows.Forms.TreeView()
        Me.TreeView20 = New System.Windows.Forms.TreeView()
        Me.TreeView32 = New System.Windows.Forms.TreeView()
        Me.TreeView31 = New System.Windows.Forms.TreeView()
        Me.TreeView30 = New System.Windows.Forms.TreeView()
        Me.TreeView29 = New System.Windows.Forms.TreeView()
        Me.TreeView28 = New System.Windows.Forms.TreeView()
        Me.TreeView27 = New System.Windows.Forms.TreeView()
        Me.TreeView26 = New System.Windows.Forms.TreeView()
        Me.TreeView25 = New System.Windows.Forms.TreeView()
        Me.TreeView24 = New System.Windows.Forms.TreeView()
        Me.TreeView23 = New System.Windows.Forms.TreeView()
        Me.TreeView22 = New System.Windows.Forms.TreeView()
        Me.TreeView21 = New System.Windows.Forms.TreeView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "すべてのファイル|*|jpg|*.jpg|gif|*.gif|bmp|*.bmp"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 716)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 15)
        Me.Label7.TabIndex = 145
        Me.Label7.Text = "画像"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(384, 654)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(91, 22)
        Me.TextBox24.TabIndex = 903
        Me.TextBox24.TabStop = False
        Me.TextBox24.Visible = False
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(384, 629)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(91, 22)
        Me.TextBox23.TabIndex = 902
        Me.TextBox23.TabStop = False
        Me.TextBox23.Visible = False
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(384, 604)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(91, 22)
        Me.TextBox22.TabIndex = 901
        Me.TextBox22.TabStop = False
        Me.TextBox22.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(64, 717)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(119, 112)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 141
        Me.PictureBox1.TabStop = False
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(211, 718)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(144, 22)
        Me.TextBox25.TabIndex = 900
        Me.TextBox25.TabStop = False
        Me.TextBox25.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(212, 763)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(167, 29)
        Me.Button3.TabIndex = 168
        Me.Button3.Text = "画像ファイルの選択(&G)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1047, 761)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 29)
        Me.Button2.TabIndex = 183
        Me.Button2.Text = "削除(&D)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(384, 684)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(91, 22)
        Me.TextBox21.TabIndex = 904
        Me.TextBox21.TabStop = False
        Me.TextBox21.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(489, 738)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "分割重量"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(566, 736)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(67, 22)
        Me.TextBox20.TabIndex = 170
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(369, 520)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(44, 22)
        Me.TextBox19.TabIndex = 78
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(369, 488)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(44, 22)
        Me.TextBox18.TabIndex = 73
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(925, 761)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 29)
        Me.Button1.TabIndex = 182
        Me.Button1.Text = "修正(&S)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(369, 454)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(44, 22)
        Me.TextBox17.TabIndex = 68
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(369, 421)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(44, 22)
        Me.TextBox16.TabIndex = 63
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(369, 390)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(44, 22)
        Me.TextBox15.TabIndex = 58
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(369, 358)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(44, 22)
        Me.TextBox14.TabIndex = 53
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(369, 324)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(44, 22)
        Me.TextBox13.TabIndex = 48
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(369, 293)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(44, 22)
        Me.TextBox12.TabIndex = 43
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(369, 260)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(44, 22)
        Me.TextBox11.TabIndex = 38
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(369, 227)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(44, 22)
        Me.TextBox10.TabIndex = 33
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(369, 194)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(44, 22)
        Me.TextBox9.TabIndex = 28
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(369, 163)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(44, 22)
        Me.TextBox8.TabIndex = 23
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(369, 130)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(44, 22)
        Me.TextBox7.TabIndex = 18
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(369, 97)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(44, 22)
        Me.TextBox6.TabIndex = 13
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(369, 64)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(44, 22)
        Me.TextBox5.TabIndex = 8
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(526, 519)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(347, 74)
        Me.TextBox4.TabIndex = 165
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(526, 455)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(347, 55)
        Me.TextBox3.TabIndex = 164
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(136, 45)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 15)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "配合% or g(生地)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(482, 523)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "工程"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(434, 455)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 15)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "製品説明文"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(307, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "セイヒンメイ"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(400, 9)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(231, 22)
        Me.TextBox2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 9999999
        Me.Label1.Tag = "false"
        Me.Label1.Text = "製品名"
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownHeight = 400
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.DropDownWidth = 200
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.IntegralHeight = False
        Me.ComboBox15.Location = New System.Drawing.Point(129, 520)
        Me.ComboBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox15.TabIndex = 75
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownHeight = 400
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.DropDownWidth = 200
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.IntegralHeight = False
        Me.ComboBox14.Location = New System.Drawing.Point(129, 488)
        Me.ComboBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox14.TabIndex = 70
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownHeight = 400
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.DropDownWidth = 200
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.IntegralHeight = False
        Me.ComboBox13.Location = New System.Drawing.Point(129, 454)
        Me.ComboBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox13.TabIndex = 65
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownHeight = 400
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.DropDownWidth = 200
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.IntegralHeight = False
        Me.ComboBox12.Location = New System.Drawing.Point(129, 421)
        Me.ComboBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox12.TabIndex = 60
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownHeight = 400
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.DropDownWidth = 200
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.IntegralHeight = False
        Me.ComboBox11.Location = New System.Drawing.Point(129, 390)
        Me.ComboBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox11.TabIndex = 55
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownHeight = 400
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.DropDownWidth = 200
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.IntegralHeight = False
        Me.ComboBox10.Location = New System.Drawing.Point(129, 358)
        Me.ComboBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox10.TabIndex = 50
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownHeight = 400
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.DropDownWidth = 200
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.IntegralHeight = False
        Me.ComboBox9.Location = New System.Drawing.Point(129, 324)
        Me.ComboBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox9.TabIndex = 45
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownHeight = 400
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.DropDownWidth = 200
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.IntegralHeight = False
        Me.ComboBox8.Location = New System.Drawing.Point(129, 293)
        Me.ComboBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox8.TabIndex = 40
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownHeight = 400
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.DropDownWidth = 200
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.IntegralHeight = False
        Me.ComboBox7.Location = New System.Drawing.Point(129, 260)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox7.TabIndex = 35
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownHeight = 400
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.DropDownWidth = 200
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.IntegralHeight = False
        Me.ComboBox6.Location = New System.Drawing.Point(129, 227)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox6.TabIndex = 30
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownHeight = 400
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.DropDownWidth = 200
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.IntegralHeight = False
        Me.ComboBox5.Location = New System.Drawing.Point(129, 194)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox5.TabIndex = 25
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownHeight = 400
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.DropDownWidth = 200
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.IntegralHeight = False
        Me.ComboBox4.Location = New System.Drawing.Point(129, 163)
        Me.ComboBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox4.TabIndex = 20
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownHeight = 400
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.DropDownWidth = 200
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.IntegralHeight = False
        Me.ComboBox3.Location = New System.Drawing.Point(129, 130)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox3.TabIndex = 15
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownHeight = 400
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.DropDownWidth = 200
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.IntegralHeight = False
        Me.ComboBox2.Location = New System.Drawing.Point(129, 97)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox2.TabIndex = 10
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownHeight = 400
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 200
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(129, 64)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox1.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(65, 9)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(231, 22)
        Me.TextBox1.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1169, 761)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(117, 29)
        Me.Button4.TabIndex = 185
        Me.Button4.Text = "閉じる(&C)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(566, 770)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(67, 22)
        Me.TextBox26.TabIndex = 171
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(438, 774)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 15)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "販売価格"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(828, 47)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 15)
        Me.Label21.TabIndex = 180
        Me.Label21.Text = "生地g"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(782, 45)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(14, 15)
        Me.Label20.TabIndex = 179
        Me.Label20.Text = "g"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(809, 259)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 15)
        Me.Label16.TabIndex = 177
        Me.Label16.Text = "/"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(809, 227)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 15)
        Me.Label17.TabIndex = 176
        Me.Label17.Text = "/"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(809, 195)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 15)
        Me.Label18.TabIndex = 175
        Me.Label18.Text = "/"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(809, 163)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 15)
        Me.Label14.TabIndex = 174
        Me.Label14.Text = "/"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(809, 131)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 15)
        Me.Label15.TabIndex = 173
        Me.Label15.Text = "/"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(809, 99)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 15)
        Me.Label13.TabIndex = 172
        Me.Label13.Text = "/"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(763, 159)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(44, 22)
        Me.TextBox33.TabIndex = 122
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(826, 159)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(44, 22)
        Me.TextBox34.TabIndex = 123
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(763, 191)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(44, 22)
        Me.TextBox35.TabIndex = 127
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(826, 191)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(44, 22)
        Me.TextBox36.TabIndex = 128
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(763, 223)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(44, 22)
        Me.TextBox37.TabIndex = 132
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(826, 223)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(44, 22)
        Me.TextBox38.TabIndex = 133
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(763, 255)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(44, 22)
        Me.TextBox39.TabIndex = 137
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(523, 44)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 15)
        Me.Label11.TabIndex = 163
        Me.Label11.Text = "配合g(フィリング等)"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(763, 63)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(44, 22)
        Me.TextBox27.TabIndex = 107
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(826, 63)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(44, 22)
        Me.TextBox28.TabIndex = 108
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(763, 95)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(44, 22)
        Me.TextBox29.TabIndex = 112
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(826, 95)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(44, 22)
        Me.TextBox30.TabIndex = 113
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(763, 127)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(44, 22)
        Me.TextBox31.TabIndex = 117
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(826, 127)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(44, 22)
        Me.TextBox32.TabIndex = 118
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(826, 255)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(44, 22)
        Me.TextBox40.TabIndex = 138
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownHeight = 400
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.DropDownWidth = 200
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.IntegralHeight = False
        Me.ComboBox16.Location = New System.Drawing.Point(526, 63)
        Me.ComboBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox16.TabIndex = 104
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownHeight = 400
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.DropDownWidth = 200
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.IntegralHeight = False
        Me.ComboBox17.Location = New System.Drawing.Point(526, 95)
        Me.ComboBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox17.TabIndex = 109
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownHeight = 400
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.DropDownWidth = 200
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.IntegralHeight = False
        Me.ComboBox18.Location = New System.Drawing.Point(526, 127)
        Me.ComboBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox18.TabIndex = 114
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownHeight = 400
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.DropDownWidth = 200
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.IntegralHeight = False
        Me.ComboBox19.Location = New System.Drawing.Point(526, 159)
        Me.ComboBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox19.TabIndex = 119
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownHeight = 400
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.DropDownWidth = 200
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.IntegralHeight = False
        Me.ComboBox20.Location = New System.Drawing.Point(526, 191)
        Me.ComboBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox20.TabIndex = 124
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownHeight = 400
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.DropDownWidth = 200
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.IntegralHeight = False
        Me.ComboBox21.Location = New System.Drawing.Point(526, 223)
        Me.ComboBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox21.TabIndex = 129
        '
        'ComboBox22
        '
        Me.ComboBox22.DropDownHeight = 400
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.DropDownWidth = 200
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.IntegralHeight = False
        Me.ComboBox22.Location = New System.Drawing.Point(526, 255)
        Me.ComboBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox22.TabIndex = 134
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(813, 47)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 15)
        Me.Label9.TabIndex = 181
        Me.Label9.Text = "/"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(211, 801)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(168, 29)
        Me.Button5.TabIndex = 169
        Me.Button5.Text = "画像ファイルの削除(&N)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'HaigoKind1
        '
        Me.HaigoKind1.Location = New System.Drawing.Point(66, 64)
        Me.HaigoKind1.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind1.Name = "HaigoKind1"
        Me.HaigoKind1.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind1.TabIndex = 4
        '
        'HaigoKind2
        '
        Me.HaigoKind2.Location = New System.Drawing.Point(66, 97)
        Me.HaigoKind2.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind2.Name = "HaigoKind2"
        Me.HaigoKind2.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind2.TabIndex = 9
        '
        'HaigoKind4
        '
        Me.HaigoKind4.Location = New System.Drawing.Point(66, 163)
        Me.HaigoKind4.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind4.Name = "HaigoKind4"
        Me.HaigoKind4.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind4.TabIndex = 19
        '
        'HaigoKind3
        '
        Me.HaigoKind3.Location = New System.Drawing.Point(66, 130)
        Me.HaigoKind3.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind3.Name = "HaigoKind3"
        Me.HaigoKind3.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind3.TabIndex = 14
        '
        'HaigoKind8
        '
        Me.HaigoKind8.Location = New System.Drawing.Point(66, 293)
        Me.HaigoKind8.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind8.Name = "HaigoKind8"
        Me.HaigoKind8.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind8.TabIndex = 39
        '
        'HaigoKind7
        '
        Me.HaigoKind7.Location = New System.Drawing.Point(66, 260)
        Me.HaigoKind7.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind7.Name = "HaigoKind7"
        Me.HaigoKind7.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind7.TabIndex = 34
        '
        'HaigoKind6
        '
        Me.HaigoKind6.Location = New System.Drawing.Point(66, 227)
        Me.HaigoKind6.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind6.Name = "HaigoKind6"
        Me.HaigoKind6.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind6.TabIndex = 29
        '
        'HaigoKind5
        '
        Me.HaigoKind5.Location = New System.Drawing.Point(66, 194)
        Me.HaigoKind5.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind5.Name = "HaigoKind5"
        Me.HaigoKind5.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind5.TabIndex = 24
        '
        'HaigoKind15
        '
        Me.HaigoKind15.Location = New System.Drawing.Point(66, 520)
        Me.HaigoKind15.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind15.Name = "HaigoKind15"
        Me.HaigoKind15.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind15.TabIndex = 74
        '
        'HaigoKind14
        '
        Me.HaigoKind14.Location = New System.Drawing.Point(66, 488)
        Me.HaigoKind14.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind14.Name = "HaigoKind14"
        Me.HaigoKind14.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind14.TabIndex = 69
        '
        'HaigoKind13
        '
        Me.HaigoKind13.Location = New System.Drawing.Point(66, 454)
        Me.HaigoKind13.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind13.Name = "HaigoKind13"
        Me.HaigoKind13.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind13.TabIndex = 64
        '
        'HaigoKind12
        '
        Me.HaigoKind12.Location = New System.Drawing.Point(66, 421)
        Me.HaigoKind12.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind12.Name = "HaigoKind12"
        Me.HaigoKind12.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind12.TabIndex = 59
        '
        'HaigoKind11
        '
        Me.HaigoKind11.Location = New System.Drawing.Point(66, 390)
        Me.HaigoKind11.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind11.Name = "HaigoKind11"
        Me.HaigoKind11.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind11.TabIndex = 54
        '
        'HaigoKind10
        '
        Me.HaigoKind10.Location = New System.Drawing.Point(66, 358)
        Me.HaigoKind10.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind10.Name = "HaigoKind10"
        Me.HaigoKind10.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind10.TabIndex = 49
        '
        'HaigoKind9
        '
        Me.HaigoKind9.Location = New System.Drawing.Point(66, 324)
        Me.HaigoKind9.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind9.Name = "HaigoKind9"
        Me.HaigoKind9.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind9.TabIndex = 44
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(809, 67)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 15)
        Me.Label10.TabIndex = 198
        Me.Label10.Text = "/"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(64, 45)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 15)
        Me.Label23.TabIndex = 215
        Me.Label23.Text = "配合種別"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(392, 107)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(76, 49)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 908
        Me.ListBox1.TabStop = False
        Me.ListBox1.Visible = False
        '
        'HaigoKind20
        '
        Me.HaigoKind20.Location = New System.Drawing.Point(66, 683)
        Me.HaigoKind20.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind20.Name = "HaigoKind20"
        Me.HaigoKind20.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind20.TabIndex = 99
        '
        'HaigoKind19
        '
        Me.HaigoKind19.Location = New System.Drawing.Point(66, 650)
        Me.HaigoKind19.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind19.Name = "HaigoKind19"
        Me.HaigoKind19.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind19.TabIndex = 94
        '
        'HaigoKind18
        '
        Me.HaigoKind18.Location = New System.Drawing.Point(66, 617)
        Me.HaigoKind18.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind18.Name = "HaigoKind18"
        Me.HaigoKind18.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind18.TabIndex = 89
        '
        'HaigoKind17
        '
        Me.HaigoKind17.Location = New System.Drawing.Point(66, 584)
        Me.HaigoKind17.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind17.Name = "HaigoKind17"
        Me.HaigoKind17.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind17.TabIndex = 84
        '
        'HaigoKind16
        '
        Me.HaigoKind16.Location = New System.Drawing.Point(66, 553)
        Me.HaigoKind16.Margin = New System.Windows.Forms.Padding(4)
        Me.HaigoKind16.Name = "HaigoKind16"
        Me.HaigoKind16.Size = New System.Drawing.Size(57, 22)
        Me.HaigoKind16.TabIndex = 79
        '
        'TextBox19_5
        '
        Me.TextBox19_5.Location = New System.Drawing.Point(369, 683)
        Me.TextBox19_5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19_5.Name = "TextBox19_5"
        Me.TextBox19_5.Size = New System.Drawing.Size(44, 22)
        Me.TextBox19_5.TabIndex = 103
        '
        'TextBox19_4
        '
        Me.TextBox19_4.Location = New System.Drawing.Point(369, 650)
        Me.TextBox19_4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19_4.Name = "TextBox19_4"
        Me.TextBox19_4.Size = New System.Drawing.Size(44, 22)
        Me.TextBox19_4.TabIndex = 98
        '
        'TextBox19_3
        '
        Me.TextBox19_3.Location = New System.Drawing.Point(369, 617)
        Me.TextBox19_3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19_3.Name = "TextBox19_3"
        Me.TextBox19_3.Size = New System.Drawing.Size(44, 22)
        Me.TextBox19_3.TabIndex = 93
        '
        'TextBox19_2
        '
        Me.TextBox19_2.Location = New System.Drawing.Point(369, 584)
        Me.TextBox19_2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19_2.Name = "TextBox19_2"
        Me.TextBox19_2.Size = New System.Drawing.Size(44, 22)
        Me.TextBox19_2.TabIndex = 88
        '
        'TextBox19_1
        '
        Me.TextBox19_1.Location = New System.Drawing.Point(369, 553)
        Me.TextBox19_1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19_1.Name = "TextBox19_1"
        Me.TextBox19_1.Size = New System.Drawing.Size(44, 22)
        Me.TextBox19_1.TabIndex = 83
        '
        'ComboBox15_5
        '
        Me.ComboBox15_5.DropDownHeight = 400
        Me.ComboBox15_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15_5.DropDownWidth = 200
        Me.ComboBox15_5.FormattingEnabled = True
        Me.ComboBox15_5.IntegralHeight = False
        Me.ComboBox15_5.Location = New System.Drawing.Point(129, 683)
        Me.ComboBox15_5.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15_5.Name = "ComboBox15_5"
        Me.ComboBox15_5.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox15_5.TabIndex = 100
        '
        'ComboBox15_4
        '
        Me.ComboBox15_4.DropDownHeight = 400
        Me.ComboBox15_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15_4.DropDownWidth = 200
        Me.ComboBox15_4.FormattingEnabled = True
        Me.ComboBox15_4.IntegralHeight = False
        Me.ComboBox15_4.Location = New System.Drawing.Point(129, 650)
        Me.ComboBox15_4.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15_4.Name = "ComboBox15_4"
        Me.ComboBox15_4.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox15_4.TabIndex = 95
        '
        'ComboBox15_3
        '
        Me.ComboBox15_3.DropDownHeight = 400
        Me.ComboBox15_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15_3.DropDownWidth = 200
        Me.ComboBox15_3.FormattingEnabled = True
        Me.ComboBox15_3.IntegralHeight = False
        Me.ComboBox15_3.Location = New System.Drawing.Point(129, 617)
        Me.ComboBox15_3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15_3.Name = "ComboBox15_3"
        Me.ComboBox15_3.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox15_3.TabIndex = 90
        '
        'ComboBox15_2
        '
        Me.ComboBox15_2.DropDownHeight = 400
        Me.ComboBox15_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15_2.DropDownWidth = 200
        Me.ComboBox15_2.FormattingEnabled = True
        Me.ComboBox15_2.IntegralHeight = False
        Me.ComboBox15_2.Location = New System.Drawing.Point(129, 584)
        Me.ComboBox15_2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15_2.Name = "ComboBox15_2"
        Me.ComboBox15_2.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox15_2.TabIndex = 85
        '
        'ComboBox15_1
        '
        Me.ComboBox15_1.DropDownHeight = 400
        Me.ComboBox15_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15_1.DropDownWidth = 200
        Me.ComboBox15_1.FormattingEnabled = True
        Me.ComboBox15_1.IntegralHeight = False
        Me.ComboBox15_1.Location = New System.Drawing.Point(129, 553)
        Me.ComboBox15_1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15_1.Name = "ComboBox15_1"
        Me.ComboBox15_1.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox15_1.TabIndex = 80
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(809, 419)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 15)
        Me.Label12.TabIndex = 252
        Me.Label12.Text = "/"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(809, 387)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 15)
        Me.Label19.TabIndex = 251
        Me.Label19.Text = "/"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(809, 355)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 15)
        Me.Label24.TabIndex = 250
        Me.Label24.Text = "/"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(809, 323)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 15)
        Me.Label25.TabIndex = 249
        Me.Label25.Text = "/"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(809, 291)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 15)
        Me.Label26.TabIndex = 248
        Me.Label26.Text = "/"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(763, 319)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(44, 22)
        Me.TextBox43.TabIndex = 147
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(826, 319)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(44, 22)
        Me.TextBox44.TabIndex = 148
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(763, 351)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(44, 22)
        Me.TextBox45.TabIndex = 152
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(826, 351)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(44, 22)
        Me.TextBox46.TabIndex = 153
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(763, 383)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(44, 22)
        Me.TextBox47.TabIndex = 157
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(826, 383)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(44, 22)
        Me.TextBox48.TabIndex = 158
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(763, 415)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(44, 22)
        Me.TextBox49.TabIndex = 162
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(763, 287)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(44, 22)
        Me.TextBox41.TabIndex = 142
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(826, 287)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(44, 22)
        Me.TextBox42.TabIndex = 143
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(826, 415)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(44, 22)
        Me.TextBox50.TabIndex = 163
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownHeight = 400
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.DropDownWidth = 200
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.IntegralHeight = False
        Me.ComboBox23.Location = New System.Drawing.Point(526, 287)
        Me.ComboBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox23.TabIndex = 139
        '
        'ComboBox24
        '
        Me.ComboBox24.DropDownHeight = 400
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.DropDownWidth = 200
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.IntegralHeight = False
        Me.ComboBox24.Location = New System.Drawing.Point(526, 319)
        Me.ComboBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox24.TabIndex = 144
        '
        'ComboBox25
        '
        Me.ComboBox25.DropDownHeight = 400
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.DropDownWidth = 200
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.IntegralHeight = False
        Me.ComboBox25.Location = New System.Drawing.Point(526, 351)
        Me.ComboBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox25.TabIndex = 149
        '
        'ComboBox26
        '
        Me.ComboBox26.DropDownHeight = 400
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.DropDownWidth = 200
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.IntegralHeight = False
        Me.ComboBox26.Location = New System.Drawing.Point(526, 383)
        Me.ComboBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox26.TabIndex = 154
        '
        'ComboBox27
        '
        Me.ComboBox27.DropDownHeight = 400
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.DropDownWidth = 200
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.IntegralHeight = False
        Me.ComboBox27.Location = New System.Drawing.Point(526, 415)
        Me.ComboBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(183, 23)
        Me.ComboBox27.TabIndex = 159
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(638, 735)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 15)
        Me.Label27.TabIndex = 253
        Me.Label27.Text = "ｸﾞﾗﾑ"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(641, 773)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(22, 15)
        Me.Label28.TabIndex = 254
        Me.Label28.Text = "円"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(380, 44)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 19)
        Me.RadioButton2.TabIndex = 910
        Me.RadioButton2.Text = "g"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(333, 44)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(36, 19)
        Me.RadioButton1.TabIndex = 909
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "%"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(342, 63)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(24, 25)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "T"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(342, 682)
        Me.Button25.Margin = New System.Windows.Forms.Padding(4)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(24, 25)
        Me.Button25.TabIndex = 102
        Me.Button25.Text = "T"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(342, 649)
        Me.Button24.Margin = New System.Windows.Forms.Padding(4)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(24, 25)
        Me.Button24.TabIndex = 97
        Me.Button24.Text = "T"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(342, 616)
        Me.Button23.Margin = New System.Windows.Forms.Padding(4)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(24, 25)
        Me.Button23.TabIndex = 92
        Me.Button23.Text = "T"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(342, 583)
        Me.Button22.Margin = New System.Windows.Forms.Padding(4)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(24, 25)
        Me.Button22.TabIndex = 87
        Me.Button22.Text = "T"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(342, 552)
        Me.Button21.Margin = New System.Windows.Forms.Padding(4)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(24, 25)
        Me.Button21.TabIndex = 82
        Me.Button21.Text = "T"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(342, 519)
        Me.Button20.Margin = New System.Windows.Forms.Padding(4)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(24, 25)
        Me.Button20.TabIndex = 77
        Me.Button20.Text = "T"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(342, 488)
        Me.Button19.Margin = New System.Windows.Forms.Padding(4)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(24, 25)
        Me.Button19.TabIndex = 72
        Me.Button19.Text = "T"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(342, 453)
        Me.Button18.Margin = New System.Windows.Forms.Padding(4)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(24, 25)
        Me.Button18.TabIndex = 67
        Me.Button18.Text = "T"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(342, 421)
        Me.Button17.Margin = New System.Windows.Forms.Padding(4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(24, 25)
        Me.Button17.TabIndex = 62
        Me.Button17.Text = "T"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(342, 389)
        Me.Button16.Margin = New System.Windows.Forms.Padding(4)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(24, 25)
        Me.Button16.TabIndex = 57
        Me.Button16.Text = "T"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(342, 357)
        Me.Button15.Margin = New System.Windows.Forms.Padding(4)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(24, 25)
        Me.Button15.TabIndex = 52
        Me.Button15.Text = "T"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(342, 323)
        Me.Button14.Margin = New System.Windows.Forms.Padding(4)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(24, 25)
        Me.Button14.TabIndex = 47
        Me.Button14.Text = "T"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(342, 292)
        Me.Button13.Margin = New System.Windows.Forms.Padding(4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(24, 25)
        Me.Button13.TabIndex = 42
        Me.Button13.Text = "T"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(342, 259)
        Me.Button12.Margin = New System.Windows.Forms.Padding(4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(24, 25)
        Me.Button12.TabIndex = 37
        Me.Button12.Text = "T"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(342, 226)
        Me.Button11.Margin = New System.Windows.Forms.Padding(4)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(24, 25)
        Me.Button11.TabIndex = 32
        Me.Button11.Text = "T"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(342, 193)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(24, 25)
        Me.Button10.TabIndex = 27
        Me.Button10.Text = "T"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(342, 162)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 25)
        Me.Button9.TabIndex = 22
        Me.Button9.Text = "T"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(342, 129)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(24, 25)
        Me.Button8.TabIndex = 17
        Me.Button8.Text = "T"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(342, 96)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(24, 25)
        Me.Button7.TabIndex = 12
        Me.Button7.Text = "T"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(737, 414)
        Me.Button37.Margin = New System.Windows.Forms.Padding(4)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(24, 25)
        Me.Button37.TabIndex = 161
        Me.Button37.Text = "T"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(737, 382)
        Me.Button36.Margin = New System.Windows.Forms.Padding(4)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(24, 25)
        Me.Button36.TabIndex = 156
        Me.Button36.Text = "T"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(737, 350)
        Me.Button35.Margin = New System.Windows.Forms.Padding(4)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(24, 25)
        Me.Button35.TabIndex = 151
        Me.Button35.Text = "T"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(737, 318)
        Me.Button34.Margin = New System.Windows.Forms.Padding(4)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(24, 25)
        Me.Button34.TabIndex = 146
        Me.Button34.Text = "T"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(737, 286)
        Me.Button33.Margin = New System.Windows.Forms.Padding(4)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(24, 25)
        Me.Button33.TabIndex = 141
        Me.Button33.Text = "T"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(737, 254)
        Me.Button32.Margin = New System.Windows.Forms.Padding(4)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(24, 25)
        Me.Button32.TabIndex = 136
        Me.Button32.Text = "T"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(737, 222)
        Me.Button31.Margin = New System.Windows.Forms.Padding(4)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(24, 25)
        Me.Button31.TabIndex = 131
        Me.Button31.Text = "T"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(737, 190)
        Me.Button30.Margin = New System.Windows.Forms.Padding(4)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(24, 25)
        Me.Button30.TabIndex = 126
        Me.Button30.Text = "T"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(737, 158)
        Me.Button29.Margin = New System.Windows.Forms.Padding(4)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(24, 25)
        Me.Button29.TabIndex = 121
        Me.Button29.Text = "T"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(737, 126)
        Me.Button28.Margin = New System.Windows.Forms.Padding(4)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(24, 25)
        Me.Button28.TabIndex = 116
        Me.Button28.Text = "T"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(737, 94)
        Me.Button27.Margin = New System.Windows.Forms.Padding(4)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(24, 25)
        Me.Button27.TabIndex = 111
        Me.Button27.Text = "T"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(737, 62)
        Me.Button26.Margin = New System.Windows.Forms.Padding(4)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(24, 25)
        Me.Button26.TabIndex = 106
        Me.Button26.Text = "T"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'TreeView16
        '
        Me.TreeView16.Location = New System.Drawing.Point(161, 267)
        Me.TreeView16.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView16.Name = "TreeView16"
        Me.TreeView16.Size = New System.Drawing.Size(136, 312)
        Me.TreeView16.TabIndex = 1323
        Me.TreeView16.Visible = False
        '
        'TreeView15
        '
        Me.TreeView15.Location = New System.Drawing.Point(161, 518)
        Me.TreeView15.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView15.Name = "TreeView15"
        Me.TreeView15.Size = New System.Drawing.Size(136, 312)
        Me.TreeView15.TabIndex = 1322
        Me.TreeView15.Visible = False
        '
        'TreeView14
        '
        Me.TreeView14.Location = New System.Drawing.Point(161, 487)
        Me.TreeView14.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView14.Name = "TreeView14"
        Me.TreeView14.Size = New System.Drawing.Size(136, 312)
        Me.TreeView14.TabIndex = 1321
        Me.TreeView14.Visible = False
        '
        'TreeView13
        '
        Me.TreeView13.Location = New System.Drawing.Point(161, 454)
        Me.TreeView13.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView13.Name = "TreeView13"
        Me.TreeView13.Size = New System.Drawing.Size(136, 312)
        Me.TreeView13.TabIndex = 1320
        Me.TreeView13.Visible = False
        '
        'TreeView12
        '
        Me.TreeView12.Location = New System.Drawing.Point(161, 428)
        Me.TreeView12.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView12.Name = "TreeView12"
        Me.TreeView12.Size = New System.Drawing.Size(136, 312)
        Me.TreeView12.TabIndex = 1319
        Me.TreeView12.Visible = False
        '
        'TreeView11
        '
        Me.TreeView11.Location = New System.Drawing.Point(161, 395)
        Me.TreeView11.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView11.Name = "TreeView11"
        Me.TreeView11.Size = New System.Drawing.Size(136, 312)
        Me.TreeView11.TabIndex = 1318
        Me.TreeView11.Visible = False
        '
        'TreeView10
        '
        Me.TreeView10.Location = New System.Drawing.Point(161, 363)
        Me.TreeView10.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView10.Name = "TreeView10"
        Me.TreeView10.Size = New System.Drawing.Size(136, 312)
        Me.TreeView10.TabIndex = 1317
        Me.TreeView10.Visible = False
        '
        'TreeView9
        '
        Me.TreeView9.Location = New System.Drawing.Point(101, 328)
        Me.TreeView9.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView9.Name = "TreeView9"
        Me.TreeView9.Size = New System.Drawing.Size(143, 312)
        Me.TreeView9.TabIndex = 1316
        Me.TreeView9.Visible = False
        '
        'TreeView8
        '
        Me.TreeView8.Location = New System.Drawing.Point(101, 295)
        Me.TreeView8.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView8.Name = "TreeView8"
        Me.TreeView8.Size = New System.Drawing.Size(143, 312)
        Me.TreeView8.TabIndex = 1315
        Me.TreeView8.Visible = False
        '
        'TreeView7
        '
        Me.TreeView7.Location = New System.Drawing.Point(101, 263)
        Me.TreeView7.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView7.Name = "TreeView7"
        Me.TreeView7.Size = New System.Drawing.Size(143, 312)
        Me.TreeView7.TabIndex = 1314
        Me.TreeView7.Visible = False
        '
        'TreeView6
        '
        Me.TreeView6.Location = New System.Drawing.Point(161, 230)
        Me.TreeView6.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView6.Name = "TreeView6"
        Me.TreeView6.Size = New System.Drawing.Size(136, 312)
        Me.TreeView6.TabIndex = 1313
        Me.TreeView6.Visible = False
        '
        'TreeView5
        '
        Me.TreeView5.Location = New System.Drawing.Point(161, 199)
        Me.TreeView5.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView5.Name = "TreeView5"
        Me.TreeView5.Size = New System.Drawing.Size(136, 312)
        Me.TreeView5.TabIndex = 1312
        Me.TreeView5.Visible = False
        '
        'TreeView4
        '
        Me.TreeView4.Location = New System.Drawing.Point(161, 165)
        Me.TreeView4.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView4.Name = "TreeView4"
        Me.TreeView4.Size = New System.Drawing.Size(136, 312)
        Me.TreeView4.TabIndex = 1311
        Me.TreeView4.Visible = False
        '
        'TreeView3
        '
        Me.TreeView3.Location = New System.Drawing.Point(161, 129)
        Me.TreeView3.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView3.Name = "TreeView3"
        Me.TreeView3.Size = New System.Drawing.Size(136, 312)
        Me.TreeView3.TabIndex = 1310
        Me.TreeView3.Visible = False
        '
        'TreeView2
        '
        Me.TreeView2.Location = New System.Drawing.Point(161, 99)
        Me.TreeView2.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.Size = New System.Drawing.Size(136, 312)
        Me.TreeView2.TabIndex = 1309
        Me.TreeView2.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(161, 65)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(136, 312)
        Me.TreeView1.TabIndex = 1308
        Me.TreeView1.Visible = False
        '
        'TreeView19
        '
        Me.TreeView19.Location = New System.Drawing.Point(101, 361)
        Me.TreeView19.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView19.Name = "TreeView19"
        Me.TreeView19.Size = New System.Drawing.Size(143, 312)
        Me.TreeView19.TabIndex = 1327
        Me.TreeView19.Visible = False
        '
        'TreeView18
        '
        Me.TreeView18.Location = New System.Drawing.Point(161, 330)
        Me.TreeView18.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView18.Name = "TreeView18"
        Me.TreeView18.Size = New System.Drawing.Size(136, 312)
        Me.TreeView18.TabIndex = 1326
        Me.TreeView18.Visible = False
        '
        'TreeView17
        '
        Me.TreeView17.Location = New System.Drawing.Point(161, 298)
        Me.TreeView17.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView17.Name = "TreeView17"
        Me.TreeView17.Size = New System.Drawing.Size(136, 312)
        Me.TreeView17.TabIndex = 1325
        Me.TreeView17.Visible = False
        '
        'TreeView20
        '
        Me.TreeView20.Location = New System.Drawing.Point(101, 394)
        Me.TreeView20.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView20.Name = "TreeView20"
        Me.TreeView20.Size = New System.Drawing.Size(143, 312)
        Me.TreeView20.TabIndex = 1328
        Me.TreeView20.Visible = False
        '
        'TreeView32
        '
        Me.TreeView32.Location = New System.Drawing.Point(470, 422)
        Me.TreeView32.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView32.Name = "TreeView32"
        Me.TreeView32.Size = New System.Drawing.Size(217, 312)
        Me.TreeView32.TabIndex = 1340
        Me.TreeView32.Visible = False
        '
        'TreeView31
        '
        Me.TreeView31.Location = New System.Drawing.Point(470, 393)
        Me.TreeView31.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView31.Name = "TreeView31"
        Me.TreeView31.Size = New System.Drawing.Size(217, 312)
        Me.TreeView31.TabIndex = 1339
        Me.TreeView31.Visible = False
        '
        'TreeView30
        '
        Me.TreeView30.Location = New System.Drawing.Point(470, 360)
        Me.TreeView30.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView30.Name = "TreeView30"
        Me.TreeView30.Size = New System.Drawing.Size(217, 312)
        Me.TreeView30.TabIndex = 1338
        Me.TreeView30.Visible = False
        '
        'TreeView29
        '
        Me.TreeView29.Location = New System.Drawing.Point(470, 327)
        Me.TreeView29.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView29.Name = "TreeView29"
        Me.TreeView29.Size = New System.Drawing.Size(217, 312)
        Me.TreeView29.TabIndex = 1337
        Me.TreeView29.Visible = False
        '
        'TreeView28
        '
        Me.TreeView28.Location = New System.Drawing.Point(470, 294)
        Me.TreeView28.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView28.Name = "TreeView28"
        Me.TreeView28.Size = New System.Drawing.Size(217, 312)
        Me.TreeView28.TabIndex = 1336
        Me.TreeView28.Visible = False
        '
        'TreeView27
        '
        Me.TreeView27.Location = New System.Drawing.Point(470, 260)
        Me.TreeView27.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView27.Name = "TreeView27"
        Me.TreeView27.Size = New System.Drawing.Size(217, 312)
        Me.TreeView27.TabIndex = 1335
        Me.TreeView27.Visible = False
        '
        'TreeView26
        '
        Me.TreeView26.Location = New System.Drawing.Point(470, 228)
        Me.TreeView26.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView26.Name = "TreeView26"
        Me.TreeView26.Size = New System.Drawing.Size(217, 312)
        Me.TreeView26.TabIndex = 1334
        Me.TreeView26.Visible = False
        '
        'TreeView25
        '
        Me.TreeView25.Location = New System.Drawing.Point(470, 193)
        Me.TreeView25.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView25.Name = "TreeView25"
        Me.TreeView25.Size = New System.Drawing.Size(217, 312)
        Me.TreeView25.TabIndex = 1333
        Me.TreeView25.Visible = False
        '
        'TreeView24
        '
        Me.TreeView24.Location = New System.Drawing.Point(470, 161)
        Me.TreeView24.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView24.Name = "TreeView24"
        Me.TreeView24.Size = New System.Drawing.Size(217, 312)
        Me.TreeView24.TabIndex = 1332
        Me.TreeView24.Visible = False
        '
        'TreeView23
        '
        Me.TreeView23.Location = New System.Drawing.Point(470, 128)
        Me.TreeView23.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView23.Name = "TreeView23"
        Me.TreeView23.Size = New System.Drawing.Size(217, 312)
        Me.TreeView23.TabIndex = 1331
        Me.TreeView23.Visible = False
        '
        'TreeView22
        '
        Me.TreeView22.Location = New System.Drawing.Point(470, 95)
        Me.TreeView22.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView22.Name = "TreeView22"
        Me.TreeView22.Size = New System.Drawing.Size(217, 312)
        Me.TreeView22.TabIndex = 1330
        Me.TreeView22.Visible = False
        '
        'TreeView21
        '
        Me.TreeView21.Location = New System.Drawing.Point(470, 63)
        Me.TreeView21.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView21.Name = "TreeView21"
        Me.TreeView21.Size = New System.Drawing.Size(217, 312)
        Me.TreeView21.TabIndex = 1329
        Me.TreeView21.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(687, 738)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 30)
        Me.Label22.TabIndex = 1342
        Me.Label22.Text = "単位生" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "地重量"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(1169, 794)
        Me.Button38.Margin = New System.Windows.Forms.Padding(4)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(117, 29)
        Me.Button38.TabIndex = 184
        Me.Button38.Text = "新たに登録(&A)"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(412, 604)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(132, 22)
        Me.TextBox51.TabIndex = 1344
        Me.TextBox51.Visible = False
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(412, 629)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(132, 22)
        Me.TextBox52.TabIndex = 1345
        Me.TextBox52.Visible = False
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(412, 654)
        Me.TextBox53.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(132, 22)
        Me.TextBox53.TabIndex = 1346
        Me.TextBox53.Visible = False
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(304, 718)
        Me.TextBox54.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(132, 22)
        Me.TextBox54.TabIndex = 1347
        Me.TextBox54.Visible = False
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(315, 63)
        Me.Button39.Margin = New System.Windows.Forms.Padding(4)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(24, 25)
        Me.Button39.TabIndex = 6
        Me.Button39.Text = "S"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(315, 96)
        Me.Button40.Margin = New System.Windows.Forms.Padding(4)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(24, 25)
        Me.Button40.TabIndex = 11
        Me.Button40.Text = "S"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(315, 129)
        Me.Button41.Margin = New System.Windows.Forms.Padding(4)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(24, 25)
        Me.Button41.TabIndex = 16
        Me.Button41.Text = "S"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(315, 162)
        Me.Button42.Margin = New System.Windows.Forms.Padding(4)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(24, 25)
        Me.Button42.TabIndex = 21
        Me.Button42.Text = "S"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(315, 193)
        Me.Button43.Margin = New System.Windows.Forms.Padding(4)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(24, 25)
        Me.Button43.TabIndex = 26
        Me.Button43.Text = "S"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(315, 226)
        Me.Button44.Margin = New System.Windows.Forms.Padding(4)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(24, 25)
        Me.Button44.TabIndex = 31
        Me.Button44.Text = "S"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(315, 259)
        Me.Button45.Margin = New System.Windows.Forms.Padding(4)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(24, 25)
        Me.Button45.TabIndex = 36
        Me.Button45.Text = "S"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(315, 292)
        Me.Button46.Margin = New System.Windows.Forms.Padding(4)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(24, 25)
        Me.Button46.TabIndex = 41
        Me.Button46.Text = "S"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(315, 323)
        Me.Button47.Margin = New System.Windows.Forms.Padding(4)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(24, 25)
        Me.Button47.TabIndex = 46
        Me.Button47.Text = "S"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Location = New System.Drawing.Point(315, 357)
        Me.Button48.Margin = New System.Windows.Forms.Padding(4)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(24, 25)
        Me.Button48.TabIndex = 51
        Me.Button48.Text = "S"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(315, 389)
        Me.Button49.Margin = New System.Windows.Forms.Padding(4)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(24, 25)
        Me.Button49.TabIndex = 56
        Me.Button49.Text = "S"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(315, 421)
        Me.Button50.Margin = New System.Windows.Forms.Padding(4)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(24, 25)
        Me.Button50.TabIndex = 61
        Me.Button50.Text = "S"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(315, 453)
        Me.Button51.Margin = New System.Windows.Forms.Padding(4)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(24, 25)
        Me.Button51.TabIndex = 66
        Me.Button51.Text = "S"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(315, 488)
        Me.Button52.Margin = New System.Windows.Forms.Padding(4)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(24, 25)
        Me.Button52.TabIndex = 71
        Me.Button52.Text = "S"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(315, 519)
        Me.Button53.Margin = New System.Windows.Forms.Padding(4)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(24, 25)
        Me.Button53.TabIndex = 76
        Me.Button53.Text = "S"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(315, 552)
        Me.Button54.Margin = New System.Windows.Forms.Padding(4)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(24, 25)
        Me.Button54.TabIndex = 81
        Me.Button54.Text = "S"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Location = New System.Drawing.Point(315, 583)
        Me.Button55.Margin = New System.Windows.Forms.Padding(4)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(24, 25)
        Me.Button55.TabIndex = 86
        Me.Button55.Text = "S"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(315, 616)
        Me.Button56.Margin = New System.Windows.Forms.Padding(4)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(24, 25)
        Me.Button56.TabIndex = 91
        Me.Button56.Text = "S"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(315, 649)
        Me.Button57.Margin = New System.Windows.Forms.Padding(4)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(24, 25)
        Me.Button57.TabIndex = 96
        Me.Button57.Text = "S"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(315, 682)
        Me.Button58.Margin = New System.Windows.Forms.Padding(4)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(24, 25)
        Me.Button58.TabIndex = 101
        Me.Button58.Text = "S"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Location = New System.Drawing.Point(711, 62)
        Me.Button59.Margin = New System.Windows.Forms.Padding(4)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(24, 25)
        Me.Button59.TabIndex = 105
        Me.Button59.Text = "S"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Location = New System.Drawing.Point(711, 94)
        Me.Button60.Margin = New System.Windows.Forms.Padding(4)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(24, 25)
        Me.Button60.TabIndex = 110
        Me.Button60.Text = "S"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Location = New System.Drawing.Point(711, 126)
        Me.Button61.Margin = New System.Windows.Forms.Padding(4)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(24, 25)
        Me.Button61.TabIndex = 115
        Me.Button61.Text = "S"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Location = New System.Drawing.Point(711, 158)
        Me.Button62.Margin = New System.Windows.Forms.Padding(4)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(24, 25)
        Me.Button62.TabIndex = 120
        Me.Button62.Text = "S"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.Location = New System.Drawing.Point(711, 190)
        Me.Button63.Margin = New System.Windows.Forms.Padding(4)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(24, 25)
        Me.Button63.TabIndex = 125
        Me.Button63.Text = "S"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(711, 222)
        Me.Button64.Margin = New System.Windows.Forms.Padding(4)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(24, 25)
        Me.Button64.TabIndex = 130
        Me.Button64.Text = "S"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.Location = New System.Drawing.Point(711, 254)
        Me.Button65.Margin = New System.Windows.Forms.Padding(4)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(24, 25)
        Me.Button65.TabIndex = 135
        Me.Button65.Text = "S"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Location = New System.Drawing.Point(711, 286)
        Me.Button66.Margin = New System.Windows.Forms.Padding(4)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(24, 25)
        Me.Button66.TabIndex = 140
        Me.Button66.Text = "S"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Location = New System.Drawing.Point(711, 318)
        Me.Button67.Margin = New System.Windows.Forms.Padding(4)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(24, 25)
        Me.Button67.TabIndex = 145
        Me.Button67.Text = "S"
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Location = New System.Drawing.Point(711, 350)
        Me.Button68.Margin = New System.Windows.Forms.Padding(4)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(24, 25)
        Me.Button68.TabIndex = 150
        Me.Button68.Text = "S"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Location = New System.Drawing.Point(711, 382)
        Me.Button69.Margin = New System.Windows.Forms.Padding(4)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(24, 25)
        Me.Button69.TabIndex = 155
        Me.Button69.Text = "S"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Location = New System.Drawing.Point(711, 414)
        Me.Button70.Margin = New System.Windows.Forms.Padding(4)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(24, 25)
        Me.Button70.TabIndex = 160
        Me.Button70.Text = "S"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Location = New System.Drawing.Point(392, 161)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(76, 49)
        Me.ListBox2.TabIndex = 1379
        Me.ListBox2.TabStop = False
        Me.ListBox2.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 15
        Me.ListBox3.Location = New System.Drawing.Point(392, 219)
        Me.ListBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(76, 49)
        Me.ListBox3.TabIndex = 1380
        Me.ListBox3.TabStop = False
        Me.ListBox3.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(649, 11)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 15)
        Me.Label29.TabIndex = 1382
        Me.Label29.Text = "分類"
        '
        'ComboBox29
        '
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(696, 8)
        Me.ComboBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(177, 23)
        Me.ComboBox29.TabIndex = 3
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(526, 601)
        Me.TextBox55.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox55.Multiline = True
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox55.Size = New System.Drawing.Size(348, 55)
        Me.TextBox55.TabIndex = 166
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(438, 604)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(79, 15)
        Me.Label30.TabIndex = 1383
        Me.Label30.Text = "製法の要点"
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(526, 665)
        Me.TextBox56.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox56.Multiline = True
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox56.Size = New System.Drawing.Size(348, 55)
        Me.TextBox56.TabIndex = 167
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(484, 669)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 15)
        Me.Label31.TabIndex = 1385
        Me.Label31.Text = "備考"
        '
        'ComboBox28
        '
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Items.AddRange(New Object() {"分割重量で統一", "個別に入力"})
        Me.ComboBox28.Location = New System.Drawing.Point(737, 736)
        Me.ComboBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(137, 23)
        Me.ComboBox28.TabIndex = 173
        Me.ComboBox28.Tag = ""
        '
        'ComboBox30
        '
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Items.AddRange(New Object() {"", "8%", "10%"})
        Me.ComboBox30.Location = New System.Drawing.Point(787, 770)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(87, 23)
        Me.ComboBox30.TabIndex = 174
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(747, 773)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 15)
        Me.Label32.TabIndex = 1666
        Me.Label32.Text = "税率"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(641, 808)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 15)
        Me.Label33.TabIndex = 1670
        Me.Label33.Text = "%"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(467, 807)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(91, 15)
        Me.Label34.TabIndex = 1669
        Me.Label34.Text = "仕上り重量比"
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(566, 805)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(67, 22)
        Me.TextBox57.TabIndex = 172
        Me.TextBox57.Text = "100"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(502, 774)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 15)
        Me.Label35.TabIndex = 1671
        Me.Label35.Text = "(税込み)"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(903, 9)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(206, 15)
        Me.Label42.TabIndex = 1692
        Me.Label42.Text = "―――食品表示ラベル用―――"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(903, 628)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(52, 15)
        Me.Label41.TabIndex = 1691
        Me.Label41.Text = "製造者"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(903, 519)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(67, 15)
        Me.Label40.TabIndex = 1690
        Me.Label40.Text = "保存方法"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(903, 190)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 15)
        Me.Label39.TabIndex = 1689
        Me.Label39.Text = "添加物"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(903, 82)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(67, 15)
        Me.Label38.TabIndex = 1688
        Me.Label38.Text = "原材料名"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(903, 39)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(37, 15)
        Me.Label37.TabIndex = 1687
        Me.Label37.Text = "名称"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(978, 628)
        Me.TextBox62.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox62.Multiline = True
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox62.Size = New System.Drawing.Size(311, 91)
        Me.TextBox62.TabIndex = 181
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(978, 79)
        Me.TextBox59.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox59.Multiline = True
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox59.Size = New System.Drawing.Size(311, 91)
        Me.TextBox59.TabIndex = 176
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(978, 189)
        Me.TextBox60.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox60.Multiline = True
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox60.Size = New System.Drawing.Size(311, 91)
        Me.TextBox60.TabIndex = 177
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(978, 515)
        Me.TextBox61.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox61.Multiline = True
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox61.Size = New System.Drawing.Size(311, 91)
        Me.TextBox61.TabIndex = 180
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(978, 36)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(272, 22)
        Me.TextBox58.TabIndex = 175
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(903, 296)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 15)
        Me.Label36.TabIndex = 1694
        Me.Label36.Text = "内容量"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(978, 295)
        Me.TextBox63.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox63.Multiline = True
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox63.Size = New System.Drawing.Size(311, 91)
        Me.TextBox63.TabIndex = 178
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(903, 404)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(67, 15)
        Me.Label43.TabIndex = 1696
        Me.Label43.Text = "消費期限"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(978, 403)
        Me.TextBox64.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox64.Multiline = True
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox64.Size = New System.Drawing.Size(311, 91)
        Me.TextBox64.TabIndex = 179
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1312, 883)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.TextBox64)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox63)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox62)
        Me.Controls.Add(Me.TextBox59)
        Me.Controls.Add(Me.TextBox60)
        Me.Controls.Add(Me.TextBox61)
        Me.Controls.Add(Me.TextBox58)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TextBox57)
        Me.Controls.Add(Me.ComboBox30)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TreeView15)
        Me.Controls.Add(Me.TreeView14)
        Me.Controls.Add(Me.TreeView13)
        Me.Controls.Add(Me.TreeView12)
        Me.Controls.Add(Me.TreeView11)
        Me.Controls.Add(Me.TreeView10)
        Me.Controls.Add(Me.TreeView18)
        Me.Controls.Add(Me.TreeView17)
        Me.Controls.Add(Me.TreeView16)
        Me.Controls.Add(Me.TreeView6)
        Me.Controls.Add(Me.TreeView5)
        Me.Controls.Add(Me.TreeView4)
        Me.Controls.Add(Me.TreeView3)
        Me.Controls.Add(Me.TreeView2)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.TextBox53)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.TextBox51)
        Me.Controls.Add(Me.TextBox54)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TreeView32)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.ComboBox29)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.ComboBox28)
        Me.Controls.Add(Me.TreeView31)
        Me.Controls.Add(Me.TreeView30)
        Me.Controls.Add(Me.TreeView29)
        Me.Controls.Add(Me.TreeView28)
        Me.Controls.Add(Me.TreeView27)
        Me.Controls.Add(Me.TreeView26)
        Me.Controls.Add(Me.TreeView25)
        Me.Controls.Add(Me.TreeView24)
        Me.Controls.Add(Me.TreeView23)
        Me.Controls.Add(Me.TreeView22)
        Me.Controls.Add(Me.TreeView21)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox43)
        Me.Controls.Add(Me.TextBox44)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.TextBox46)
        Me.Controls.Add(Me.TextBox47)
        Me.Controls.Add(Me.TextBox48)
        Me.Controls.Add(Me.TextBox49)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.TextBox50)
        Me.Controls.Add(Me.ComboBox23)
        Me.Controls.Add(Me.ComboBox24)
        Me.Controls.Add(Me.ComboBox25)
        Me.Controls.Add(Me.ComboBox26)
        Me.Controls.Add(Me.TextBox19_5)
        Me.Controls.Add(Me.TextBox19_4)
        Me.Controls.Add(Me.TextBox19_3)
        Me.Controls.Add(Me.TextBox19_2)
        Me.Controls.Add(Me.TextBox19_1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.ComboBox17)
        Me.Controls.Add(Me.ComboBox18)
        Me.Controls.Add(Me.ComboBox19)
        Me.Controls.Add(Me.ComboBox20)
        Me.Controls.Add(Me.ComboBox21)
        Me.Controls.Add(Me.ComboBox22)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ComboBox16)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.TextBox56)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox55)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.ComboBox27)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TreeView20)
        Me.Controls.Add(Me.TreeView19)
        Me.Controls.Add(Me.TreeView9)
        Me.Controls.Add(Me.TreeView8)
        Me.Controls.Add(Me.TreeView7)
        Me.Controls.Add(Me.HaigoKind20)
        Me.Controls.Add(Me.HaigoKind19)
        Me.Controls.Add(Me.HaigoKind18)
        Me.Controls.Add(Me.HaigoKind17)
        Me.Controls.Add(Me.HaigoKind16)
        Me.Controls.Add(Me.ComboBox15_5)
        Me.Controls.Add(Me.ComboBox15_4)
        Me.Controls.Add(Me.ComboBox15_3)
        Me.Controls.Add(Me.ComboBox15_2)
        Me.Controls.Add(Me.ComboBox15_1)
        Me.Controls.Add(Me.HaigoKind15)
        Me.Controls.Add(Me.HaigoKind14)
        Me.Controls.Add(Me.HaigoKind13)
        Me.Controls.Add(Me.HaigoKind12)
        Me.Controls.Add(Me.HaigoKind11)
        Me.Controls.Add(Me.HaigoKind10)
        Me.Controls.Add(Me.HaigoKind9)
        Me.Controls.Add(Me.HaigoKind8)
        Me.Controls.Add(Me.HaigoKind7)
        Me.Controls.Add(Me.HaigoKind6)
        Me.Controls.Add(Me.HaigoKind5)
        Me.Controls.Add(Me.HaigoKind4)
        Me.Controls.Add(Me.HaigoKind3)
        Me.Controls.Add(Me.HaigoKind2)
        Me.Controls.Add(Me.HaigoKind1)
        Me.Controls.Add(Me.ComboBox15)
        Me.Controls.Add(Me.ComboBox14)
        Me.Controls.Add(Me.ComboBox13)
        Me.Controls.Add(Me.ComboBox12)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button70)
        Me.Controls.Add(Me.Button69)
        Me.Controls.Add(Me.Button68)
        Me.Controls.Add(Me.Button67)
        Me.Controls.Add(Me.Button66)
        Me.Controls.Add(Me.Button65)
        Me.Controls.Add(Me.Button64)
        Me.Controls.Add(Me.Button63)
        Me.Controls.Add(Me.Button62)
        Me.Controls.Add(Me.Button61)
        Me.Controls.Add(Me.Button60)
        Me.Controls.Add(Me.Button59)
        Me.Controls.Add(Me.Button58)
        Me.Controls.Add(Me.Button57)
        Me.Controls.Add(Me.Button56)
        Me.Controls.Add(Me.Button55)
        Me.Controls.Add(Me.Button54)
        Me.Controls.Add(Me.Button53)
        Me.Controls.Add(Me.Button52)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.Button50)
        Me.Controls.Add(Me.Button49)
        Me.Controls.Add(Me.Button48)
        Me.Controls.Add(Me.Button47)
        Me.Controls.Add(Me.Button46)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "製品の修正・削除"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox15 As ComboBox
    Friend WithEvents ComboBox14 As ComboBox
    Friend WithEvents ComboBox13 As ComboBox
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button4 As Button
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents ComboBox27 As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Button6 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button37 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents TreeView16 As TreeView
    Friend WithEvents TreeView15 As TreeView
    Friend WithEvents TreeView14 As TreeView
    Friend WithEvents TreeView13 As TreeView
    Friend WithEvents TreeView12 As TreeView
    Friend WithEvents TreeView11 As TreeView
    Friend WithEvents TreeView10 As TreeView
    Friend WithEvents TreeView9 As TreeView
    Friend WithEvents TreeView8 As TreeView
    Friend WithEvents Button49 As Button
    Friend WithEvents Button50 As Button
    Friend WithEvents Button51 As Button
    Friend WithEvents Button52 As Button
    Friend WithEvents Button53 As Button
    Friend WithEvents Button54 As Button
    Friend WithEvents Button55 As Button
    Friend WithEvents Button56 As Button
    Friend WithEvents Button57 As Button
    Friend WithEvents Button58 As Button
    Friend WithEvents Button59 As Button
    Friend WithEvents Button60 As Button
    Friend WithEvents Button61 As Button
    Friend WithEvents Button62 As Button
    Friend WithEvents Button63 As Button
    Friend WithEvents Button64 As Button
    Friend WithEvents Button65 As Button
    Friend WithEvents Button66 As Button
    Friend WithEvents Button67 As Button
    Friend WithEvents Button68 As Button
    Friend WithEvents Button69 As Button
    Friend WithEvents Button70 As Button
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents Label29 As Label
    Friend WithEvents ComboBox29 As ComboBox
    Friend WithEvents TextBox55 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox56 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents ComboBox28 As ComboBox
    Friend WithEvents ComboBox30 As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox57 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox62 As TextBox
    Friend WithEvents TextBox59 As TextBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents TextBox58 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox63 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TextBox64 As TextBox
    Friend WithEvents Label11 As Global.System.Windows.Forms.Label
    Friend WithEvents TextBox27 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As Global.System.Windows.Forms.TextBox
    Friend WithEvents ComboBox16 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As Global.System.Windows.Forms.Label
    Friend WithEvents Button5 As Global.System.Windows.Forms.Button
    Friend WithEvents HaigoKind1 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind2 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind4 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind3 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind8 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind7 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind6 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind5 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind15 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind14 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind13 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind12 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind11 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind10 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind9 As Global.System.Windows.Forms.TextBox
    Friend WithEvents Label10 As Global.System.Windows.Forms.Label
    Friend WithEvents Label23 As Global.System.Windows.Forms.Label
    Friend WithEvents ListBox1 As Global.System.Windows.Forms.ListBox
    Friend WithEvents HaigoKind20 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind19 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind18 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind17 As Global.System.Windows.Forms.TextBox
    Friend WithEvents HaigoKind16 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox19_5 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox19_4 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox19_3 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox19_2 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox19_1 As Global.System.Windows.Forms.TextBox
    Friend WithEvents ComboBox15_5 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15_4 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15_3 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15_2 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15_1 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As Global.System.Windows.Forms.Label
    Friend WithEvents Label19 As Global.System.Windows.Forms.Label
    Friend WithEvents Label24 As Global.System.Windows.Forms.Label
    Friend WithEvents Label25 As Global.System.Windows.Forms.Label
    Friend WithEvents Label26 As Global.System.Windows.Forms.Label
    Friend WithEvents TextBox43 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As Global.System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As Global.System.Windows.Forms.TextBox
    Friend WithEvents ComboBox23 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox25 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As Global.System.Windows.Forms.ComboBox
    Friend WithEvents TreeView7 As TreeView
    Friend WithEvents TreeView6 As TreeView
    Friend WithEvents TreeView5 As TreeView
    Friend WithEvents TreeView4 As TreeView
    Friend WithEvents TreeView3 As TreeView
    Friend WithEvents TreeView2 As TreeView
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents TreeView19 As TreeView
    Friend WithEvents TreeView18 As TreeView
    Friend WithEvents TreeView17 As TreeView
    Friend WithEvents TreeView20 As TreeView
    Friend WithEvents TreeView32 As TreeView
    Friend WithEvents TreeView31 As TreeView
    Friend WithEvents TreeView30 As TreeView
    Friend WithEvents TreeView29 As TreeView
    Friend WithEvents TreeView28 As TreeView
    Friend WithEvents TreeView27 As TreeView
    Friend WithEvents TreeView26 As TreeView
    Friend WithEvents TreeView25 As TreeView
    Friend WithEvents TreeView24 As TreeView
    Friend WithEvents TreeView23 As TreeView
    Friend WithEvents TreeView22 As TreeView
    Friend WithEvents TreeView21 As TreeView
    Friend WithEvents Label22 As Label
    Friend WithEvents Button38 As Button
    Friend WithEvents TextBox51 As TextBox
    Friend WithEvents TextBox52 As TextBox
    Friend WithEvents TextBox53 As TextBox
    Friend WithEvents TextBox54 As TextBox
    Friend WithEvents Button39 As Button
    Friend WithEvents Button40 As Button
    Friend WithEvents Button41 As Button
    Friend WithEvents Button42 As Button
    Friend WithEvents Button43 As Button
    Friend WithEvents Button44 As Button
    Friend WithEvents Button45 As Button
    Friend WithEvents Button46 As Button
    Friend WithEvents Button47 As Button
    Friend WithEvents Button48 As Button
End Class
