' 外部ライブラリ clsCLASS（クラスマスタ）の代替（スタブ）。
Namespace clsCLASS
    Public Class mclsCLASS
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_class"
            End Get
        End Property
    End Class
End Namespace
