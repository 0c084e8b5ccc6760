''' <summary>
''' Teilnahmebestätigung of the ASH edition: the Report3 letter that also prints the course
''' description (Veranstaltungen.Beschreibung), the contents the participant took part in.
''' </summary>
Public Class Report3ASH
    Inherits Report3

    Public Sub New()
        MyBase.New()
        Me.BeschreibungTextBox.Visible = True
    End Sub
End Class
