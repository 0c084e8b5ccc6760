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

        Public Overridable ReadOnly Property Culture As Globalization.CultureInfo
            Get
                Return Globalization.CultureInfo.CurrentUICulture
            End Get
        End Property

        ''' <summary>The built-in text of an id; ids this provider does not know answer with the id itself.</summary>
        Public Overridable Function GetLocalizedString(id As String) As String
            Dim text As String = Nothing
            If id IsNot Nothing AndAlso DefaultStrings.TryGetValue(id, text) Then Return text
            Return id
        End Function

        ''' <summary>The built-in English texts by id; a provider fills them in its constructor.</summary>
        Protected ReadOnly DefaultStrings As New Dictionary(Of String, String)(StringComparer.Ordinal)
    End Class

End Namespace

Namespace Telerik.WinControls

    ''' <summary>The ids of the message box texts.</summary>
    Public Class RadMessageStringID
        Public Const AbortButton As String = "Abort"
        Public Const CancelButton As String = "Cancel"
        Public Const IgnoreButton As String = "Ignore"
        Public Const NoButton As String = "No"
        Public Const OKButton As String = "OK"
        Public Const RetryButton As String = "Retry"
        Public Const YesButton As String = "Yes"
        Public Const DetailsButton As String = "Details"
    End Class

    ''' <summary>Texts of RadMessageBox: its buttons.</summary>
    Public Class RadMessageLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of RadMessageLocalizationProvider)

        Public Sub New()
            DefaultStrings(RadMessageStringID.AbortButton) = "Abort"
            DefaultStrings(RadMessageStringID.CancelButton) = "Cancel"
            DefaultStrings(RadMessageStringID.IgnoreButton) = "Ignore"
            DefaultStrings(RadMessageStringID.NoButton) = "No"
            DefaultStrings(RadMessageStringID.OKButton) = "OK"
            DefaultStrings(RadMessageStringID.RetryButton) = "Retry"
            DefaultStrings(RadMessageStringID.YesButton) = "Yes"
            DefaultStrings(RadMessageStringID.DetailsButton) = "Details"
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.FileDialogs

    Public Class FileDialogsStringId
        Public Const OpenFileDialogHeader As String = "OpenFileDialogHeader"
        Public Const SaveFileDialogHeader As String = "SaveFileDialogHeader"
        Public Const OpenFolderDialogHeader As String = "OpenFolderDialogHeader"
        Public Const OpenButton As String = "OpenButton"
        Public Const SaveButton As String = "SaveButton"
        Public Const CancelButton As String = "CancelButton"
        Public Const FileName As String = "FileName"
    End Class

    ''' <summary>Texts of the file dialogs.</summary>
    Public Class FileDialogsLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of FileDialogsLocalizationProvider)

        Public Sub New()
            DefaultStrings(FileDialogsStringId.OpenFileDialogHeader) = "Open File"
            DefaultStrings(FileDialogsStringId.SaveFileDialogHeader) = "Save As"
            DefaultStrings(FileDialogsStringId.OpenFolderDialogHeader) = "Select Folder"
            DefaultStrings(FileDialogsStringId.OpenButton) = "Open"
            DefaultStrings(FileDialogsStringId.SaveButton) = "Save"
            DefaultStrings(FileDialogsStringId.CancelButton) = "Cancel"
            DefaultStrings(FileDialogsStringId.FileName) = "File name:"
        End Sub
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    Public Class CalendarStringId
        Public Const CalendarClearButton As String = "CalendarClearButton"
        Public Const CalendarTodayButton As String = "CalendarTodayButton"
    End Class

    ''' <summary>Texts of RadCalendar and the date picker's drop-down calendar.</summary>
    Public Class CalendarLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of CalendarLocalizationProvider)

        Public Sub New()
            DefaultStrings(CalendarStringId.CalendarClearButton) = "Clear"
            DefaultStrings(CalendarStringId.CalendarTodayButton) = "Today"
        End Sub
    End Class

    Public Class DataFilterStringId
        Public Const AddNewButtonText As String = "AddNewButtonText"
        Public Const DataFilterAndText As String = "DataFilterAndText"
        Public Const DataFilterOrText As String = "DataFilterOrText"
    End Class

    ''' <summary>Texts of the data filter.</summary>
    Public Class DataFilterLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of DataFilterLocalizationProvider)

        Public Sub New()
            DefaultStrings(DataFilterStringId.AddNewButtonText) = "Add"
            DefaultStrings(DataFilterStringId.DataFilterAndText) = "And"
            DefaultStrings(DataFilterStringId.DataFilterOrText) = "Or"
        End Sub
    End Class

    Public Class PrintDialogsStringId
        Public Const PreviewDialogTitle As String = "PreviewDialogTitle"
        Public Const PreviewDialogPrint As String = "PreviewDialogPrint"
        Public Const PreviewDialogPrintSettings As String = "PreviewDialogPrintSettings"
        Public Const PreviewDialogPreviousPage As String = "PreviewDialogPreviousPage"
        Public Const PreviewDialogNextPage As String = "PreviewDialogNextPage"
        Public Const PreviewDialogZoomIn As String = "PreviewDialogZoomIn"
        Public Const PreviewDialogZoomOut As String = "PreviewDialogZoomOut"
        Public Const PreviewDialogStripTools As String = "PreviewDialogStripTools"
        Public Const PreviewDialogStripNavigation As String = "PreviewDialogStripNavigation"
        Public Const PreviewDialogClose As String = "PreviewDialogClose"
        Public Const PreviewDialogPageOf As String = "PreviewDialogPageOf"
    End Class

    ''' <summary>Texts of the print preview dialog.</summary>
    Public Class PrintDialogsLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of PrintDialogsLocalizationProvider)

        Public Sub New()
            DefaultStrings(PrintDialogsStringId.PreviewDialogTitle) = "Print Preview"
            DefaultStrings(PrintDialogsStringId.PreviewDialogPrint) = "Print..."
            DefaultStrings(PrintDialogsStringId.PreviewDialogPrintSettings) = "Print Settings..."
            DefaultStrings(PrintDialogsStringId.PreviewDialogPreviousPage) = "Previous page"
            DefaultStrings(PrintDialogsStringId.PreviewDialogNextPage) = "Next page"
            DefaultStrings(PrintDialogsStringId.PreviewDialogZoomIn) = "Zoom in"
            DefaultStrings(PrintDialogsStringId.PreviewDialogZoomOut) = "Zoom out"
            DefaultStrings(PrintDialogsStringId.PreviewDialogStripTools) = "Tools"
            DefaultStrings(PrintDialogsStringId.PreviewDialogStripNavigation) = "Navigation"
            DefaultStrings(PrintDialogsStringId.PreviewDialogClose) = "Close"
            DefaultStrings(PrintDialogsStringId.PreviewDialogPageOf) = "of {0}"
        End Sub
    End Class

    Public Class RadPictureBoxStringId
        Public Const NoPictureText As String = "NoPictureText"
        Public Const CutMenuItem As String = "CutMenuItem"
        Public Const CopyMenuItem As String = "CopyMenuItem"
        Public Const PasteMenuItem As String = "PasteMenuItem"
        Public Const OpenMenuItem As String = "OpenMenuItem"
        Public Const SaveMenuItem As String = "SaveMenuItem"
        Public Const RemoveMenuItem As String = "RemoveMenuItem"
        Public Const EditMenuItem As String = "EditMenuItem"
        Public Const DefaultImageSaveName As String = "DefaultImageSaveName"
        Public Const ErrorLoadingImageCaption As String = "ErrorLoadingImageCaption"
        Public Const ErrorLoadingImageText As String = "ErrorLoadingImageText"
        Public Const ErrorSavingImageCaption As String = "ErrorSavingImageCaption"
        Public Const ErrorSavingImageText As String = "ErrorSavingImageText"
    End Class

    ''' <summary>Texts of RadPictureBox: its context menu and messages.</summary>
    Public Class RadPictureBoxLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of RadPictureBoxLocalizationProvider)

        Public Sub New()
            DefaultStrings(RadPictureBoxStringId.NoPictureText) = "No image"
            DefaultStrings(RadPictureBoxStringId.CutMenuItem) = "Cut"
            DefaultStrings(RadPictureBoxStringId.CopyMenuItem) = "Copy"
            DefaultStrings(RadPictureBoxStringId.PasteMenuItem) = "Paste"
            DefaultStrings(RadPictureBoxStringId.OpenMenuItem) = "Open"
            DefaultStrings(RadPictureBoxStringId.SaveMenuItem) = "Save"
            DefaultStrings(RadPictureBoxStringId.RemoveMenuItem) = "Remove"
            DefaultStrings(RadPictureBoxStringId.EditMenuItem) = "Edit image"
            DefaultStrings(RadPictureBoxStringId.DefaultImageSaveName) = "Image"
            DefaultStrings(RadPictureBoxStringId.ErrorLoadingImageCaption) = "Error"
            DefaultStrings(RadPictureBoxStringId.ErrorLoadingImageText) = "The image could not be loaded."
            DefaultStrings(RadPictureBoxStringId.ErrorSavingImageCaption) = "Error"
            DefaultStrings(RadPictureBoxStringId.ErrorSavingImageText) = "The image could not be saved."
        End Sub
    End Class

    Public Class RadTimePickerStringId
        Public Const CloseButton As String = "CloseButton"
        Public Const HourHeaderText As String = "HourHeaderText"
        Public Const MinutesHeaderText As String = "MinutesHeaderText"
    End Class

    ''' <summary>Texts of the time picker.</summary>
    Public Class RadTimePickerLocalizationProvider
        Inherits Global.Telerik.WinControls.Localization.LocalizationProvider(Of RadTimePickerLocalizationProvider)

        Public Sub New()
            DefaultStrings(RadTimePickerStringId.CloseButton) = "Close"
            DefaultStrings(RadTimePickerStringId.HourHeaderText) = "Hours"
            DefaultStrings(RadTimePickerStringId.MinutesHeaderText) = "Minutes"
        End Sub
    End Class

End Namespace
