' 外部ライブラリ DORRIVAN_CLS（日付管理）の代替（スタブ）。締日から年月度と月の日付範囲を求める。
Namespace DORRIVAN_CLS
    Public Class cls日付管理
        Public mint週開始 As Integer
        Public mint期首 As Integer
        ''' <summary>締日（0 または 31 = 月末）</summary>
        Public mint締日 As Integer
        Public mintStartDate As Integer
        Public mintEndDate As Integer
        Public mintStart年月度 As Integer
        Public mintEnd年月度 As Integer
        Public mintStart月日付 As Integer
        Public mintEnd月日付 As Integer

        ''' <summary>開始日・終了日（yyyymmdd）を含む締日の年月度（yyyymm）を求める。</summary>
        Public Function Fnc日付範囲取得() As Boolean
            mintStart年月度 = fnc年月度(mintStartDate)
            mintEnd年月度 = fnc年月度(mintEndDate)
            Return True
        End Function

        ''' <summary>開始年月度の初日と終了年月度の末日（締日, yyyymmdd）を求める。</summary>
        Public Function Fnc年月範囲取得() As Boolean
            mintStart月日付 = fnc日付値(fnc締日付(mintStart年月度 \ 100, mintStart年月度 Mod 100 - 1).AddDays(1))
            mintEnd月日付 = fnc日付値(fnc締日付(mintEnd年月度 \ 100, mintEnd年月度 Mod 100))
            Return True
        End Function

        ''' <summary>年月度の締めの日（締日 0 または月の日数を超える締日は月末）。月 0 は前年 12 月。</summary>
        Private Function fnc締日付(ByVal intYear As Integer, ByVal intMonth As Integer) As Date
            Dim dtmMonth As Date = New Date(intYear, 1, 1).AddMonths(intMonth - 1)
            Dim intDays As Integer = Date.DaysInMonth(dtmMonth.Year, dtmMonth.Month)
            If mint締日 > 0 And mint締日 < intDays Then intDays = mint締日
            Return New Date(dtmMonth.Year, dtmMonth.Month, intDays)
        End Function

        ''' <summary>日付（yyyymmdd）を含む年月度（yyyymm）。締日を過ぎた日は翌月度。</summary>
        Private Function fnc年月度(ByVal intDate As Integer) As Integer
            Dim dtmDate As New Date(intDate \ 10000, intDate \ 100 Mod 100, intDate Mod 100)
            If dtmDate > fnc締日付(dtmDate.Year, dtmDate.Month) Then dtmDate = dtmDate.AddMonths(1)
            Return dtmDate.Year * 100 + dtmDate.Month
        End Function

        Private Function fnc日付値(ByVal dtmDate As Date) As Integer
            Return dtmDate.Year * 10000 + dtmDate.Month * 100 + dtmDate.Day
        End Function
    End Class
End Namespace
