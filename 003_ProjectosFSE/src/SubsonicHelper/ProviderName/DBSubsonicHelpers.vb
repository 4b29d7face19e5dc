Imports SubSonic

Namespace SubsonicHelper.ProviderName

''' <summary>
''' Holds keys for providers specified in config file.
''' This is done only to facilitate switching between providers.
''' 
''' </summary>
Public Module SubsonicHelper
    ''' <summary>
    ''' These strings are repeated as literals in the Providers module, so renaming one here must be
    ''' matched there.
    ''' </summary>
    Public Const MISI As String = "SubSonicProviderMISI"
    Public Const ProjectosFSE As String = "ProjectosFseProvider"
    Public Const Alunos As String = "SubSonicProviderEnsinoBasico"
    Public Const Ident As String = "SubSonicProviderIdentificacao"
    Public Const Profissional As String = "SubSonicProviderProfissional"
    Public Const EFA As String = "SubSonicProviderEFA"
End Module
End Namespace

Namespace SubsonicHelper.Providers

''' <summary>
''' Holds providers to set up connection wherever you like.
''' 
''' Useful when you wish to quickly instantiate, execute and dispose connection.
''' </summary>
Public Module SubsonicHelper
    ''' <summary>
    ''' Each provider is resolved once, when any member of this module is first used, and is then
    ''' kept for the process lifetime.
    ''' </summary>
    Public ReadOnly MISI As  DataProvider = DataService.GetInstance("SubSonicProviderMISI")
    Public ReadOnly ProjectosFSE As DataProvider = DataService.GetInstance("ProjectosFseProvider")
    Public ReadOnly Alunos As  DataProvider = DataService.GetInstance("SubSonicProviderEnsinoBasico")
    Public ReadOnly Ident As DataProvider = DataService.GetInstance("SubSonicProviderIdentificacao")
    Public ReadOnly Profissional As DataProvider = DataService.GetInstance("SubSonicProviderProfissional")
    Public ReadOnly EFA As DataProvider = DataService.GetInstance("SubSonicProviderEFA")
End Module
End Namespace


Namespace SubsonicHelper.ConnStrings

''' <summary>
''' Holds strings used to connect to our database/server.
''' 
''' Database/Server may change the moment we realize, so having
''' static properties as a single string source is good enough.
''' </summary>
Public Module SubsonicHelper
    ''' <summary>
    ''' Read once from the providers on first use, so touching this module also initialises
    ''' Providers; later configuration changes are not picked up.
    ''' </summary>
    Public ReadOnly MISI As String = Providers.MISI.DefaultConnectionString
    Public ReadOnly ProjectosFSE As String = Providers.ProjectosFSE.DefaultConnectionString
    Public ReadOnly EFA As String = Providers.EFA.DefaultConnectionString
    Public ReadOnly Alunos As String = Providers.Alunos.DefaultConnectionString
    Public ReadOnly Ident As String = Providers.Ident.DefaultConnectionString
    Public ReadOnly Profissional As String = Providers.Profissional.DefaultConnectionString

End Module
End Namespace
