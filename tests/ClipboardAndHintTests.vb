''' <summary>
''' Checks copying and pasting the display through buttons and Ctrl+C/Ctrl+V. Also checks the hover
''' hint label.
''' </summary>
Public Class ClipboardAndHintTests
    <Fact>
    Sub Copy_ThenPaste_ByButtonsAndKeys()
        Using frm = Start()
            Press(frm, Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.Decimal, Keys.D5)
            Click(frm, "btn_Copy")
            ' The copied text keeps the display's comma grouping, and pasting accepts that grouped
            ' form back.
            Assert.Equal("1,234.5", Clipboard.GetText())
            Press(frm, Keys.Escape, Keys.Control Or Keys.V)
            Assert.Equal("1,234.5", Shown(frm))
            Clipboard.SetText("-0.25")
            Click(frm, "btn_Paste")
            Assert.Equal("-0.25", Shown(frm))
            ' A whole number is copied with its trailing point, as shown.
            Press(frm, Keys.Escape, Keys.D7, Keys.Control Or Keys.C)
            Assert.Equal("7.", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Sub Paste_NonNumberWarnsAndKeepsDisplay_TooLongOverflows()
        Using frm = Start()
            Press(frm, Keys.D7)
            Clipboard.SetText("abc")
            ' Pasting text that is not a number raises a modal warning, which Modal closes, and
            ' the display keeps 7.
            Assert.Equal("警告メッセージ", Modal(Sub() Click(frm, "btn_Paste")).Text)
            Assert.Equal("7.", Shown(frm))
            Clipboard.SetText("1234567890123")
            ' Thirteen pasted digits show as overflow once the next digit is pressed.
            Press(frm, Keys.Control Or Keys.V, Keys.D1)
            Assert.Equal("ｵｰﾊﾞｰﾌﾛｰ", Shown(frm))
        End Using
    End Sub

    <Fact>
    Sub Hover_ShowsHintFromTag_LeaveHidesIt()
        Using frm = Start()
            Dim hint = Find(frm, "Label6")
            Raise(Find(frm, "BACK_Button"), "OnMouseHover", EventArgs.Empty)
            Assert.True(hint.Visible)
            ' The two-line hint text comes from the hovered button.
            Assert.Equal("直前の入力を１桁取り消します" & vbCrLf & "BACK SPACEキー", hint.Text)
            Raise(Find(frm, "BACK_Button"), "OnMouseLeave", EventArgs.Empty)
            Assert.False(hint.Visible)
        End Using
    End Sub
End Class
