' Keeps the current Medida and Projecto in ASP.NET session state under fixed keys, through static
' properties that all go through one private indexed property. Initialize creates the shared
' instance and caches the bus only on its first call.
Imports MilaLia.Core.Bus
Imports ProjectosFSE.DAL

Public Class SessionData

#Region "Funções genéricas para a gestão da sessão"

    ''' <summary>
    ''' Reads and writes the current request's session by key, so HttpContext.Current and its
    ''' Session must exist; a key never set reads back as Nothing.
    ''' </summary>
    Private Shared Property SessionGet(key As String) As Object
        Get
            Dim context As System.Web.HttpContext = System.Web.HttpContext.Current
            Return context.Session(key)
        End Get
        Set(value As Object)
            Dim context As System.Web.HttpContext = System.Web.HttpContext.Current
            context.Session(key) = value
        End Set
    End Property

#End Region

#Region "Sessão"


    Private Shared _Instance As SessionData
    Private Shared bus As WeakReferenceBus



    Public Shared Sub Initialize()

        If _Instance Is Nothing Then

            _Instance = New SessionData()
            bus = WeakReferenceBus.Instance()

        End If
    End Sub

    ''' <summary>
    ''' A Nothing argument is ignored, so the stored measure can only be cleared through the
    ''' MedidaCorrente setter.
    ''' </summary>
    Public Shared Sub ActulizaMedida(NovaMedida As Medida)

        If Not NovaMedida Is Nothing Then
            MedidaCorrente = NovaMedida
        End If

    End Sub

    Public Shared Sub SetProjecto(p As Projecto)
        ProjectoActivo = p
    End Sub

    Public Shared Property MedidaCorrente As Medida
        Get
            ' CType gives Nothing for an empty slot and throws if the slot holds an object of
            ' another type.
            Return CType(SessionGet("medida_corrente"), Medida)
        End Get
        Set(value As Medida)
            SessionGet("medida_corrente") = value
        End Set

    End Property

    Public Shared Property ProjectoActivo As Projecto
        Get
            Return CType(SessionGet("projecto_activo"), Projecto)
        End Get
        Set(value As Projecto)
            SessionGet("projecto_activo") = value
        End Set
    End Property

#End Region


End Class
