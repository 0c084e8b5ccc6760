' Stand-in for Telerik UI for WinForms (not served by any registry): the message model of RadChat and its localization.
Imports System.Drawing
Imports System.IO

Namespace Telerik.WinControls.Localization

    ''' <summary>The ids of the texts RadChat shows.</summary>
    Public NotInheritable Class ChatStringId
        Private Sub New()
        End Sub

        Public Const TypeAMessage As String = "TypeAMessage"
        Public Const TodayStamp As String = "TodayStamp"
        Public Const YesterdayStamp As String = "YesterdayStamp"
    End Class

    ''' <summary>The texts of RadChat, in English; a subclass set as CurrentProvider translates them.</summary>
    Public Class ChatLocalizationProvider
        Inherits LocalizationProvider(Of ChatLocalizationProvider)

        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case ChatStringId.TypeAMessage : Return "Type a message..."
                Case ChatStringId.TodayStamp : Return "TODAY"
                Case ChatStringId.YesterdayStamp : Return "YESTERDAY"
            End Select
            Return ""
        End Function
    End Class

End Namespace

Namespace Telerik.WinControls.UI

    ''' <summary>Who wrote a message: a name and an optional picture.</summary>
    Public Class Author
        Public Sub New(avatar As Image, name As String)
            Me.Avatar = avatar
            Me.Name = If(name, "")
        End Sub

        Public Property Avatar As Image
        Public Property Name As String
    End Class

    ''' <summary>A message of a chat.</summary>
    Public MustInherit Class ChatMessage
        Protected Sub New(author As Author, timeStamp As DateTime)
            Me.Author = author
            Me.TimeStamp = timeStamp
        End Sub

        Public Property Author As Author
        Public Property TimeStamp As DateTime
    End Class

    ''' <summary>A message of text.</summary>
    Public Class ChatTextMessage
        Inherits ChatMessage

        Public Sub New(message As String, author As Author, timeStamp As DateTime)
            MyBase.New(author, timeStamp)
            Me.Message = If(message, "")
        End Sub

        Public Property Message As String
    End Class

    ''' <summary>The message the user sends.</summary>
    Public Class SendMessageEventArgs
        Inherits EventArgs

        Public Sub New(message As ChatMessage)
            Me.Message = message
        End Sub

        Public Property Message As ChatMessage
    End Class

    ''' <summary>A file the user attached to the message being written.</summary>
    Public Class PromptInputAttachedFile
        Public Sub New(fileName As String, fileSize As Long, getFileStream As Func(Of Stream))
            Me.FileName = fileName
            Me.FileSize = fileSize
            Me.GetFileStream = getFileStream
        End Sub

        Public ReadOnly Property FileName As String
        Public ReadOnly Property FileSize As Long
        ''' <summary>Opens the file's content for reading.</summary>
        Public ReadOnly Property GetFileStream As Func(Of Stream)
    End Class

End Namespace
