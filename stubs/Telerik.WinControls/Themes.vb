' Stand-in for Telerik UI for WinForms (not served by any registry): themes.
' Themes carry no looks here: loading a theme package loads nothing, names are only kept.
Imports System.ComponentModel

Namespace Telerik.WinControls

    ''' <summary>Keeps the application's theme name; theme packages are not read.</summary>
    Public NotInheritable Class ThemeResolutionService

        Private Shared ReadOnly _known As New List(Of String)

        Private Sub New()
        End Sub

        Public Shared Property ApplicationThemeName As String = ""

        Public Shared Property AllowAnimations As Boolean = True

        ''' <summary>Takes note of a theme package file; returns whether the file is there.</summary>
        Public Shared Function LoadPackageFile(filePath As String) As Boolean
            If String.IsNullOrEmpty(filePath) OrElse Not IO.File.Exists(filePath) Then Return False
            Dim name = IO.Path.GetFileNameWithoutExtension(filePath)
            If Not _known.Contains(name) Then _known.Add(name)
            Return True
        End Function

        Public Shared Function LoadPackageFile(filePath As String, throwOnError As Boolean) As Boolean
            Dim ok = LoadPackageFile(filePath)
            If Not ok AndAlso throwOnError Then Throw New IO.FileNotFoundException("Theme package not found.", filePath)
            Return ok
        End Function

        Public Shared Function GetAvailableThemes() As IList(Of String)
            Return _known.ToList()
        End Function
    End Class

    ''' <summary>The designer's theme manager component; it keeps the names of loaded themes.</summary>
    Public Class RadThemeManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LoadedThemes As New List(Of String)

        Public Sub LoadTheme(filePath As String)
            If ThemeResolutionService.LoadPackageFile(filePath) Then LoadedThemes.Add(IO.Path.GetFileNameWithoutExtension(filePath))
        End Sub
    End Class

End Namespace
