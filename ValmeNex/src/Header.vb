' Builds the designer layout, then fills both picture boxes with images embedded in the running
' assembly.
Imports System.Reflection

Partial Public Class Header

    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で、初期化を追加します。
        PictureBox1.Image = System.Drawing.Image.FromStream(Assembly.GetExecutingAssembly().GetManifestResourceStream("ValmeNex.Title.png"))
        ' Resource names need the "ValmeNex." prefix; a wrong name returns no stream, and
        ' FromStream then throws.
        PictureBox2.Image = System.Drawing.Image.FromStream(Assembly.GetExecutingAssembly().GetManifestResourceStream("ValmeNex.line-green-3D.jpg"))
    End Sub

End Class
