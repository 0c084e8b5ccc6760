' Stand-in for Telerik UI for WinForms (not served by any registry): the localization model.
' A provider answers a string id with a text; CurrentProvider is the one a control asks.
Namespace Telerik.WinControls.Localization

    ''' <summary>Base of every localization provider: built-in English texts, overridable per id.</summary>
    Public MustInherit Class LocalizationProvider(Of T As {LocalizationProvider(Of T), New})

        Private Shared _current As T

        ''' <summary>The provider the controls ask; a new default provider until one is set.</summary>
        Public Shared Property CurrentProvider As T
            Get
                If _current Is Nothing Then _current = New T()
                Return _current
            End Get
            Set(value As T)
                _current = value
                RaiseEvent CurrentProviderChanged(Nothing, EventArgs.Empty)
            End Set
        End Property

        Public Shared Event CurrentProviderChanged As EventHandler

        ''' <summary>The built-in text of an id; this base knows none and answers the id itself.</summary>
        Public Overridable Function GetLocalizedString(id As String) As String
            Return id
        End Function
    End Class

End Namespace
