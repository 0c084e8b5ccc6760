' Stand-in for Telerik UI for WinForms grid (not served by any registry): the grid's localizable texts.
Imports Telerik.WinControls.Localization

Namespace Telerik.WinControls.UI.Localization

    ''' <summary>The ids of the grid's texts.</summary>
    Public NotInheritable Class RadGridStringId
        Public Const AddNewRowString As String = "AddNewRowString"
        Public Const GroupingPanelDefaultMessage As String = "GroupingPanelDefaultMessage"
        Public Const NoDataText As String = "NoDataText"
        Public Const FilterOperatorContains As String = "FilterOperatorContains"
        Public Const FilterOperatorEqualTo As String = "FilterOperatorEqualTo"
        Public Const DeleteRowMenuItem As String = "DeleteRowMenuItem"
        Public Const CopyMenuItem As String = "CopyMenuItem"
        Public Const SortAscendingMenuItem As String = "SortAscendingMenuItem"
        Public Const SortDescendingMenuItem As String = "SortDescendingMenuItem"
        Public Const ClearSortingMenuItem As String = "ClearSortingMenuItem"
        Public Const BestFitMenuItem As String = "BestFitMenuItem"
        Public Const HideMenuItem As String = "HideMenuItem"
        Public Const ClearFilterMenuItem As String = "ClearFilterMenuItem"
        Public Const SearchRowText As String = "SearchRowText"
    End Class

    ''' <summary>The grid's texts; a subclass set as CurrentProvider gives them in another language.</summary>
    Public Class RadGridLocalizationProvider
        Inherits LocalizationProvider(Of RadGridLocalizationProvider)

        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case RadGridStringId.AddNewRowString : Return "Click here to add a new row"
                Case RadGridStringId.GroupingPanelDefaultMessage : Return "Drag a column here to group by this column."
                Case RadGridStringId.NoDataText : Return "No data to display"
                Case RadGridStringId.FilterOperatorContains : Return "Contains"
                Case RadGridStringId.FilterOperatorEqualTo : Return "Equals"
                Case RadGridStringId.DeleteRowMenuItem : Return "Delete Row"
                Case RadGridStringId.CopyMenuItem : Return "Copy"
                Case RadGridStringId.SortAscendingMenuItem : Return "Sort Ascending"
                Case RadGridStringId.SortDescendingMenuItem : Return "Sort Descending"
                Case RadGridStringId.ClearSortingMenuItem : Return "Clear Sorting"
                Case RadGridStringId.BestFitMenuItem : Return "Best Fit"
                Case RadGridStringId.HideMenuItem : Return "Hide Column"
                Case RadGridStringId.ClearFilterMenuItem : Return "Clear Filter"
                Case RadGridStringId.SearchRowText : Return "Search"
            End Select
            ' Only these fourteen ids get their own text in this stub; every other id is passed to
            ' the base provider, whereas Telerik's RadGridLocalizationProvider returns an English
            ' text for each of its RadGridStringId values.
            Return MyBase.GetLocalizedString(id)
        End Function

        ''' <summary>The text of an id from the current provider; the English text when it has none.</summary>
        Friend Shared Function Text(id As String) As String
            Dim s = CurrentProvider.GetLocalizedString(id)
            If String.IsNullOrEmpty(s) OrElse s = id Then
                Dim builtIn = New RadGridLocalizationProvider().GetLocalizedString(id)
                If Not String.IsNullOrEmpty(builtIn) Then Return builtIn
            End If
            Return s
        End Function
    End Class

End Namespace
