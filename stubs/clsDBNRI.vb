' 外部ライブラリ clsDBNRI（大分類マスタ）の代替（スタブ）。
Namespace clsDBNRI
    Public Class mclsDBNRI
        Inherits clsCommDB.mclsMaster

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_dbnri"
            End Get
        End Property
    End Class
End Namespace
