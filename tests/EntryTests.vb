''' <summary>
''' Checks digit entry on Form1. Buttons, top-row keys and keypad keys all feed one display. The
''' display groups thousands with commas and caps entry at twelve digits. It also keeps a
''' decimal-point mode that backspace and sign change must respect.
''' </summary>
Public Class EntryTests
    <Fact>
    Sub Digits_ByButtonsAndKeys_GroupedWithCommas()
        Using frm = Start()
            ' All three input paths must produce the same grouped text for 1234567890.
            Click(frm, "Button1", "Button2", "Button3", "Button4", "Button5", "Button6", "Button7", "Button8", "Button9", "Button0")
            Assert.Equal("1,234,567,890.", Shown(frm))
            Press(frm, Keys.Escape, Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9, Keys.D0)
            Assert.Equal("1,234,567,890.", Shown(frm))
            Press(frm, Keys.Escape, Keys.NumPad1, Keys.NumPad2, Keys.NumPad3, Keys.NumPad4, Keys.NumPad5, Keys.NumPad6, Keys.NumPad7, Keys.NumPad8, Keys.NumPad9, Keys.NumPad0)
            Assert.Equal("1,234,567,890.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub Digits_LeadingZeroStaysZero_AndTwelveDigitsAtMostEvenWhenNegative()
        Using frm = Start()
            ' Repeated leading zeros collapse into one.
            Press(frm, Keys.D0, Keys.D0)
            Assert.Equal("0.", Shown(frm))
            ' Eleven digits, a sign change, then 2 and 3: only the 2 fits within twelve digits,
            ' and the minus sign does not count toward the limit.
            Press(frm, Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9, Keys.D0, Keys.D1, Keys.Insert, Keys.D2, Keys.D3)
            Assert.Equal("-123,456,789,012.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub DecimalPoint_ByButtonAndKeypad()
        Using frm = Start()
            Press(frm, Keys.D1)
            ' A whole number already shows its point, so entering the point changes the text only
            ' once the next digit arrives.
            Click(frm, "TEN_Button")
            Assert.Equal("1.", Shown(frm))
            Press(frm, Keys.D5)
            Assert.Equal("1.5", Shown(frm))
            ' A zero straight after the point is kept as a decimal place, giving 2.05.
            Press(frm, Keys.Escape, Keys.D2, Keys.Decimal, Keys.D0, Keys.D5)
            Assert.Equal("2.05", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub Backspace_OnIntegerDecimalsAndSingleDigit()
        Using frm = Start()
            Press(frm, Keys.D1, Keys.D2, Keys.D3)
            Click(frm, "BACK_Button")
            Assert.Equal("12.", Shown(frm))
            Press(frm, Keys.Decimal, Keys.D3, Keys.D4, Keys.Back)
            Assert.Equal("12.3", Shown(frm))
            ' From 12.3 the first Back removes the 3. The display still reads 12. after the second
            ' Back, and only a third reaches the integer digits.
            Press(frm, Keys.Back, Keys.Back)
            Assert.Equal("12.", Shown(frm))
            Press(frm, Keys.Back)
            Assert.Equal("1.", Shown(frm))
            ' Removing the only digit of -5 leaves 0., not a negative zero.
            Press(frm, Keys.Escape, Keys.D5, Keys.Insert, Keys.Back)
            Assert.Equal("0.", Shown(frm))
            ' After an operator the left operand can no longer be edited.
            Press(frm, Keys.D4, Keys.D2, Keys.Add, Keys.Back)
            Assert.Equal("42.", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub SignChange_ByButtonAndInsert_KeepsDecimalEntry()
        Using frm = Start()
            Press(frm, Keys.D1, Keys.Decimal)
            ' Changing the sign after the point keeps decimal entry, so the next 5 gives -1.5.
            Click(frm, "SIGN_Button")
            Press(frm, Keys.D5)
            Assert.Equal("-1.5", Shown(frm))
            Press(frm, Keys.Insert)
            Assert.Equal("1.5", Shown(frm))
        End Using
    End Sub
End Class
