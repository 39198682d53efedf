Imports Xunit

''' <summary>
''' Each window opened from the main window's Help menu, as the program joins them.
''' </summary>
Public Class MainFormTests

    ' Starts the main window as the program does and clicks one of its menu items; once the
    ' dialog that the item opens has shown, runs whileShown on it if it is a T, and closes it.
    Private Shared Sub OpenFromMenu(Of T As Form)(ByVal item As Func(Of MainForm, ToolStripMenuItem), ByVal whileShown As Action(Of T))
        ' Runs on every idle tick. PerformClick does not return until the dialog closes, but the
        ' dialog's modal message loop still raises Idle, so this handler is how the test reaches
        ' the open dialog.
        Dim onIdle As EventHandler = Sub(sender, e)
                                         Dim shown = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                         If shown Is Nothing Then Return
                                         ' Unhooking as soon as a visible modal form is found
                                         ' makes sure later idle ticks neither run whileShown
                                         ' again nor close another window.
                                         RemoveHandler Application.Idle, onIdle
                                         ' A dialog of another type is still closed, so the test
                                         ' never hangs, but whileShown is skipped and the values
                                         ' it would set keep their defaults.
                                         If TypeOf shown Is T Then whileShown(shown)
                                         ' Closing ends ShowDialog, so PerformClick returns and
                                         ' the Using block disposes the main window.
                                         shown.Close()
                                     End Sub
        Using main As New MainForm
            main.Show()
            ' Hooked before the click, because the click blocks until the dialog is gone.
            AddHandler Application.Idle, onIdle
            item(main).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ScriptHowToOpensReadOnlyOnTheFirstExample()
        Dim readOnlyEditor As Boolean, text As String = Nothing
        OpenFromMenu(Of howtoFRM)(Function(main) main.ScriptHowToToolStripMenuItem,
                                  Sub(howto)
                                      readOnlyEditor = howto.TextEditorControl1.IsReadOnly
                                      text = howto.TextEditorControl1.Text
                                  End Sub)
        Assert.True(readOnlyEditor)
        Assert.StartsWith("This is an example of how you can write action scripts in your captions.", text)
    End Sub

    <Fact>
    Public Sub ScriptHowToColoursKeywordsAndStringsByTheVBPropertiesDefinition()
        Dim keyword, text As Drawing.Color
        OpenFromMenu(Of howtoFRM)(Function(main) main.ScriptHowToToolStripMenuItem,
                                  Sub(howto)
                                      Dim editor = howto.TextEditorControl1
                                      ' Length 3 covers just the word Dim, which the test expects
                                      ' to be coloured as a keyword.
                                      editor.Select(editor.Text.IndexOf("Dim once"), 3)
                                      keyword = editor.SelectionColor
                                      ' 13 is the length of Two clicks! with its two quote marks:
                                      ' 11 characters plus 2.
                                      editor.Select(editor.Text.IndexOf("""Two clicks!"""), 13)
                                      text = editor.SelectionColor
                                  End Sub)
        ' Colours are compared by ToArgb because Color equality also compares names, and
        ' SelectionColor gives an unnamed colour.
        Assert.Equal(Drawing.Color.Blue.ToArgb(), keyword.ToArgb())
        Assert.Equal(Drawing.Color.Maroon.ToArgb(), text.ToArgb())
    End Sub

    <Fact>
    Public Sub CopyToClipboardCopiesTheSecondExampleAndLeavesTheEditorAsItIs()
        Dim copied As String = Nothing, shown As String = Nothing
        OpenFromMenu(Of howtoFRM)(Function(main) main.ScriptHowToToolStripMenuItem,
                                  Sub(howto)
                                      ' Seeding the clipboard means that a copy which did nothing
                                      ' fails the StartsWith check instead of passing on older
                                      ' contents.
                                      Clipboard.SetText("before")
                                      howto.Button2.PerformClick()
                                      copied = Clipboard.GetText()
                                      shown = howto.TextEditorControl1.Text
                                  End Sub)
        Assert.StartsWith("Dim t1 As Integer", copied)
        Assert.StartsWith("This is an example", shown)
    End Sub

    <Fact>
    Public Sub HelpShowsThePictureInAWindowThatFollowsIt()
        Dim help As frmHelp = Nothing
        OpenFromMenu(Of frmHelp)(Function(main) main.HelpToolStripMenuItem1, Sub(shown) help = shown)
        Assert.NotNull(help.PictureBox1.Image)
        ' The window is expected to be 6 wider and 24 taller than the picture box, so a 200 by 100
        ' box gives a 206 by 124 window.
        Assert.Equal(help.PictureBox1.Width + 6, help.Width)
        Assert.Equal(help.PictureBox1.Height + 24, help.Height)
    End Sub

End Class
