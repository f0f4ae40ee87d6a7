''' <summary>
''' Exercises CalcEngine directly, with no form. Operands go in as strings through Sahen and Uhen
''' and the operator through Enzan. Keisan then either writes a decimal to Hyoji or sets Err with a
''' message in ErrHyoji. Keka_Check and AddHyoji are checked on their own.
''' </summary>
Public Class CalcEngineTests
    <Theory>
    <InlineData("+", "7", "2", "9")>
    <InlineData("-", "2", "7", "-5")>
    <InlineData("*", "1.5", "4", "6")>
    <InlineData("/", "1", "3", "0.33333333333")>
    Sub Keisan_AppliesEachOperator(ByVal op As String, ByVal left As String, ByVal right As String, ByVal expected As String)
        ' One third comes back as 0.33333333333, which is twelve digits counting the leading zero.
        Dim engine As New CalcEngine With {.Sahen = left, .Uhen = right, .Enzan = op}
        engine.Keisan()
        Assert.Equal(Decimal.Parse(expected), engine.Hyoji)
        Assert.False(engine.Err)
    End Sub

    <Theory>
    <InlineData("/", "5", "0", "0割エラー")>
    <InlineData("*", "999999999999", "10", "ｵｰﾊﾞｰﾌﾛｰ")>
    Sub Keisan_ErrorLeavesDisplay(ByVal op As String, ByVal left As String, ByVal right As String, ByVal message As String)
        ' Hyoji starts at 8, so the test can see that a failing Keisan leaves the display alone.
        ' 999999999999 times 10 needs thirteen integer digits.
        Dim engine As New CalcEngine With {.Sahen = left, .Uhen = right, .Enzan = op, .Hyoji = 8}
        engine.Keisan()
        Assert.True(engine.Err)
        Assert.Equal(message, engine.ErrHyoji)
        Assert.Equal(8D, engine.Hyoji)
    End Sub

    <Fact>
    Sub Keisan_EmptyOperatorChangesNothing()
        ' Enzan stays unset, so Keisan has no operator to apply.
        Dim engine As New CalcEngine With {.Sahen = "2", .Uhen = "3", .Hyoji = 8}
        engine.Keisan()
        Assert.Equal(8D, engine.Hyoji)
        Assert.False(engine.Err)
    End Sub

    <Theory>
    <InlineData("2.9999999999999", "2.999999999990")>
    <InlineData("-2.9999999999999", "-2.999999999990")>
    Sub KekaCheck_CutsTowardZeroAtTwelveDigits(ByVal value As String, ByVal expected As String)
        Dim err As Boolean
        Dim text As String = ""
        ' The call fills err and text. 2.9999999999999 keeps 2.99999999999 rather than rounding up
        ' to 3, and the negative case likewise stays above -3.
        Call New CalcEngine().Keka_Check(Decimal.Parse(value), err, text)
        Assert.False(err)
        Assert.Equal(expected, text)
    End Sub

    <Fact>
    Sub AddHyoji_GrowsNegativeDisplay_AndFillsDecimalPlaces()
        Dim engine As New CalcEngine With {.Hyoji = -3}
        ' A digit appended to -3 goes away from zero, giving -34 and not -3×10+4 = -26.
        engine.AddHyoji = "4"
        Assert.Equal(-34D, engine.Hyoji)
        engine.Syosu = True
        engine.AddHyoji = "5"
        Assert.Equal(-34.5D, engine.Hyoji)
        ' Replacing Hyoji does not reset the decimal position. One decimal digit was already
        ' entered, so the next 5 goes to hundredths and Omomi reads 100.
        engine.Hyoji = 1.2D
        engine.AddHyoji = "5"
        Assert.Equal(1.25D, engine.Hyoji)
        Assert.Equal(100D, engine.Omomi)
    End Sub
End Class
