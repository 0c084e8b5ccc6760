Partial Public Class Einstellungen
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Reads and writes the _Lock field directly with no checks, so Nothing is stored as given.
    ''' </summary>
    Public Property oLock As sevSoft.sevLock
        Get
            Return _Lock
        End Get
        Set(value As sevSoft.sevLock)
            _Lock = value
        End Set
    End Property

End Class
