Imports Telerik.WinControls.UI.Localization

Namespace GermanLocalizations
    ''' <summary>
    ''' The PDF viewer's provider of the German set. The viewer and its navigator show the document
    ''' and page numbers only, so there is no text to translate yet; every id keeps the viewer's
    ''' own wording from the base.
    ''' </summary>
    Public Class GermanLocalizationProvider
        Inherits PdfViewerLocalizationProvider
    End Class
End Namespace
