' Stand-in for System.Deployment (ClickOnce; Mono's System.Deployment.dll holds no types): ApplicationDeployment of a program that is never network-deployed.
Imports System.Reflection

Namespace System.Deployment.Application

    ''' <summary>The ClickOnce deployment of the running program. Programs here are installed by copying, never
    ''' network-deployed, so IsNetworkDeployed is False and CurrentDeployment fails as it does for such a program.</summary>
    Public NotInheritable Class ApplicationDeployment

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                If Not IsNetworkDeployed Then
                    Throw New InvalidOperationException("Application identity is not set: the application is not network-deployed.")
                End If
                Return New ApplicationDeployment()
            End Get
        End Property

        ''' <summary>The version of the running program.</summary>
        Public ReadOnly Property CurrentVersion As Version
            Get
                Dim asm As Assembly = If(Assembly.GetEntryAssembly(), Assembly.GetExecutingAssembly())
                Return asm.GetName().Version
            End Get
        End Property

    End Class

End Namespace
