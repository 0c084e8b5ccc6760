Imports Telerik.ReportViewer.WinForms

Namespace GermanLocalizations
''' <summary>
''' ReportViewer localization helper for WinForms applications.
''' Provides ReportViewer UI translations to German.
''' </summary>
''' <remarks>
''' This helper provides German translations.
''' </remarks>
Public NotInheritable Class GermanReportViewerLocalization

    ''' <summary>
    ''' Localizes a ReportViewer instance to German.
    ''' </summary>
    ''' <param name="viewer">ReportViewer instance to localize.</param>
    ''' <exception cref="ArgumentNullException">Thrown when viewer is null.</exception>
    Public Shared Sub Apply(viewer As ReportViewer)
        ' Checked before any resource is touched. Only the strings assigned below change, and
        ' every other viewer text keeps its default.
        If viewer Is Nothing Then Throw New ArgumentNullException(NameOf(viewer))

        ' ReportViewer uses resources for localization
        Dim resources = viewer.Resources

        ' Toolbar tooltips
        resources.CurrentPageToolTip = "Aktuelle Seite"
        ' Each assignment replaces one built-in viewer string. Since these are typed properties, a
        ' misspelled name fails at compile time rather than at runtime.
        resources.ExportToolTip = "Speichern / Exportieren"
        resources.FirstPageToolTip = "Erste Seite"
        resources.LastPageToolTip = "Letzte Seite"
        resources.NextPageToolTip = "Nächste Seite"
        resources.PreviousPageToolTip = "Vorherige Seite"
        resources.PageSetupToolTip = "Seite einrichten"
        resources.ParametersToolTip = "Berichtsparameter"
        resources.DocumentMapToolTip = "Dokumentübersicht"
        resources.PrintToolTip = "Drucken"
        resources.RefreshToolTip = "Aktualisieren"
        resources.BackToolTip = "Zurück"
        resources.ForwardToolTip = "Vorwärts"
        resources.StopToolTip = "Abbrechen"
        resources.TotalPagesToolTip = "Gesamtanzahl Seiten"
        ' The spaces belong to the value. Without them the label would run into the page numbers
        ' beside it.
        resources.LabelOf = " von "
        resources.PrintPreviewToolTip = "Druckvorschau"

        ' Zoom dropdown items
        resources.ZoomToolTip = "Vergrößerung"
        resources.ZoomToPageWidth = "Seitenbreite"
        resources.ZoomToWholePage = "Ganze Seite"

        ' Search toolbar
        resources.SearchToolTip = "Suchen"
        resources.SearchMatchCaseToolTip = "Groß-/Kleinschreibung beachten"
        resources.SearchMatchWholeWord = "Nur ganze Wörter"
        resources.SearchUseRegexToolTip = "Regulären Ausdruck verwenden"
        resources.SearchStopToolTip = "Suche abbrechen"
        resources.SearchCaptionLabel = "Suchen nach:"
    End Sub
End Class
End Namespace
