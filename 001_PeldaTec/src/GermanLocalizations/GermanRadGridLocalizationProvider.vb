Imports Telerik.WinControls.UI.Localization

Namespace GermanLocalizations
    ''' <summary>
    ''' German texts of the grids: the new-row line, the group panel, the search row, the filter
    ''' operators and the context menu. Ids without a Case keep the grid's own wording.
    ''' </summary>
    Public Class GermanRadGridLocalizationProvider
        Inherits RadGridLocalizationProvider

        ''' <summary>
        ''' The grids ask for every visible text by id. The Cases cover the new-row line, the group
        ''' panel, the empty-grid text, two filter operators, the search row and eight context menu
        ''' entries; every other id keeps the base text.
        ''' </summary>
        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "AddNewRowString"
                    Return "Hier klicken, um eine neue Zeile hinzuzufügen"
                Case "GroupingPanelDefaultMessage"
                    Return "Ziehen Sie eine Spaltenüberschrift hierher, um nach dieser Spalte zu gruppieren."
                Case "NoDataText"
                    Return "Keine Daten vorhanden"
                ' Only Contains and EqualTo are German, so a filter menu mixes these two with the
                ' base wording of all other operators.
                Case "FilterOperatorContains"
                    Return "Enthält"
                Case "FilterOperatorEqualTo"
                    Return "Gleich"
                Case "DeleteRowMenuItem"
                    Return "Zeile löschen"
                ' Same id and text as in the picture box provider, but the two are separate
                ' classes with different bases, so editing one leaves the other unchanged.
                Case "CopyMenuItem"
                    Return "Kopieren"
                Case "SortAscendingMenuItem"
                    Return "Aufsteigend sortieren"
                Case "SortDescendingMenuItem"
                    Return "Absteigend sortieren"
                Case "ClearSortingMenuItem"
                    Return "Sortierung aufheben"
                Case "BestFitMenuItem"
                    Return "Optimale Breite"
                Case "HideMenuItem"
                    Return "Spalte ausblenden"
                Case "ClearFilterMenuItem"
                    Return "Filter löschen"
                Case "SearchRowText"
                    Return "Suchen"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
