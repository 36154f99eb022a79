' 外部ライブラリ clsTANTO（担当者マスタ）の代替（スタブ）。
Namespace clsTANTO
    Public Class mclsTANTO
        Inherits clsCommDB.mclsMaster

        Public mlngCD As Long
        Public mintPassWord As Integer
        Public mstrTANTO_Name As String = ""

        Protected Overrides ReadOnly Property mstrTable As String
            Get
                Return "m_tanto"
            End Get
        End Property

        Public Function fncTANTO_Check() As Boolean
            Return False
        End Function
    End Class
End Namespace
