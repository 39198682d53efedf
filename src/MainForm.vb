Imports ICSharpCode.TextEditor.Document
''' <summary>
''' Main window of the program: it registers the editor's highlighting definitions when it loads,
''' and its Help menu opens the Script How To and Help windows.
''' </summary>
Public Class MainForm

    ' The program's own folder, where the help picture and the highlighting definitions are
    ' copied beside the exe.
    Private ReadOnly folder As String = IO.Path.GetDirectoryName(GetType(MainForm).Assembly.Location)

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers the highlighting definitions, such as "VB properties" for Script How To.
        HighlightingManager.Manager.AddSyntaxModeFileProvider(New FileSyntaxModeProvider(folder))
    End Sub

    Private Sub ScriptHowToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScriptHowToToolStripMenuItem.Click
        howtoFRM.ShowDialog(Me)
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        frmHelp.PictureBox1.Image = Image.FromFile(IO.Path.Combine(folder, "Help.png"))
        frmHelp.ShowDialog(Me)
    End Sub

End Class
