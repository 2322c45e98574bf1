' Rules of Module VK that pick the violation flag of a tuning form by act and point.
Public Class ViolationRulesTests

    ' Late-bound like the tuning forms the program passes in.
    Public Class FlagsForm
        Public Property FLAG_181_2_1 As Boolean
        Public Property FLAG_79_2 As Boolean
    End Class

    <Fact>
    Public Sub IsSelectViolation_ReadsTheFlagOfTheTrimmedUpperCasedPoint()
        Dim form As New FlagsForm With {.FLAG_181_2_1 = True, .FLAG_79_2 = False}
        Assert.True(ELSANOR.VK.IsSelectViolation(" 181-и ", " пункт 2.1 ", form))
        Assert.False(ELSANOR.VK.IsSelectViolation("79", "пункт 2", form))
    End Sub

End Class
