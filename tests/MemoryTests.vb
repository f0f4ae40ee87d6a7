''' <summary>
''' Checks the two memory slots shown in ListBox1. PageUp adds the display to the selected slot and
''' PageDown subtracts it. Ctrl+9 recalls the slot, Ctrl+8 clears it and Ctrl+7 clears both. A slot
''' is chosen by clicking the list, by Up and Down, or by Ctrl+1 and Ctrl+2.
''' </summary>
Public Class MemoryTests
    <Fact>
    Sub MemoryPlus_RightAfterStart_ThenRecall()
        Using frm = Start()
            ' The first slot is selected from the start, so M+ stores 12 there, and MR replaces
            ' the newly typed 5 with it.
            Click(frm, "Button1", "Button2", "MTASU_Button", "Button5", "MR_Button")
            Assert.Equal("12.", Shown(frm))
            Assert.Equal("12.", Slots(frm)(0))
        End Using
    End Sub

    <Fact>
    Sub Slots_ChosenByListArrowsAndCtrlDigits_WithMinusClearAndClearAll()
        Using frm = Start()
            Dim list = CType(Find(frm, "ListBox1"), ListBox)
            Dim second = list.GetItemRectangle(1)
            Press(frm, Keys.D5, Keys.PageUp)
            ' A press inside the second item's rectangle selects slot 1 before 3 is subtracted
            ' into it.
            Raise(list, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, second.X + 5, second.Y + 5, 0))
            Press(frm, Keys.D3)
            Click(frm, "MHIKU_Button")
            Assert.Equal({"5.", "-3."}, Slots(frm))
            ' Up selects slot 0, where 5 − 2 = 3. Down selects slot 1, where -3 − 4 = -7.
            Press(frm, Keys.Up, Keys.D2, Keys.PageDown, Keys.Down, Keys.D4, Keys.PageDown)
            Assert.Equal({"3.", "-7."}, Slots(frm))
            Press(frm, Keys.Control Or Keys.D1, Keys.Control Or Keys.D9)
            Assert.Equal("3.", Shown(frm))
            Press(frm, Keys.Control Or Keys.D2, Keys.Control Or Keys.D9)
            Assert.Equal("-7.", Shown(frm))
            ' MC clears only the selected slot, here the second one chosen by Ctrl+2.
            Click(frm, "MC_Button")
            Assert.Equal({"3.", "0."}, Slots(frm))
            Press(frm, Keys.Control Or Keys.D1, Keys.Control Or Keys.D8)
            Assert.Equal({"0.", "0."}, Slots(frm))
            ' Both slots reach 6 before Ctrl+7 empties them, and the selection stays on slot 1.
            Press(frm, Keys.D6, Keys.PageUp, Keys.Down, Keys.PageUp)
            Press(frm, Keys.Control Or Keys.D7)
            Assert.Equal({"0.", "0."}, Slots(frm))
            Assert.Equal(1, list.SelectedIndex)
            Press(frm, Keys.D1, Keys.PageUp)
            Click(frm, "MAC")
            Assert.Equal({"0.", "0."}, Slots(frm))
            ' A slot clicked while an error shows is the one M+ adds to after the clear.
            Press(frm, Keys.Control Or Keys.D1, Keys.D7, Keys.Divide, Keys.D0, Keys.Enter)
            Raise(list, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, second.X + 5, second.Y + 5, 0))
            Press(frm, Keys.Escape, Keys.D5, Keys.PageUp)
            ' Slot 0, selected before the error, stays at zero.
            Assert.Equal({"0.", "5."}, Slots(frm))
        End Using
    End Sub

    <Fact>
    Sub MemoryOverflow_MarksSlotUntilMemoryClear()
        Using frm = Start()
            ' Twelve nines added twice give 1,999,999,999,998, one digit too many, so slot 0 shows
            ' the overflow marker instead of a value.
            Press(frm, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9, Keys.D9)
            Press(frm, Keys.PageUp, Keys.PageUp)
            Assert.Equal({"ｵｰﾊﾞｰﾌﾛｰ", "0."}, Slots(frm))
            ' Subtracting into a marked slot leaves it marked.
            Press(frm, Keys.Escape, Keys.D1, Keys.PageDown)
            Assert.Equal("ｵｰﾊﾞｰﾌﾛｰ", Slots(frm)(0))
            ' Recalling the marked slot puts the overflow on the display, which then ignores
            ' digits.
            Press(frm, Keys.Control Or Keys.D9)
            Assert.Equal("ｵｰﾊﾞｰﾌﾛｰ", Shown(frm))
            Press(frm, Keys.D2)
            Assert.Equal("ｵｰﾊﾞｰﾌﾛｰ", Shown(frm))
            ' After Escape and Ctrl+8, the slot takes values again.
            Press(frm, Keys.Escape, Keys.Control Or Keys.D8, Keys.D2, Keys.PageUp)
            Assert.Equal({"2.", "0."}, Slots(frm))
        End Using
    End Sub
End Class
