''' <summary>
''' Key-list window, which the tests open modeless from the first menu item.
''' </summary>
Public Class Form3
    'キーボード一覧(項目はForm1のTextBox2_KeyDownが処理するキー)
End Class
