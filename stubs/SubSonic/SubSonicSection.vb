' Stands in for SubSonic 2's configuration section <SubSonicService>: the providers and the
' connection strings they use.
Imports System.Configuration

Public Class SubSonicSection
    Inherits ConfigurationSection

    <ConfigurationProperty("defaultProvider")>
    Public ReadOnly Property DefaultProvider As String
        Get
            Return CStr(Me("defaultProvider"))
        End Get
    End Property

    <ConfigurationProperty("providers")>
    Public ReadOnly Property Providers As ProviderElementCollection
        Get
            Return CType(Me("providers"), ProviderElementCollection)
        End Get
    End Property
End Class

<ConfigurationCollection(GetType(ProviderElement))>
Public Class ProviderElementCollection
    Inherits ConfigurationElementCollection

    Protected Overrides Function CreateNewElement() As ConfigurationElement
        Return New ProviderElement()
    End Function

    Protected Overrides Function GetElementKey(element As ConfigurationElement) As Object
        Return CType(element, ProviderElement).Name
    End Function
End Class

''' <summary>
''' Only name and connectionStringName are declared here, so .NET configuration rejects any other
''' attribute on a provider. That includes type, which SubSonic 2's provider entries carry.
''' </summary>
Public Class ProviderElement
    Inherits ConfigurationElement

    <ConfigurationProperty("name", IsRequired:=True, IsKey:=True)>
    Public ReadOnly Property Name As String
        Get
            Return CStr(Me("name"))
        End Get
    End Property

    <ConfigurationProperty("connectionStringName")>
    Public ReadOnly Property ConnectionStringName As String
        Get
            Return CStr(Me("connectionStringName"))
        End Get
    End Property
End Class
