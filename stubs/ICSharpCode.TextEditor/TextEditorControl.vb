' Stand-in for the ICSharpCode.TextEditor editor library, which no package registry here
' serves: only the members that howtoFRM and its designer call, on a WinForms RichTextBox.
Imports ICSharpCode.TextEditor.Document

''' <summary>
''' The editor control: a RichTextBox that shows and holds the text, coloured by its document's
''' highlighting strategy.
''' </summary>
Public Class TextEditorControl
    Inherits RichTextBox

    Public ReadOnly Document As New DefaultDocument

    Public Property ShowLineNumbers As Boolean

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            Document.HighlightingStrategy?.MarkTokens(Me)
        End Set
    End Property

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
    ''' Colours text by a syntax definition: its spans (strings, comments) and keyword lists,
    ''' each in its colour. A definition with none of them leaves the text plain.
    ''' </summary>
    Public Class DefaultHighlightingStrategy
        Friend ReadOnly Name As String
        ' One group a span or keyword list, spans first, and the colour of each group.
        Private ReadOnly rules As Regex
        Private ReadOnly colours As New List(Of Color)

        Friend Sub New(ByVal definition As XElement)
            Dim patterns As New List(Of String)
            Name = definition.@name
            For Each span In definition...<Span>
                ' A span with no End runs to the end of its line.
                patterns.Add(Regex.Escape(span.<Begin>.Value) & ".*?" & If(span.<End>.Any(), Regex.Escape(span.<End>.Value), "$"))
                colours.Add(ColorTranslator.FromHtml(span.@color))
            Next
            For Each keyWords In definition...<KeyWords>
                patterns.Add("\b(?:" & String.Join("|", From key In keyWords.<Key> Select Regex.Escape(key.@word)) & ")\b")
                colours.Add(ColorTranslator.FromHtml(keyWords.@color))
            Next
            Dim options = RegexOptions.Multiline Or If(definition...<RuleSet>.@ignorecase = "true", RegexOptions.IgnoreCase, RegexOptions.None)
            rules = New Regex("(" & String.Join(")|(", patterns) & ")", options)
        End Sub

        Friend Sub MarkTokens(ByVal box As RichTextBox)
            If colours.Count = 0 Then Return
            For Each token As Match In rules.Matches(box.Text)
                box.Select(token.Index, token.Length)
                box.SelectionColor = colours(Enumerable.Range(1, colours.Count).First(Function(group) token.Groups(group).Success) - 1)
            Next
            box.Select(0, 0)
        End Sub
    End Class

    Public Class HighlightingStrategyFactory
        ' The registered definition of that name, else a plain strategy.
        Public Shared Function CreateHighlightingStrategy(ByVal name As String) As DefaultHighlightingStrategy
            Dim strategy As DefaultHighlightingStrategy = Nothing
            If HighlightingManager.Manager.Strategies.TryGetValue(name, strategy) Then Return strategy
            Return New DefaultHighlightingStrategy(<SyntaxDefinition/>)
        End Function
    End Class

    ''' <summary>
    ''' Keeps the highlighting definitions by name.
    ''' </summary>
    Public Class HighlightingManager
        Public Shared ReadOnly Manager As New HighlightingManager
        Friend ReadOnly Strategies As New Dictionary(Of String, DefaultHighlightingStrategy)

        Public Sub AddSyntaxModeFileProvider(ByVal provider As FileSyntaxModeProvider)
            For Each strategy In provider.Strategies
                Strategies(strategy.Name) = strategy
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Reads the syntax definitions, .xshd files, of a folder.
    ''' </summary>
    Public Class FileSyntaxModeProvider
        Friend ReadOnly Strategies As New List(Of DefaultHighlightingStrategy)

        Public Sub New(ByVal folder As String)
            For Each file In IO.Directory.GetFiles(folder, "*.xshd")
                Strategies.Add(New DefaultHighlightingStrategy(XElement.Load(file)))
            Next
        End Sub
    End Class

End Namespace
