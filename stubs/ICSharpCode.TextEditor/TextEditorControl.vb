' Stand-in for the ICSharpCode.TextEditor editor library, which no package registry here
' serves: only the members that howtoFRM and its designer call, on a WinForms RichTextBox.
Imports ICSharpCode.TextEditor.Document

''' <summary>
''' The editor control: a RichTextBox that shows and holds the text.
''' </summary>
Public Class TextEditorControl
    Inherits RichTextBox

    Public ReadOnly Document As New DefaultDocument

    Public Property ShowLineNumbers As Boolean

    Public Property IsReadOnly As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value
        End Set
    End Property
End Class

Namespace Document

    ''' <summary>
    ''' The editor's document, holding the strategy its text is highlighted by.
    ''' </summary>
    Public Class DefaultDocument
        Public HighlightingStrategy As DefaultHighlightingStrategy
    End Class

    ''' <summary>
    ''' A plain highlighting strategy, which leaves the text uncoloured.
    ''' </summary>
    Public Class DefaultHighlightingStrategy
    End Class

    Public Class HighlightingStrategyFactory
        Public Shared Function CreateHighlightingStrategy(ByVal name As String) As DefaultHighlightingStrategy
            Return New DefaultHighlightingStrategy
        End Function
    End Class

End Namespace
