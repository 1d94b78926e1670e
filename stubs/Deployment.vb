' Stand-in for ClickOnce's My.Application.Deployment, which Mono's Visual Basic runtime lacks.
' Compiled into the program only where the build is not on Windows; CurrentVersion is the
' program's own assembly version.
Namespace My

    Partial Friend Class MyApplication
        Public Shadows ReadOnly Property Deployment() As DeploymentStandIn
            Get
                Return New DeploymentStandIn
            End Get
        End Property
    End Class

    Friend Class DeploymentStandIn
        Public ReadOnly Property CurrentVersion() As Version
            Get
                Return GetType(DeploymentStandIn).Assembly.GetName().Version
            End Get
        End Property
    End Class

End Namespace
