' 外部ライブラリ clsKMF（得意先マスタ）の代替（スタブ）。
Namespace clsKMF
    Public Class mclsKMF
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_kmf"
            End Get
        End Property
    End Class
End Namespace
