Namespace MilaLia.Core.Shared

    ''' <summary>
    ''' The applications of the suite. Sent as numbers to remote services and usable as a database
    ''' selector in SQL.Q (appSetting "AppItem.&lt;Name&gt;").
    ''' </summary>
    Public Enum AppItem
        Basico = 1
        Idt = 3
        Mis = 4
        FSE = 7
    End Enum

End Namespace
