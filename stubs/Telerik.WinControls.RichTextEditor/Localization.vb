' Stand-in for Telerik UI for WinForms RichTextEditor: the editor's localization provider.
Namespace Telerik.WinForms.RichTextEditor

    ''' <summary>Texts of the editor and its dialogs; CurrentProvider is the one the editor asks.</summary>
    Public Class RichTextBoxLocalizationProvider

        Private Shared _current As RichTextBoxLocalizationProvider

        Public Sub New()
        End Sub

        Public Shared Property CurrentProvider As RichTextBoxLocalizationProvider
            Get
                If _current Is Nothing Then _current = New RichTextBoxLocalizationProvider()
                Return _current
            End Get
            Set(value As RichTextBoxLocalizationProvider)
                _current = value
            End Set
        End Property

        ''' <summary>The built-in text of an id; this base knows none and answers the id itself.</summary>
        Public Overridable Function GetLocalizedString(id As String) As String
            Return id
        End Function

    End Class

End Namespace
