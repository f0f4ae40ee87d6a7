Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a form as a user does: mouse presses on its buttons and keys reaching TextBox2 raise the
''' controls' own events.
''' </summary>
Module Ui
    ''' <summary>
    ''' Returns the shown form; callers dispose it with Using.
    ''' </summary>
    Function Start() As Form1
        Dim frm As New Form1
        frm.Show()
        Return frm
    End Function

    Function Find(ByVal frm As Form, ByVal name As String) As Control
        ' Searches nested containers too and takes the first match. A name with no match fails
        ' with an index error.
        Return frm.Controls.Find(name, True)(0)
    End Function

    Sub Click(ByVal frm As Form, ByVal ParamArray names() As String)
        For Each name As String In names
            ' Each press is a left-button MouseDown at (5, 5) inside the control. Raising
            ' OnMouseDown does not raise Click, so only mouse-down handlers run.
            Raise(Find(frm, name), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Next
    End Sub

    Sub Press(ByVal frm As Form, ByVal ParamArray keys() As Keys)
        For Each key As Keys In keys
            ' Every key goes to TextBox2, whichever control has focus.
            Raise(Find(frm, "TextBox2"), "OnKeyDown", New KeyEventArgs(key))
        Next
    End Sub

    Sub Raise(ByVal ctl As Control, ByVal name As String, ByVal e As EventArgs)
        ' Looks up the protected On… method by name on the Control base and invokes it on the
        ' control; the call still dispatches to any override. A misspelled name makes GetMethod
        ' return Nothing, and the call then fails.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {e})
    End Sub

    Function Shown(ByVal frm As Form) As String
        ' Spaces around the display text are trimmed, so tests compare only the value.
        Return Find(frm, "TextBox1").Text.Trim()
    End Function

    Function Indicator(ByVal frm As Form) As String
        Return Find(frm, "TextBox3").Text
    End Function

    Function Slots(ByVal frm As Form) As String()
        ' Each slot item is turned to text and trimmed the same way.
        Return CType(Find(frm, "ListBox1"), ListBox).Items.Cast(Of Object)().Select(Function(i) i.ToString().Trim()).ToArray()
    End Function

    Function MenuItem(ByVal frm As Form, ByVal index As Integer) As ToolStripItem
        ' Indexes the drop-down of the first top-level menu. The tests use 0 for the key list, 1
        ' for version and 2 for help.
        Return CType(frm.MainMenuStrip.Items(0), ToolStripMenuItem).DropDownItems(index)
    End Function

    ''' <summary>
    ''' Runs the action and closes the modal window it opens, returning that window.
    ''' </summary>
    Function Modal(ByVal action As Action) As Form
        Dim seen As Form = Nothing
        Dim timer As New Timer With {.Interval = 200}
        ' A Windows Forms timer ticks on the UI thread, so it still fires during the modal loop
        ' inside action. On a tick that finds a modal form among the open forms, it stops itself
        ' and closes that form, which lets action return.
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then seen = f
                                   Next
                                   If seen IsNot Nothing Then timer.Stop() : seen.Close()
                               End Sub
        timer.Start()
        action()
        ' If action opened no modal window, no tick found one, and seen is still Nothing.
        timer.Dispose()
        Return seen
    End Function
End Module
