' Stand-in for Microsoft Word's COM automation (Microsoft.Office.Interop.Word): opens documents with the desktop's program for them.
Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' The automation object CreateObject("Word.Application") makes. Opened documents are shown in the desktop's
    ''' program for their type (xdg-open, or the shell on Windows) once the application is visible.
    ''' </summary>
    <ComVisible(True), ProgId("Word.Application")>
    Public Class Application
        Private ReadOnly _documents As Documents
        Private _visible As Boolean

        Public Sub New()
            _documents = New Documents(Me)
        End Sub

        Public ReadOnly Property Documents As Documents
            Get
                Return _documents
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each doc As Document In _documents.Opened
                        Show(doc)
                    Next
                End If
            End Set
        End Property

        Friend Sub Show(doc As Document)
            If doc.Shown Then Return
            doc.Shown = True
            Dim info As ProcessStartInfo
            If Path.DirectorySeparatorChar = "\"c Then
                info = New ProcessStartInfo(doc.FullName) With {.UseShellExecute = True}
            Else
                info = New ProcessStartInfo("xdg-open") With {.UseShellExecute = False}
                info.Arguments = """" & doc.FullName.Replace("\", "\\").Replace("""", "\""") & """"
            End If
            Try
                Using p As Process = Process.Start(info)
                End Using
            Catch ex As ComponentModel.Win32Exception
                doc.Shown = False
                Throw New COMException("No program to open the document is installed (" & info.FileName & "): " & doc.FullName, ex)
            End Try
        End Sub
    End Class

    ''' <summary>The documents the application has opened.</summary>
    Public Class Documents
        Private ReadOnly _application As Application
        Friend ReadOnly Opened As New List(Of Document)

        Friend Sub New(application As Application)
            _application = application
        End Sub

        Public Function Open(FileName As String) As Document
            Dim fullName As String = FileName
            ' Paths written with backslashes name the same file with slashes on Linux.
            If Path.DirectorySeparatorChar = "/"c AndAlso fullName.Contains("\") AndAlso File.Exists(fullName.Replace("\"c, "/"c)) Then
                fullName = fullName.Replace("\"c, "/"c)
            End If
            If Not File.Exists(fullName) Then
                Throw New COMException("The document was not found: " & FileName)
            End If
            Dim doc As New Document(Path.GetFullPath(fullName))
            Opened.Add(doc)
            If _application.Visible Then _application.Show(doc)
            Return doc
        End Function
    End Class

    ''' <summary>An opened document.</summary>
    Public Class Document
        Friend ReadOnly FullName As String
        Friend Shown As Boolean

        Friend Sub New(fullName As String)
            Me.FullName = fullName
        End Sub
    End Class

End Namespace
