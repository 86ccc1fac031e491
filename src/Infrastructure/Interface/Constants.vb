Namespace Infrastructure.Interface.Constants

    ''' <summary>
    ''' Shared constant bases that the module's Constants classes inherit. The module declares no
    ''' constants of its own yet, so these stay empty.
    ''' </summary>
    Public Class EventTopicNames
    End Class

    Public Class UIExtensionSiteNames
    End Class

    Public Class WorkspaceNames
    End Class

    Public Class CommandNames
    End Class

End Namespace
