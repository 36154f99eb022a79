' 外部ライブラリ clsSIIRE（仕入先マスタ）の代替（スタブ）。
Namespace clsSIIRE
    Public Class mclsSIIRE
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_siire"
            End Get
        End Property
    End Class
End Namespace
