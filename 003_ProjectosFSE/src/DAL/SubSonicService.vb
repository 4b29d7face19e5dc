Imports SubSonic

Namespace DAL
''' <summary>
''' Base of the services that run SQL of their own on the FSE database: its connection string and
''' its database item for MilaLia's SQL module.
''' </summary>
Public Class SubSonicService

    ''' <summary>
    ''' The connection strings of the databases these services update.
    ''' </summary>
    Public Class ConnStrings
        Public Shared ReadOnly Property ProjectosFSE As String
            Get
                Return SubsonicHelper.ConnStrings.SubsonicHelper.ProjectosFSE
            End Get
        End Property
    End Class

    Public Enum BD
        PROJECTSFSE = MilaLia.Core.Shared.BdItem.ProjectosFSE
    End Enum

    ''' <summary>
    ''' The connection string of the FSE database, from the ProjectosFseProvider provider.
    ''' </summary>
    Public ReadOnly Property DbLigFSE As String
        Get
            Return DataService.GetInstance("ProjectosFseProvider").DefaultConnectionString
        End Get
    End Property

End Class
End Namespace
