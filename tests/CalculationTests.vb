''' <summary>
''' Drives a whole Form1 through the Ui helpers. TextBox1 holds the shown value, with a trailing
''' point on whole numbers. TextBox3 marks the pending operator in one of six full-width slots. Each
''' operator press first applies the pending one, so a chain is worked strictly left to right.
''' </summary>
Public Class CalculationTests
    <Fact>
    Sub MouseCalculation_WithHintShownBetween_KeepsEngine()
        Using frm = Start()
            Click(frm, "Button1", "Button2", "TASU_Button")
            ' Hovering over another button between operands shows the hint but must leave the
            ' stored 12 and the pending plus alone, so 12 + 3 still gives 15.
            Raise(Find(frm, "Button3"), "OnMouseHover", EventArgs.Empty)
            Assert.True(Find(frm, "Label6").Visible)
            Raise(Find(frm, "Button3"), "OnMouseLeave", EventArgs.Empty)
            Click(frm, "Button3", "EQUAL_Button")
            Assert.Equal("15.", Shown(frm))
            ' Non-negative results are shown in blue.
            Assert.Equal(Color.Blue, Find(frm, "TextBox1").ForeColor)
        End Using
    End Sub

    <Fact>
    Sub Operators_ByButtonsAndKeypad_ChainWithIndicator()
        Using frm = Start()
            ' 2 + 3 followed by plus shows 5. The next steps continue the same chain: 5 + 4 = 9, 9
            ' × 2 = 18, 18 ÷ 3 = 6.
            Click(frm, "Button2", "TASU_Button", "Button3", "TASU_Button")
            Assert.Equal("5.", Shown(frm))
            Assert.Equal("＋　　　　　", Indicator(frm))
            Click(frm, "Button4", "KAKERU_Button")
            Assert.Equal("9.", Shown(frm))
            Assert.Equal("　　×　　　", Indicator(frm))
            ' Because the chain runs left to right, 2 + 3 + 4 × 2 gives 18 here, not 13.
            Click(frm, "Button2", "WARU_Button")
            Assert.Equal("18.", Shown(frm))
            Assert.Equal("　　　÷　　", Indicator(frm))
            Click(frm, "Button3", "HIKU_Button")
            Assert.Equal("6.", Shown(frm))
            Assert.Equal("　－　　　　", Indicator(frm))
            ' Escape starts over. 8 ÷ 2 × 3 − 1 is applied step by step and reaches 11 when the
            ' final plus is pressed.
            Press(frm, Keys.Escape, Keys.D8, Keys.Divide, Keys.D2, Keys.Multiply, Keys.D3, Keys.Subtract, Keys.D1, Keys.Add)
            Assert.Equal("11.", Shown(frm))
            ' A zero right operand is fine for multiplication: 5 × 0 = 0, then 0 + 3 = 3 on Enter.
            Press(frm, Keys.Escape, Keys.D5, Keys.Multiply, Keys.D0, Keys.Add, Keys.D3, Keys.Enter)
            Assert.Equal("3.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub SecondOperator_OnlySwapsTheFirst()
        Using frm = Start()
            ' A second operator pressed straight after the first replaces it, so 3 is subtracted
            ' from 2, giving -1.
            Press(frm, Keys.D2, Keys.Add, Keys.Subtract)
            Assert.Equal("　－　　　　", Indicator(frm))
            Press(frm, Keys.D3, Keys.Enter)
            Assert.Equal("-1.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub Equals_NegativeInRed_AndEqualsAgainDoesNothing()
        Using frm = Start()
            ' 2 − 5 = -3 is shown in red, and Enter clears the indicator.
            Press(frm, Keys.D2, Keys.Subtract, Keys.D5, Keys.Enter)
            Assert.Equal("-3.", Shown(frm))
            Assert.Equal(Color.Red, Find(frm, "TextBox1").ForeColor)
            Assert.Equal("", Indicator(frm))
            ' With no operator pending, equals pressed again does not repeat the last step.
            Click(frm, "EQUAL_Button")
            Assert.Equal("-3.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub DivideByZero_ShowsErrorAndLocksUntilClear()
        Using frm = Start()
            Press(frm, Keys.D7, Keys.Divide, Keys.D0, Keys.Enter)
            Assert.Equal("0割エラー", Shown(frm))
            ' While the error shows, digits are ignored; only Escape unlocks entry.
            Press(frm, Keys.D4)
            Assert.Equal("0割エラー", Shown(frm))
            Press(frm, Keys.Escape, Keys.D4)
            Assert.Equal("4.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub Overflow_PastTwelveIntegerDigits_LocksUntilClearEntry()
        Using frm = Start()
            Press(frm, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9)
            ' Twelve nines times 10 needs thirteen integer digits, so the second multiply reports
            ' overflow.
            Press(frm, Keys.Multiply, Keys.D1, Keys.D0, Keys.Multiply)
            Assert.Equal("ｵｰﾊﾞｰﾌﾛｰ", Shown(frm))
            ' Digits and Enter are ignored while the overflow shows; Home clears it and entry
            ' resumes.
            Press(frm, Keys.D5, Keys.Enter)
            Assert.Equal("ｵｰﾊﾞｰﾌﾛｰ", Shown(frm))
            Press(frm, Keys.Home, Keys.D5)
            Assert.Equal("5.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub ClearEntry_KeepsPendingOperator_WhileClearAllDropsIt()
        Using frm = Start()
            Press(frm, Keys.D2, Keys.Add, Keys.D3)
            ' CE clears only the entry and keeps 2 with the pending plus, so 2 + 4 = 6.
            Click(frm, "CE_Button")
            Assert.Equal("0.", Shown(frm))
            Assert.Equal("＋　　　　　", Indicator(frm))
            Press(frm, Keys.D4, Keys.Enter)
            Assert.Equal("6.", Shown(frm))
            Press(frm, Keys.D2, Keys.Add, Keys.D3)
            ' C clears everything, so the following 4 and Enter just show 4.
            Click(frm, "C_Button")
            Assert.Equal("0.", Shown(frm))
            Assert.Equal("", Indicator(frm))
            Press(frm, Keys.D4, Keys.Enter)
            Assert.Equal("4.", Shown(frm))
            ' Delete and the C key also clear the display to zero.
            Press(frm, Keys.Delete)
            Assert.Equal("0.", Shown(frm))
            Press(frm, Keys.D4, Keys.C)
            Assert.Equal("0.", Shown(frm))
        End Using
    End Sub
End Class
