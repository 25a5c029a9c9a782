' Stand-in for System.Deployment.Application (ClickOnce), whose Mono assembly holds no types.
' A program started here is never network-deployed.
Namespace Global.System.Deployment.Application

    Friend NotInheritable Class ApplicationDeployment
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>As in ClickOnce, there is no current deployment when the program was not network-deployed.</summary>
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidOperationException("The application is not network deployed.")
            End Get
        End Property

        Public ReadOnly Property IsFirstRun As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
