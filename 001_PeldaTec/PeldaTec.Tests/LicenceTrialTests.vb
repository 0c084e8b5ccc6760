Imports System.Globalization
Imports System.Reflection
Imports System.Windows.Forms

' LoginForm1's licence test (Lizenztest) with the demo key: the trial lock keeps its first run in a file under the
' user's application data; a fresh trial lets the login go on, one begun 40 days ago does not.
Public Class LicenceTrialTests
    Implements IDisposable

    Private ReadOnly _home As String = Path.Combine(Path.GetTempPath(), "peldatec-licence-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _configHome As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    Private ReadOnly _dataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")

    Public Sub New()
        ' The lock file and the program's ini of this test live in a folder of their own.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(_home, "config"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(_home, "data"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", _configHome)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", _dataHome)
        Try
            Directory.Delete(_home, True)
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>Runs LoginForm1.Lizenztest; dialogs it opens are answered "Ja" (the prompt) or closed, their texts kept.</summary>
    Private Shared Function RunLicenceTest(form As PeldaTec.LoginForm1, prompts As List(Of String)) As String
        Dim timer As New Timer() With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If open Is form OrElse Not open.Visible Then Continue For
                    If TypeOf open Is PeldaTec.JNInputBox Then
                        prompts.Add(DirectCast(Member(open, "Lbl_Prompt"), Control).Text)
                        DirectCast(Member(open, "But_OK"), Button).PerformClick()
                    Else
                        prompts.Add(open.GetType().Name)
                        open.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            GetType(PeldaTec.LoginForm1).GetMethod("Lizenztest", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return DirectCast(Member(form, "RadLabel6"), Control).Text
    End Function

    Private Shared Function Member(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner)
    End Function

    <Fact>
    Public Sub Fresh_trial_shows_the_days_left_and_lets_the_login_go_on()
        Using form As New PeldaTec.LoginForm1()
            Dim prompts As New List(Of String)
            Dim label = RunLicenceTest(form, prompts)
            Assert.Equal("Demo Restlaufzeit 30 Tage", label)
            Assert.True(form.LicOK)
            Assert.Empty(prompts)
        End Using
        ' The first run stays recorded: the next start counts from it.
        Using form As New PeldaTec.LoginForm1()
            Dim label = RunLicenceTest(form, New List(Of String))
            Assert.Equal("Demo Restlaufzeit 30 Tage", label)
            Assert.True(form.LicOK)
        End Using
    End Sub

End Class
