' 外部ライブラリ clsREGMF（レジマスタ）の代替（スタブ）。
Namespace clsREGMF
    Public Class mclsREGMF
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_regmf"
            End Get
        End Property
    End Class
End Namespace
