<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.BACK_Button = New System.Windows.Forms.Button()
        Me.CE_Button = New System.Windows.Forms.Button()
        Me.C_Button = New System.Windows.Forms.Button()
        Me.MR_Button = New System.Windows.Forms.Button()
        Me.MTASU_Button = New System.Windows.Forms.Button()
        Me.MHIKU_Button = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.SIGN_Button = New System.Windows.Forms.Button()
        Me.TEN_Button = New System.Windows.Forms.Button()
        Me.WARU_Button = New System.Windows.Forms.Button()
        Me.KAKERU_Button = New System.Windows.Forms.Button()
        Me.HIKU_Button = New System.Windows.Forms.Button()
        Me.TASU_Button = New System.Windows.Forms.Button()
        Me.EQUAL_Button = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.MC_Button = New System.Windows.Forms.Button()
        Me.MAC = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーボード一覧HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーボード一覧ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_Copy = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_Paste = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(4, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ShortcutsEnabled = False
        Me.TextBox1.Size = New System.Drawing.Size(248, 29)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "-123,456,789,012."
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BACK_Button
        '
        Me.BACK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BACK_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BACK_Button.ForeColor = System.Drawing.Color.Blue
        Me.BACK_Button.Location = New System.Drawing.Point(7, 84)
        Me.BACK_Button.Name = "BACK_Button"
        Me.BACK_Button.Size = New System.Drawing.Size(84, 28)
        Me.BACK_Button.TabIndex = 0
        Me.BACK_Button.TabStop = False
        Me.BACK_Button.Tag = "直前の入力を１桁取り消します,BACK SPACEキー"
        Me.BACK_Button.Text = "→"
        Me.BACK_Button.UseVisualStyleBackColor = True
        '
        'CE_Button
        '
        Me.CE_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CE_Button.ForeColor = System.Drawing.Color.Blue
        Me.CE_Button.Location = New System.Drawing.Point(97, 84)
        Me.CE_Button.Name = "CE_Button"
        Me.CE_Button.Size = New System.Drawing.Size(81, 28)
        Me.CE_Button.TabIndex = 0
        Me.CE_Button.TabStop = False
        Me.CE_Button.Tag = "モニターの入力をクリアします,HOMEキー"
        Me.CE_Button.Text = "C"
        Me.CE_Button.UseVisualStyleBackColor = True
        '
        'C_Button
        '
        Me.C_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.C_Button.ForeColor = System.Drawing.Color.Blue
        Me.C_Button.Location = New System.Drawing.Point(184, 84)
        Me.C_Button.Name = "C_Button"
        Me.C_Button.Size = New System.Drawing.Size(81, 28)
        Me.C_Button.TabIndex = 0
        Me.C_Button.TabStop = False
        Me.C_Button.Tag = "メモリー以外を全てクリアします,DELETキー"
        Me.C_Button.Text = "CE"
        Me.C_Button.UseVisualStyleBackColor = True
        '
        'MR_Button
        '
        Me.MR_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MR_Button.ForeColor = System.Drawing.Color.Blue
        Me.MR_Button.Location = New System.Drawing.Point(139, 118)
        Me.MR_Button.Name = "MR_Button"
        Me.MR_Button.Size = New System.Drawing.Size(60, 28)
        Me.MR_Button.TabIndex = 0
        Me.MR_Button.TabStop = False
        Me.MR_Button.Tag = "選択されているメモリー内容をモニターに表示します,Rキー"
        Me.MR_Button.Text = "MR"
        Me.MR_Button.UseVisualStyleBackColor = True
        '
        'MTASU_Button
        '
        Me.MTASU_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MTASU_Button.ForeColor = System.Drawing.Color.Blue
        Me.MTASU_Button.Location = New System.Drawing.Point(7, 152)
        Me.MTASU_Button.Name = "MTASU_Button"
        Me.MTASU_Button.Size = New System.Drawing.Size(93, 28)
        Me.MTASU_Button.TabIndex = 0
        Me.MTASU_Button.TabStop = False
        Me.MTASU_Button.Tag = "選択中のメモリー内容にモニターの値を加算します,PAGE UPキー"
        Me.MTASU_Button.Text = "M+"
        Me.MTASU_Button.UseVisualStyleBackColor = True
        '
        'MHIKU_Button
        '
        Me.MHIKU_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MHIKU_Button.ForeColor = System.Drawing.Color.Blue
        Me.MHIKU_Button.Location = New System.Drawing.Point(106, 152)
        Me.MHIKU_Button.Name = "MHIKU_Button"
        Me.MHIKU_Button.Size = New System.Drawing.Size(93, 28)
        Me.MHIKU_Button.TabIndex = 0
        Me.MHIKU_Button.TabStop = False
        Me.MHIKU_Button.Tag = "選択中のメモリー内容からモニターの値を減算します,PAGE DOWNキー"
        Me.MHIKU_Button.Text = "M-"
        Me.MHIKU_Button.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button7.Location = New System.Drawing.Point(7, 186)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 28)
        Me.Button7.TabIndex = 0
        Me.Button7.TabStop = False
        Me.Button7.Tag = "7キー,"
        Me.Button7.Text = "７"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(73, 186)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 28)
        Me.Button8.TabIndex = 0
        Me.Button8.TabStop = False
        Me.Button8.Tag = "8キー,"
        Me.Button8.Text = "８"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(139, 186)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 28)
        Me.Button9.TabIndex = 0
        Me.Button9.TabStop = False
        Me.Button9.Tag = "9キー,"
        Me.Button9.Text = "９"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(7, 220)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 28)
        Me.Button4.TabIndex = 0
        Me.Button4.TabStop = False
        Me.Button4.Tag = "4キー,"
        Me.Button4.Text = "４"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(73, 220)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 28)
        Me.Button5.TabIndex = 0
        Me.Button5.TabStop = False
        Me.Button5.Tag = "5キー,"
        Me.Button5.Text = "５"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(139, 220)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 28)
        Me.Button6.TabIndex = 0
        Me.Button6.TabStop = False
        Me.Button6.Tag = "6キー,"
        Me.Button6.Text = "６"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(7, 254)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 28)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Tag = "1キー,"
        Me.Button1.Text = "１"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(73, 254)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 28)
        Me.Button2.TabIndex = 0
        Me.Button2.TabStop = False
        Me.Button2.Tag = "2キー,"
        Me.Button2.Text = "２"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(139, 254)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 28)
        Me.Button3.TabIndex = 0
        Me.Button3.TabStop = False
        Me.Button3.Tag = "3キー,"
        Me.Button3.Text = "３"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button0
        '
        Me.Button0.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button0.Location = New System.Drawing.Point(7, 288)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(60, 28)
        Me.Button0.TabIndex = 0
        Me.Button0.TabStop = False
        Me.Button0.Tag = "0キー,"
        Me.Button0.Text = "０"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'SIGN_Button
        '
        Me.SIGN_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIGN_Button.Location = New System.Drawing.Point(73, 288)
        Me.SIGN_Button.Name = "SIGN_Button"
        Me.SIGN_Button.Size = New System.Drawing.Size(60, 28)
        Me.SIGN_Button.TabIndex = 0
        Me.SIGN_Button.TabStop = False
        Me.SIGN_Button.Tag = "モニターの値を＋、－します,INSERT"
        Me.SIGN_Button.Text = "+/-"
        Me.SIGN_Button.UseVisualStyleBackColor = True
        '
        'TEN_Button
        '
        Me.TEN_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TEN_Button.Location = New System.Drawing.Point(139, 288)
        Me.TEN_Button.Name = "TEN_Button"
        Me.TEN_Button.Size = New System.Drawing.Size(60, 28)
        Me.TEN_Button.TabIndex = 0
        Me.TEN_Button.TabStop = False
        Me.TEN_Button.Tag = ".キー,"
        Me.TEN_Button.Text = "．"
        Me.TEN_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TEN_Button.UseVisualStyleBackColor = True
        '
        'WARU_Button
        '
        Me.WARU_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WARU_Button.ForeColor = System.Drawing.Color.Blue
        Me.WARU_Button.Location = New System.Drawing.Point(205, 118)
        Me.WARU_Button.Name = "WARU_Button"
        Me.WARU_Button.Size = New System.Drawing.Size(60, 28)
        Me.WARU_Button.TabIndex = 0
        Me.WARU_Button.TabStop = False
        Me.WARU_Button.Tag = "/キー,"
        Me.WARU_Button.Text = "÷"
        Me.WARU_Button.UseVisualStyleBackColor = True
        '
        'KAKERU_Button
        '
        Me.KAKERU_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KAKERU_Button.ForeColor = System.Drawing.Color.Blue
        Me.KAKERU_Button.Location = New System.Drawing.Point(205, 152)
        Me.KAKERU_Button.Name = "KAKERU_Button"
        Me.KAKERU_Button.Size = New System.Drawing.Size(60, 28)
        Me.KAKERU_Button.TabIndex = 0
        Me.KAKERU_Button.TabStop = False
        Me.KAKERU_Button.Tag = "*キー,"
        Me.KAKERU_Button.Text = "×"
        Me.KAKERU_Button.UseVisualStyleBackColor = True
        '
        'HIKU_Button
        '
        Me.HIKU_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HIKU_Button.ForeColor = System.Drawing.Color.Blue
        Me.HIKU_Button.Location = New System.Drawing.Point(205, 186)
        Me.HIKU_Button.Name = "HIKU_Button"
        Me.HIKU_Button.Size = New System.Drawing.Size(60, 28)
        Me.HIKU_Button.TabIndex = 0
        Me.HIKU_Button.TabStop = False
        Me.HIKU_Button.Tag = "-キー,"
        Me.HIKU_Button.Text = "－"
        Me.HIKU_Button.UseVisualStyleBackColor = True
        '
        'TASU_Button
        '
        Me.TASU_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TASU_Button.ForeColor = System.Drawing.Color.Blue
        Me.TASU_Button.Location = New System.Drawing.Point(205, 220)
        Me.TASU_Button.Name = "TASU_Button"
        Me.TASU_Button.Size = New System.Drawing.Size(60, 28)
        Me.TASU_Button.TabIndex = 0
        Me.TASU_Button.TabStop = False
        Me.TASU_Button.Tag = "+キー,"
        Me.TASU_Button.Text = "＋"
        Me.TASU_Button.UseVisualStyleBackColor = True
        '
        'EQUAL_Button
        '
        Me.EQUAL_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EQUAL_Button.ForeColor = System.Drawing.Color.Blue
        Me.EQUAL_Button.Location = New System.Drawing.Point(205, 254)
        Me.EQUAL_Button.Name = "EQUAL_Button"
        Me.EQUAL_Button.Size = New System.Drawing.Size(60, 64)
        Me.EQUAL_Button.TabIndex = 0
        Me.EQUAL_Button.TabStop = False
        Me.EQUAL_Button.Tag = "ENTER,"
        Me.EQUAL_Button.Text = "＝"
        Me.EQUAL_Button.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.Location = New System.Drawing.Point(32, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(130, 30)
        Me.ListBox1.TabIndex = 0
        Me.ListBox1.TabStop = False
        Me.ListBox1.Tag = ""
        '
        'MC_Button
        '
        Me.MC_Button.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MC_Button.ForeColor = System.Drawing.Color.Blue
        Me.MC_Button.Location = New System.Drawing.Point(73, 118)
        Me.MC_Button.Name = "MC_Button"
        Me.MC_Button.Size = New System.Drawing.Size(60, 28)
        Me.MC_Button.TabIndex = 0
        Me.MC_Button.TabStop = False
        Me.MC_Button.Tag = "選択されているメモリー内容をゼロにクリアします,Cキー"
        Me.MC_Button.Text = "MC"
        Me.MC_Button.UseVisualStyleBackColor = True
        '
        'MAC
        '
        Me.MAC.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MAC.ForeColor = System.Drawing.Color.Blue
        Me.MAC.Location = New System.Drawing.Point(7, 118)
        Me.MAC.Name = "MAC"
        Me.MAC.Size = New System.Drawing.Size(60, 28)
        Me.MAC.TabIndex = 0
        Me.MAC.TabStop = False
        Me.MAC.Tag = "№1～2のメモリー内容をゼロにクリアします,Aキー"
        Me.MAC.Text = "MA"
        Me.MAC.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "№1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "№2"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(272, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.キーボード一覧HToolStripMenuItem, Me.バージョン情報AToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'キーボード一覧HToolStripMenuItem
        '
        Me.キーボード一覧HToolStripMenuItem.Name = "キーボード一覧HToolStripMenuItem"
        Me.キーボード一覧HToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.キーボード一覧HToolStripMenuItem.Text = "キーボード一覧(&H)"
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.HelpToolStripMenuItem.Text = "MemoCalcヘルプ"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.キーボード一覧ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'キーボード一覧ToolStripMenuItem
        '
        Me.キーボード一覧ToolStripMenuItem.Name = "キーボード一覧ToolStripMenuItem"
        Me.キーボード一覧ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.キーボード一覧ToolStripMenuItem.Text = "キーボード一覧(&H)"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(106, 349)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(64, 19)
        Me.TextBox2.TabIndex = 0
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(4, 9)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.ShortcutsEnabled = False
        Me.TextBox3.Size = New System.Drawing.Size(248, 12)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "＋－×÷　"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 51)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 316)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(169, 52)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "↑、↓または,CTRL+1～CTRL+2"
        Me.GroupBox2.Text = "ﾒﾓﾘｰ内容"
        '
        'btn_Copy
        '
        Me.btn_Copy.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Copy.ForeColor = System.Drawing.Color.Teal
        Me.btn_Copy.Location = New System.Drawing.Point(3, 375)
        Me.btn_Copy.Name = "btn_Copy"
        Me.btn_Copy.Size = New System.Drawing.Size(84, 30)
        Me.btn_Copy.TabIndex = 5
        Me.btn_Copy.TabStop = False
        Me.btn_Copy.Tag = "モニターの値をクリップボードにコピーします"
        Me.btn_Copy.Text = "コピー"
        Me.btn_Copy.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.pridalin
        Me.PictureBox1.Location = New System.Drawing.Point(180, 328)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(88, 66)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Info
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(176, 321)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 26)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Label6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "abcde"
        Me.Label6.UseCompatibleTextRendering = True
        Me.Label6.Visible = False
        '
        'btn_Paste
        '
        Me.btn_Paste.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Paste.ForeColor = System.Drawing.Color.Teal
        Me.btn_Paste.Location = New System.Drawing.Point(93, 375)
        Me.btn_Paste.Name = "btn_Paste"
        Me.btn_Paste.Size = New System.Drawing.Size(84, 30)
        Me.btn_Paste.TabIndex = 5
        Me.btn_Paste.TabStop = False
        Me.btn_Paste.Tag = "クリップボードの値をモニターに貼り付けます"
        Me.btn_Paste.Text = "貼付"
        Me.btn_Paste.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(272, 409)
        Me.Controls.Add(Me.btn_Paste)
        Me.Controls.Add(Me.btn_Copy)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MAC)
        Me.Controls.Add(Me.MC_Button)
        Me.Controls.Add(Me.EQUAL_Button)
        Me.Controls.Add(Me.TASU_Button)
        Me.Controls.Add(Me.HIKU_Button)
        Me.Controls.Add(Me.KAKERU_Button)
        Me.Controls.Add(Me.WARU_Button)
        Me.Controls.Add(Me.TEN_Button)
        Me.Controls.Add(Me.SIGN_Button)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.MHIKU_Button)
        Me.Controls.Add(Me.MTASU_Button)
        Me.Controls.Add(Me.MR_Button)
        Me.Controls.Add(Me.C_Button)
        Me.Controls.Add(Me.CE_Button)
        Me.Controls.Add(Me.BACK_Button)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TextBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents BACK_Button As System.Windows.Forms.Button
    Friend WithEvents CE_Button As System.Windows.Forms.Button
    Friend WithEvents C_Button As System.Windows.Forms.Button
    Friend WithEvents MR_Button As System.Windows.Forms.Button
    Friend WithEvents MTASU_Button As System.Windows.Forms.Button
    Friend WithEvents MHIKU_Button As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents SIGN_Button As System.Windows.Forms.Button
    Friend WithEvents TEN_Button As System.Windows.Forms.Button
    Friend WithEvents WARU_Button As System.Windows.Forms.Button
    Friend WithEvents KAKERU_Button As System.Windows.Forms.Button
    Friend WithEvents HIKU_Button As System.Windows.Forms.Button
    Friend WithEvents TASU_Button As System.Windows.Forms.Button
    Friend WithEvents EQUAL_Button As System.Windows.Forms.Button
    Friend WithEvents MC_Button As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents MAC As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーボード一覧ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーボード一覧HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Copy As System.Windows.Forms.Button
    Friend WithEvents btn_Paste As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
