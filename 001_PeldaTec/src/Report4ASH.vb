''' <summary>
''' Anmeldebestätigung of the ASH edition: the Report4 letter that also prints the course
''' description (Veranstaltungen.Beschreibung).
''' </summary>
Public Class Report4ASH
    Inherits Report4

    Public Sub New()
        MyBase.New()
        Me.BeschreibungTextBox.Visible = True
    End Sub
End Class
