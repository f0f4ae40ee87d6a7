Public Class MemoryTests
    <Fact>
    Sub MemoryPlus_RightAfterStart_ThenRecall()
        Using frm = Start()
            Click(frm, "Button1", "Button2", "MTASU_Button", "Button5", "MR_Button")
            Assert.Equal("12.", Shown(frm))
            Assert.Equal("12.", CType(Find(frm, "ListBox1"), ListBox).Items(0).ToString().Trim())
        End Using
    End Sub
End Class
