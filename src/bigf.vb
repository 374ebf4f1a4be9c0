'ツリーを拡大表示する画面（ノードと画像は Form1.Button12_Click が渡す）
Public Class bigf

End Class
