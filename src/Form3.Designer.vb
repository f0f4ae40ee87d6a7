<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Items.AddRange(New Object() { _
            "0～9 (テンキー・英数字キー)：数字を入力します", _
            "テンキーの .：小数点を入力します", _
            "テンキーの + - * /：四則演算 (Shiftキーと同時でも可)", _
            "ENTER：計算を実行します (＝)", _
            "ESC、DELETE、C：メモリー以外を全てクリアします (CE)", _
            "HOME：モニターの入力をクリアします (C)", _
            "BACK SPACE：直前の入力を１桁取り消します (→)", _
            "INSERT：モニターの値を＋、－します (+/-)", _
            "PAGE UP：選択中のメモリー内容にモニターの値を加算します (M+)", _
            "PAGE DOWN：選択中のメモリー内容からモニターの値を減算します (M-)", _
            "↑、↓：メモリーの№1と№2を切り替えます", _
            "CTRL+1、CTRL+2：メモリーの№1、№2を選択します", _
            "CTRL+7：№1～2のメモリー内容をゼロにクリアします (MA)", _
            "CTRL+8：選択されているメモリー内容をゼロにクリアします (MC)", _
            "CTRL+9：選択されているメモリー内容をモニターに表示します (MR)", _
            "CTRL+C：モニターの値をクリップボードにコピーします", _
            "CTRL+V：クリップボードの値をモニターに貼り付けます"})
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.TabIndex = 0
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 220)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "Form3"
        Me.Text = "キーボード一覧"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
