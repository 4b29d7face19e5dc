' Stands in for Crystal Reports' CrystalDecisions.Shared: the export format the code asks for and
' the types the generated report wrappers name.
Namespace CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    ''' <summary>Named by the generated wrappers' toolbox attribute.</summary>
    Public Class ExportOptions
    End Class

    ''' <summary>The request a cached report is asked a cache key for.</summary>
    Public Class RequestContext
    End Class

End Namespace
