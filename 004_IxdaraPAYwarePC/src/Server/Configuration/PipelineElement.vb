' PipelineElement and AccountCollection: the defaultPipeline and accounts entries of ServerSection,
' written for this library from ServerSection.vb; no member beyond what a configuration element needs.
Imports System.Configuration

Namespace Server.Configuration

    ''' <summary>The default pipeline entry of the server section.</summary>
    Public Class PipelineElement
        Inherits System.Configuration.ConfigurationElement
    End Class

    ''' <summary>The accounts entries of the server section, keyed by account id.</summary>
    Public Class AccountCollection
        Inherits System.Configuration.ConfigurationElementCollection

        Protected Overrides Function CreateNewElement() As System.Configuration.ConfigurationElement
            Return New AccountElement()
        End Function

        Protected Overrides Function GetElementKey(ByVal element As System.Configuration.ConfigurationElement) As Object
            Return CType(element, AccountElement).Id
        End Function

    End Class

    Public Class AccountElement
        Inherits System.Configuration.ConfigurationElement

        <ConfigurationProperty("id", IsKey:=True, IsRequired:=True)> _
        Public Property Id() As String
            Get
                Return Me("id").ToString()
            End Get
            Set(ByVal Value As String)
                Me("id") = Value
            End Set
        End Property

    End Class

End Namespace
