''' <summary>
''' Resizes the form to wrap its picture box whenever that box changes size.
''' </summary>
Public Class frmHelp
    Private Sub PictureBox1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        Me.Height = PictureBox1.Height + 24
        Me.Width = PictureBox1.Width + 6
    End Sub
End Class
