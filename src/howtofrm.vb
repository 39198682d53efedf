' Shows a read-only, syntax-highlighted sample caption action script and copies a second sample to
' the clipboard. On load the editor gets the "VB properties" highlighting and is locked, then
' Button1 is clicked from code so the first sample appears at once; Button2 sends its sample to
' the clipboard instead. Both samples are plain text here and are never run.
Imports ICSharpCode.TextEditor.Document
Public Class howtoFRM

    Private Sub howtoFRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before Button1 fills the editor, so the sample is colored by the "VB properties"
        ' definition from the moment it appears.
        TextEditorControl1.Document.HighlightingStrategy = HighlightingStrategyFactory.CreateHighlightingStrategy("VB properties")
        ' Locked so the sample is only viewed; its text is still supplied from code by
        ' Button1_Click.
        TextEditorControl1.IsReadOnly = True
        ' Reuses the Button1 handler so the first sample shows when the form opens, and the same
        ' button reloads it later.
        Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Replaces the editor text with the double-press sample. In it, the loop polls IsButtonPressed
    ''' for up to 1000 ms after t1; a press shows "Two clicks!" and sets once to 2, otherwise once
    ''' is still 0 and the single-click message sets it to 1, so SetNextSupplementCaption gets 2 or
    ''' 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each statement is followed by two line breaks, which leaves a blank line between sample
        ' lines; leading spaces show nesting inside the While and If blocks.
        TextEditorControl1.Text = "This is an example of how you can write action scripts in your captions." & _
                                  vbNewLine & vbNewLine & _
                                  "If the caption is pressed twice within a second, " & _
                                  "then two different messages will be shown, one after each " & _
                                  "press. Otherwise we will show that it was the first press " & _
                                  "(if the user hasn't pressed twice)." & _
                                  vbNewLine & vbNewLine & _
                                  "Dim once As Integer = 0" & _
                                  vbNewLine & vbNewLine & _
                                  "Dim t1 As Integer = System.Environment.TickCount()" & _
                                  vbNewLine & vbNewLine & _
                                  "While (System.Environment.TickCount() - t1) < 1000" & _
                                  vbNewLine & vbNewLine & _
                                  " If IsButtonPressed() Then" & _
                                  vbNewLine & vbNewLine & _
                                  "  ShowMessage( ""Two clicks!"" )" & _
                                  vbNewLine & vbNewLine & _
                                  "  once = 2" & _
                                  vbNewLine & vbNewLine & _
                                  "  Exit While" & _
                                  vbNewLine & vbNewLine & _
                                  " End If" & _
                                  vbNewLine & vbNewLine & _
                                  "End While" & _
                                  vbNewLine & vbNewLine & _
                                  "If once = 0 Then" & _
                                  vbNewLine & vbNewLine & _
                                  " ShowMessage( ""Just one click!"" )" & _
                                  vbNewLine & vbNewLine & _
                                  " once = 1" & _
                                  vbNewLine & vbNewLine & _
                                  "End If" & _
                                  vbNewLine & vbNewLine & _
                                  "SetNextSupplementCaption( ""this"" , once )"


        ' Repaints the editor so the new text and its highlighting show at once.
        TextEditorControl1.Refresh()

    End Sub

    ''' <summary>
    ''' Copies to the clipboard a second example whose time limit comes from getValue(1) and whose
    ''' press type comes from getValue(2).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Doubled quotes inside the literal become single quotes in the copied script. Exit While
        ' sits in the Case 2 branch, so only result 2 ends the loop early; results 3 and 5 show
        ' their message and keep polling until the getValue(1) limit passes.
        Clipboard.SetText("Dim t1 As Integer = System.Environment.TickCount()" & _
                                   vbNewLine & vbNewLine & _
                                   "While (System.Environment.TickCount() - t1) < getValue(1)" & vbNewLine & vbNewLine & _
                                   " Dim t_result as Integer = getValue(2)" & vbNewLine & vbNewLine & _
                                   " Select Case t_result" & vbNewLine & vbNewLine & _
                                   " Case 3 ' IsButtonPressed() " & vbNewLine & vbNewLine & _
                                   "  ShowMessage( getString(1) & "" "" & getString(2) )" & vbNewLine & vbNewLine & _
                                   "  setValue(3, 2)" & vbNewLine & vbNewLine & _
                                   " Case 5 ' IsButtonPressedAndHeld() " & vbNewLine & vbNewLine & _
                                   "  ShowMessage( getString(1) & "" "" & getString(3) )" & vbNewLine & vbNewLine & _
                                   "  setValue(3, 2)" & vbNewLine & vbNewLine & _
                                   " Case 2 ' IsButtonJustPressed()   " & vbNewLine & vbNewLine & _
                                   "  ShowMessage( getString(1) & "" "" & getString(4) )" & vbNewLine & vbNewLine & _
                                   "  setValue(3, 2)" & vbNewLine & vbNewLine & _
                                   " Exit While" & vbNewLine & vbNewLine & _
                                   " End Select" & vbNewLine & vbNewLine & _
                                   "End While ")
    End Sub

End Class
