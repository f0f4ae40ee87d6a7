Public Class CalculationTests
    <Fact>
    Sub MouseCalculation_WithHintShownBetween_KeepsEngine()
        Using frm = Start()
            Click(frm, "Button1", "Button2", "TASU_Button")
            Raise(Find(frm, "Button3"), "OnMouseHover", EventArgs.Empty)
            Assert.True(Find(frm, "Label6").Visible)
            Raise(Find(frm, "Button3"), "OnMouseLeave", EventArgs.Empty)
            Click(frm, "Button3", "EQUAL_Button")
            Assert.Equal("15.", Shown(frm))
            Assert.Equal(Color.Blue, Find(frm, "TextBox1").ForeColor)
        End Using
    End Sub
End Class
