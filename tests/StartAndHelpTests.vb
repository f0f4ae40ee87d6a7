''' <summary>
''' Checks Form1's start state and its first menu. Item 0 opens the key list, item 1 the version
''' dialog and item 2 the help file. A warning appears when the help file is absent.
''' </summary>
Public Class StartAndHelpTests
    <Fact>
    Sub Start_ShowsProductTitleIconPictureAndZero()
        Using frm = Start()
            Assert.Equal("MemoCalc", frm.Text)
            ' The window icon is compared with the executable's by size only.
            Assert.Equal(New ExecutableInfo().Icon.Size, frm.Icon.Size)
            Assert.NotNull(CType(Find(frm, "PictureBox1"), PictureBox).Image)
            Assert.Equal("0.", Shown(frm))
            Assert.Equal({"0.", "0."}, Slots(frm))
            ' At start the first memory slot is selected.
            Assert.Equal(0, CType(Find(frm, "ListBox1"), ListBox).SelectedIndex)
        End Using
    End Sub

    <Fact>
    Sub VersionMenu_OpensModalDialogWithExecutableInfo()
        Using frm = Start()
            Dim info As New ExecutableInfo
            ' Modal closes the dialog and returns it, so its labels can still be read afterwards.
            Dim dlg = Modal(Sub() MenuItem(frm, 1).PerformClick())
            Assert.IsType(Of Form2)(dlg)
            Assert.Equal("MemoCalc", Find(dlg, "Label1").Text)
            Assert.Equal("バージョン " & info.FileVersion, Find(dlg, "Label2").Text)
            Assert.Equal(info.Copyright, Find(dlg, "Label3").Text)
            Assert.Equal(info.Comments, Find(dlg, "Label4").Text)
            ' Comments must not be empty, or the label check above would pass trivially.
            Assert.NotEmpty(info.Comments)
            Assert.NotNull(CType(Find(dlg, "PictureBox1"), PictureBox).Image)
        End Using
    End Sub

    <Fact>
    Sub KeyboardMenu_OpensModelessKeyList()
        Using frm = Start()
            MenuItem(frm, 0).PerformClick()
            ' The key list is not modal, so it is found among the open forms instead of through
            ' Modal, and it is closed by hand at the end.
            Dim list = Application.OpenForms.OfType(Of Form3)().Single()
            Assert.True(list.Visible)
            Assert.False(list.Modal)
            Assert.Contains("CTRL+9：選択されているメモリー内容をモニターに表示します (MR)", CType(Find(list, "ListBox1"), ListBox).Items.Cast(Of String)())
            list.Close()
        End Using
    End Sub

    <Fact>
    Sub HelpMenu_HandsHelpChmToViewer()
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Dim record = IO.Path.Combine(IO.Path.GetTempPath(), "memocalc-viewer.txt")
        Dim viewer = IO.Path.Combine(IO.Path.GetTempPath(), "memocalc-viewer.sh")
        ' Any record left from an earlier run is deleted first, so only this run's viewer call can
        ' end the wait.
        IO.File.Delete(record)
        ' The viewer script writes its first argument to the record file.
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > " & record & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        ' The variable is set before the form is created; the test expects menu item 2 to start
        ' this script with the help file's path.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Using frm = Start()
            ' Opening help shows no modal window, so Modal returns Nothing.
            Assert.Null(Modal(Sub() MenuItem(frm, 2).PerformClick()))
            Dim waited = 0
            ' The viewer runs as a separate process, so the test polls every 100 ms for a little
            ' over five seconds at most.
            Do Until IO.File.Exists(record) OrElse waited > 5000
                Threading.Thread.Sleep(100) : waited += 100
            Loop
            Assert.Equal(IO.Path.Combine(dir, "Help.chm"), IO.File.ReadAllText(record).Trim())
        End Using
    End Sub

    <Fact>
    Sub HelpMenu_WithoutHelpChm_Warns()
        Dim chm = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.chm")
        ' Help.chm is moved aside and restored in Finally, so later tests still find it even if
        ' the assertion fails.
        IO.File.Move(chm, chm & ".away")
        Try
            Using frm = Start()
                Assert.Equal("警告", Modal(Sub() MenuItem(frm, 2).PerformClick()).Text)
            End Using
        Finally
            IO.File.Move(chm & ".away", chm)
        End Try
    End Sub
End Class
