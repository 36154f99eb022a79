' 外部ライブラリ cntHaedPanel86 の代替（スタブ）。ヘッダーパネル（小型）。
Namespace cntHaedPanel86
    Public Class cntHeadPanel86
        Inherits cntHaedPanel.cntHeadPanel
    End Class
End Namespace
