' 外部ライブラリ NnsTextBox の代替（スタブ）。入力モード付きテキストボックスの、このプログラムが呼ぶ部分だけを持つ。
Namespace NnsTextBox
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum USE_MODE
            COMMON = 0
            NUMERIC_ONLY = 1
            [DATE] = 2
            DATE_YYYYMM = 3
        End Enum

        Public Enum CHAR_MODE
            COMMON = 0
        End Enum

        Public Shared NnsExitCheckSh As Boolean = True

        Public Property NnsMode As USE_MODE = USE_MODE.COMMON
        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.COMMON
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean = True
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean
    End Class
End Namespace
