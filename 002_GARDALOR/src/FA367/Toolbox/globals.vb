Namespace FA367.Toolbox
Public Class globals
    ''' <summary>
    ''' Read on every get by both domain properties, so setting it at runtime switches all derived
    ''' URLs at once.
    ''' </summary>
    Public Shared Property TEST As Boolean = False

    Public Shared ReadOnly Property baseUrlDomain As String
        Get
            Return If(TEST, "http://localhost:8082", "https://software.vendor.example")
        End Get
    End Property
    Public Shared ReadOnly Property baseUrlDomainOld As String
        Get
            ' With TEST set, this returns the same localhost address as baseUrlDomain, so the two
            ' domains are indistinguishable in test mode.
            Return If(TEST, "http://localhost:8082", "https://claims-online.example")
        End Get
    End Property
    Public Shared ReadOnly Property ProductURL As String
        Get
            Return baseUrlDomain & "/soft/products/1/"
        End Get
    End Property
    Public Shared ReadOnly Property DownloadsURL As String
        Get
            Return baseUrlDomain & "/soft/products/1/download/"
        End Get
    End Property
    Public Shared ReadOnly Property ReleasenotesURL As String
        Get
            Return baseUrlDomain & "/soft/products/1/releasenotes/"
        End Get
    End Property
    Public Shared ReadOnly Property VideosURL As String
        Get
            Return baseUrlDomain & "/soft/products/1/videos/"
        End Get
    End Property
    ''' <summary>
    ''' Built on baseUrlDomainOld, not baseUrlDomain; callers append the value after "lic=".
    ''' </summary>
    Public Shared ReadOnly Property baseL As String
        Get
            Return baseUrlDomainOld & "/bnice.php?lic="
        End Get
    End Property

End Class
End Namespace
