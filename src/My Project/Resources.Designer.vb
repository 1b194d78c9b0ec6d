Namespace My.Resources

    ' Strongly typed access to My Project/Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("EmailSorter.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ' Known free-mail domains, one a line; line i belongs to line i of knownmx.
        Friend ReadOnly Property knowndomain() As String
            Get
                Return ResourceManager.GetString("knowndomain")
            End Get
        End Property

        ' The MX host of each known domain, in the order of knowndomain.
        Friend ReadOnly Property knownmx() As String
            Get
                Return ResourceManager.GetString("knownmx")
            End Get
        End Property

    End Module

End Namespace
