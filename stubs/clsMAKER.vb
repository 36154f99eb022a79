' 外部ライブラリ clsMAKER（メーカーマスタ）の代替（スタブ）。
Namespace clsMAKER
    Public Class mclsMAKER
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_maker"
            End Get
        End Property
    End Class
End Namespace
