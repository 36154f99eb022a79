' 外部ライブラリ clsTENPO（店舗マスタ）の代替（スタブ）。
Namespace clsTENPO
    Public Class mclsTENPO
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_tenpo"
            End Get
        End Property
    End Class
End Namespace
