''' <summary>
''' Fills the picture box and four labels from one ExecutableInfo instance when the form loads.
''' </summary>
Public Class Form2
    '------------------------------------------------------------
    'バージョン情報の表示(アセンブリ情報から取得)
    '------------------------------------------------------------
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cls2 As New ExecutableInfo
        ' The Icon is converted with ToBitmap because PictureBox.Image takes an Image, not an
        ' Icon.
        PictureBox1.Image = cls2.Icon.ToBitmap()
        Label1.Text = cls2.ProductName          '製品名
        Label2.Text = "バージョン " & cls2.FileVersion  'ファイルバージョン
        Label3.Text = cls2.Copyright            '著作権
        Label4.Text = cls2.Comments             'コメント
    End Sub
End Class
