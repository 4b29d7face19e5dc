Namespace MilaLia.Core.Shared

    ''' <summary>
    ''' The databases the applications reach through SQL.Q/X. The numbers are part of the contract:
    ''' callers pass them as plain integers (7 is the FSE database, 1 and 2 the school databases) and
    ''' they are sent as numbers to remote services. Each value is mapped to a connection string by
    ''' the appSetting "BdItem.&lt;Name&gt;".
    ''' </summary>
    Public Enum BdItem
        Profissional = 1
        GalmeLioBasico = 2
        InovarProfissionalDal = 3
        ProfissionalApl = 4
        ProfissionalFSE = 5
        ProfissionalInfo = 6
        ProjectosFSE = 7
        FSE = 8
        PowerPlanet = 9
        bdSgif = 10
        CentroFormacao = 11
        Contabilidade = 12
        Gescola = 13
        NonNumericNGest = 14
        SisConRGPD = 15
    End Enum

End Namespace
