' Stands in for the school-management suite's SubsonicProviderHelpers: the connection strings of its
' databases, taken from the SubSonic providers of the settings.
Imports SubSonic

Namespace InovarDal.SubSonicHelper.ConnString
    Public Class SubsonicProviderHelpers

        Public Shared ReadOnly Property Basico As String
            Get
                Return DataService.GetInstance("SubSonicProviderEnsinoBasico").DefaultConnectionString
            End Get
        End Property

        Public Shared ReadOnly Property Profissional As String
            Get
                Return DataService.GetInstance("SubSonicProviderProfissional").DefaultConnectionString
            End Get
        End Property

        Public Shared ReadOnly Property Efa As String
            Get
                Return DataService.GetInstance("SubSonicProviderEFA").DefaultConnectionString
            End Get
        End Property

        Public Shared ReadOnly Property Pessoal As String
            Get
                Return DataService.GetInstance("SubSonicProviderPessoal").DefaultConnectionString
            End Get
        End Property

    End Class
End Namespace
