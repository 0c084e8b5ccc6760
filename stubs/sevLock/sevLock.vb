' Stand-in for the sevSoft sevLock trial and licence lock: trial dates kept in a file under the user's application data, keys as a keyed hash.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace sevSoft

    ''' <summary>
    ''' Trial and licence lock of one application. Setting AppId opens the application's lock file under the user's
    ''' application data (created on the first run); each opening records the current time as the last run. The user
    ''' data lives only in this object. DaysUsed
    ''' counts the calendar days since the first run, the first day being day 1. A clock set back before the last run
    ''' gives ErrCode sevSystemDateChanged and leaves the recorded dates as they are. CreateNewKey derives the licence
    ''' key of the user data from the application name, the AppId and the key given to the constructor (HMAC-SHA256).
    ''' </summary>
    Public Class sevLock

        Public Enum sevLockErrCode
            sevNoError = 0
            sevSystemDateChanged = 1
            sevLockFileError = 2
        End Enum

        Public Enum sevLockUserData
            sevUserData0 = 0
            sevUserData1 = 1
            sevUserData2 = 2
            sevUserData3 = 3
            sevUserData4 = 4
            sevUserData5 = 5
            sevUserData6 = 6
            sevUserData7 = 7
            sevUserData8 = 8
            sevUserData9 = 9
        End Enum

        Public Enum sevLockUserMode
            sevUserModeSingle = 0
            sevUserModeMultiple = 1
        End Enum

        Public Enum sevLockRemoveData
            sevRemoveLicenceData = 1
        End Enum

        Private Const DateFormat As String = "yyyy-MM-dd'T'HH:mm:ss'Z'"

        Private ReadOnly _key As String
        Private _appId As String = ""
        Private _opened As Boolean
        Private _firstRun As DateTime
        Private _lastRun As DateTime
        Private _previousRun As DateTime
        Private _expired As Boolean
        Private _errCode As sevLockErrCode = sevLockErrCode.sevNoError
        Private ReadOnly _userData(9) As String

        Public Sub New(key As String)
            _key = If(key, "")
            For i As Integer = 0 To _userData.Length - 1
                _userData(i) = ""
            Next
        End Sub

        Public Property UserMode As sevLockUserMode = sevLockUserMode.sevUserModeSingle

        ''' <summary>The application the lock belongs to; setting it opens that application's lock file.</summary>
        Public Property AppId As String
            Get
                Return _appId
            End Get
            Set(value As String)
                _appId = If(value, "")
                _opened = False
                Open()
            End Set
        End Property

        Public ReadOnly Property ErrCode As sevLockErrCode
            Get
                Open()
                Return _errCode
            End Get
        End Property

        ''' <summary>The time of the run before this one; on the first run the time of this run.</summary>
        Public ReadOnly Property LastRunDate As DateTime
            Get
                Open()
                Return _previousRun.ToLocalTime()
            End Get
        End Property

        ''' <summary>Calendar days since the first run, the day of the first run counting as day 1.</summary>
        Public ReadOnly Property DaysUsed As Integer
            Get
                Open()
                Dim today As DateTime = DateTime.Now.Date
                If _lastRun.ToLocalTime().Date > today Then today = _lastRun.ToLocalTime().Date
                Return CInt((today - _firstRun.ToLocalTime().Date).TotalDays) + 1
            End Get
        End Property

        Public Property Expired As Boolean
            Get
                Open()
                Return _expired
            End Get
            Set(value As Boolean)
                Open()
                _expired = value
                Save()
            End Set
        End Property

        Public Property UserData(index As sevLockUserData) As String
            Get
                Open()
                Return _userData(CInt(index))
            End Get
            Set(value As String)
                Open()
                _userData(CInt(index)) = If(value, "")
            End Set
        End Property

        ''' <summary>A stable number of this machine and drive, like a volume serial number.</summary>
        Public Function VolumeID(drive As String) As Long
            Dim machine As String = ""
            For Each idFile As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                Try
                    If File.Exists(idFile) Then
                        machine = File.ReadAllText(idFile).Trim()
                        If machine <> "" Then Exit For
                    End If
                Catch ex As IOException
                Catch ex As UnauthorizedAccessException
                End Try
            Next
            If machine = "" Then machine = Environment.MachineName
            Using sha As SHA256 = SHA256.Create()
                Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(machine & "|" & UCase(If(drive, "")).TrimEnd("\"c, "/"c)))
                Return BitConverter.ToUInt32(hash, 0)
            End Using
        End Function

        ''' <summary>The licence key of the current user data (0-8) for the application name.</summary>
        Public Function CreateNewKey(appName As String) As String
            Open()
            Dim message As New StringBuilder()
            message.Append(If(appName, "")).Append(ChrW(31)).Append(_appId)
            For i As Integer = 0 To 8
                message.Append(ChrW(31)).Append(_userData(i))
            Next
            Dim mac As Byte()
            Using hmac As New HMACSHA256(Encoding.UTF8.GetBytes(_key))
                mac = hmac.ComputeHash(Encoding.UTF8.GetBytes(message.ToString()))
            End Using
            Dim hex As String = BitConverter.ToString(mac, 0, 15).Replace("-", "")
            Dim groups As New List(Of String)
            For i As Integer = 0 To hex.Length - 1 Step 6
                groups.Add(hex.Substring(i, 6))
            Next
            Return String.Join("-", groups)
        End Function

        ''' <summary>Removes the licence data (the user data) of this lock; the trial dates stay.</summary>
        Public Sub RemoveData(what As sevLockRemoveData)
            Open()
            If what = sevLockRemoveData.sevRemoveLicenceData Then
                For i As Integer = 0 To _userData.Length - 1
                    _userData(i) = ""
                Next
            End If
        End Sub

        Private ReadOnly Property LockFile As String
            Get
                Dim name As String = If(_appId = "", "default", _appId)
                For Each c As Char In Path.GetInvalidFileNameChars()
                    name = name.Replace(c, "_"c)
                Next
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "sevLock", name & ".lock")
            End Get
        End Property

        ''' <summary>Reads the lock file once per AppId, creating it on the first run, and records this run.</summary>
        Private Sub Open()
            If _opened Then Return
            _opened = True
            ' Times are kept in UTC, so changes of the time zone or of summer time are no clock changes.
            Dim now As DateTime = DateTime.UtcNow
            _errCode = sevLockErrCode.sevNoError
            _expired = False
            Dim first As DateTime? = Nothing
            Dim last As DateTime? = Nothing
            Try
                If File.Exists(LockFile) Then
                    For Each line As String In File.ReadAllLines(LockFile, Encoding.UTF8)
                        Dim eq As Integer = line.IndexOf("="c)
                        If eq <= 0 Then Continue For
                        Dim name As String = line.Substring(0, eq)
                        Dim value As String = line.Substring(eq + 1)
                        Select Case name
                            Case "FirstRun" : first = ParseDate(value)
                            Case "LastRun" : last = ParseDate(value)
                            Case "Expired" : _expired = (value = "1")
                        End Select
                    Next
                    ' A lock file without a readable first run counts as a trial begun long ago.
                    If Not first.HasValue Then first = New DateTime(1, 1, 2, 0, 0, 0, DateTimeKind.Utc)
                End If
            Catch ex As IOException
                _errCode = sevLockErrCode.sevLockFileError
                first = New DateTime(1, 1, 2, 0, 0, 0, DateTimeKind.Utc)
            Catch ex As UnauthorizedAccessException
                _errCode = sevLockErrCode.sevLockFileError
                first = New DateTime(1, 1, 2, 0, 0, 0, DateTimeKind.Utc)
            End Try

            _firstRun = If(first, now)
            _lastRun = If(last, _firstRun)
            If _lastRun < _firstRun Then _lastRun = _firstRun
            _previousRun = If(first.HasValue, _lastRun, now)
            If now < _lastRun Then
                _errCode = sevLockErrCode.sevSystemDateChanged
            ElseIf _errCode = sevLockErrCode.sevNoError Then
                _lastRun = now
            End If
            Save()
        End Sub

        Private Shared Function ParseDate(value As String) As DateTime?
            Dim d As DateTime
            If DateTime.TryParseExact(value, DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal Or DateTimeStyles.AssumeUniversal, d) Then Return d
            Return New DateTime(1, 1, 2, 0, 0, 0, DateTimeKind.Utc)
        End Function

        Private Sub Save()
            If Not _opened OrElse _errCode = sevLockErrCode.sevLockFileError Then Return
            Dim text As New StringBuilder()
            text.Append("FirstRun=").AppendLine(_firstRun.ToString(DateFormat, CultureInfo.InvariantCulture))
            text.Append("LastRun=").AppendLine(_lastRun.ToString(DateFormat, CultureInfo.InvariantCulture))
            text.Append("Expired=").AppendLine(If(_expired, "1", "0"))
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(LockFile))
                File.WriteAllText(LockFile, text.ToString(), New UTF8Encoding(False))
            Catch ex As IOException
                _errCode = sevLockErrCode.sevLockFileError
            Catch ex As UnauthorizedAccessException
                _errCode = sevLockErrCode.sevLockFileError
            End Try
        End Sub

    End Class

End Namespace
