Public Class Form3
    'キーボード一覧(項目はForm1のTextBox2_KeyDown1が処理するキー)
End Class
